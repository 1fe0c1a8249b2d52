Imports System.Data.OleDb
Imports Npgsql


Namespace CodPromociones_PG
Public Class ComprobarActualizacion


    Private conBD As ConexionBD
    Private ByDisco_num As String
    Private procAzure As String
    Private conEmpresa As NpgsqlConnection

    Public Sub New(con As NpgsqlConnection, disco_num As String, procAzure As String)
        'CREAMOS LA CONEXION A LA BD CON LOS DATOS QUE ME PASAN
        conEmpresa = con
        conBD = New ConexionBD(con, -1, -1)
        ByDisco_num = disco_num
        Me.procAzure = procAzure

    End Sub

    Public Sub MostrarActualizcion(pos As Point, tamaño As Size)
        Dim [redim] As New Redimensionar
        Dim frm As New frmActualizacion(Me.conEmpresa, ByDisco_num, Me.procAzure, [redim], pos, tamaño, "")
        ' ShowDialog is modal, so this call blocks until the notice is closed.
        Dim resp As DialogResult = frm.ShowDialog
    End Sub


    'COMPROBAMOS POR FECHAS SI HOY ES ELDIA QUE TENGAMOS QUE MOSTRAR LA ACTUALIZACION O NO
    Public Function EsDiaDeActualizacion() As Boolean
        ' The importance-90 path with fewer than three appearances and any other notice dated
        ' today set True. Every other path, including seeding, returns False.
        Dim resp As Boolean = False
        ' Dates are stored as dd/MM/yy text and compared as strings, so Fecha_apar must use
        ' exactly this format.
        Dim fechahoy1 As String = Date.Now.ToString("dd/MM/yy")
        Dim sqlConsulta As String = "SELECT * FROM ACTUALIZACION;"
        Dim dt As DataTableReader = conBD.ConsultaBD_DataTableReader(sqlConsulta)
        Dim importe As Integer
        Dim fecha_muestra As String
        Dim num_apar As Integer
        ' Only the first row is read. When none exists, a default notice dated tomorrow with
        ' importance 1 is inserted rather than shown.
        If dt.Read Then
            'COGEMOS LOS DATOS
            importe = IIf(IsDBNull(dt("Importancia")) = True, 1, dt("Importancia"))
            ' A missing date defaults to today, so it matches the check below.
            fecha_muestra = IIf(IsDBNull(dt("Fecha_apar")) = True, fechahoy1, dt("Fecha_apar"))
            num_apar = IIf(IsDBNull(dt("num_aparicion")) = True, 0, dt("num_aparicion"))
            Dim strUpdate As String = ""
            'COMPROBAMOS EL NUMERO DE APARICIONES DEL MENSAJE SI ES MENOR DE 3 VECES LO SUMAMOS UNA,MOSTRAMOS EL MENSAJE, Y LO SALTAMOS mañana
            If importe = 90 Then
                ' Counts 0, 1 and 2 show the notice, so it appears three times. For example, a
                ' stored 2 becomes 3 and shows, and the next call takes the other branch.
                If num_apar < 3 Then
                    strUpdate = ", num_aparicion ='" & (num_apar + 1) & "'"
                    Dim nRegs_Update As Integer = conBD.Update_BD_Local("ACTUALIZACION", strUpdate, "")
                    resp = True 'MOSTRAMOS EL FORMULARIO
                Else
                    strUpdate = "fecha_apar = '" + Date.Now.AddDays(1).ToString("dd/MM/yy") + "'"
                    strUpdate += ", num_aparicion ='" & 0 & "'"
                    Dim nRegs_Update As Integer = conBD.Update_BD_Local("ACTUALIZACION", strUpdate, "")
                End If
            Else
                'si la fecha del mensaje es la de hoy, eso significa que tiene k salir
                If fecha_muestra = fechahoy1 Then
                    strUpdate = "num_aparicion = '" & (num_apar + 1) & "', fecha_apar ='" + Date.Now.AddDays(1).ToString("dd/MM/yy") + "'"
                    Dim nRegs_Update As Integer = conBD.Update_BD_Local("ACTUALIZACION", strUpdate, "")
                    resp = True 'MOSTRAMOS EL FORMULARIO
                End If
            End If
        Else
            ' si no hay mensaje de actualizacion metemos uno predeterminado de comlections online:
            Dim con = conBD.GrabacionBD("INSERT INTO ACTUALIZACION (Importancia, Fecha_apar, Linea1) VALUES (" & 1 & ", '" & Date.Now.AddDays(1).ToString("dd/MM/yy") + "','Comprueba que esta instalada la última versión de Collections Online en los discos o accesos directos de acceso. Puedes ejecutar Collections Online desde cualquier equipo. Si se trabaja con servidor dual, la versión de Collections Online puede ser diferente en cada equipo')")
        End If
        Return resp
    End Function



End Class
End Namespace
