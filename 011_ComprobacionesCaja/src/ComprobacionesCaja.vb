' Decides whether a cash-desk setup form must be shown, based on which required tables in the
' OleDb database have no usable rows. The constructor stores the connection and settings and
' derives the program type from the database name. Comprobar calls HayQueHacerComprobaciones,
' which uses HasRecords to count each table's rows and collects the empty tables in tablasNecFin.
' If any table is empty, that list is passed to the form, which is then shown.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Utilidades.Redimensionar
Imports System.IO
Imports Utilidades


Public Class ComprobacionesCaja

    ''' <summary>
    ''' Uppercased database name from obtenerNombreBD; it selects whether Productos, Tarifas or
    ''' neither is also checked.
    ''' </summary>
    Public tipo_programa As String
    Private bd As OleDbConnection
    ''' <summary>
    ''' Rebuilt on every HayQueHacerComprobaciones call and handed to the form, so Comprobar must
    ''' fill it before calling Instance.
    ''' </summary>
    Private tablasNecFin As List(Of String)
    Private idBD, proc, idiomaTrad As String
    Private tamaño As Utilidades.Redimensionar

    Public Sub New(conexion As OleDbConnection, _disco As String, _proc As String, _tamaño As Redimensionar, _idiomaTrad As String)
        idBD = _disco
        proc = _proc
        tamaño = _tamaño
        idiomaTrad = _idiomaTrad
        bd = conexion

        ' Has to run after bd is assigned, because obtenerNombreBD reads its DataSource and
        ' ConnectionString.
        tipo_programa = obtenerNombreBD()
    End Sub

    Public Function Comprobar() As Boolean
        Dim cerrar As Boolean = False
        If HayQueHacerComprobaciones() Then
            Dim comprobarCaja As frmComprobacionesCaja
            comprobarCaja = frmComprobacionesCaja.Instance(bd, idBD, proc, tamaño, idiomaTrad, tablasNecFin)
            comprobarCaja.Show()
            ' True tells the caller the setup form is now open.
            cerrar = True
        End If
        Return cerrar
    End Function

    Friend Function HasRecords(c As ConexionBD, tabla As String) As Boolean
        Dim correcta As Boolean = False
        ' Rows with ID 0 are not counted; for Fichas only rows whose TABLA equals Eleccion.CAJA
        ' count.
        Dim consulta As String = "SELECT COUNT(*) AS total FROM " & tabla & " WHERE "

        If tabla = "Fichas" Then
            consulta &= "ID<>0 AND TABLA=" & CInt(Eleccion.CAJA)
        ElseIf tabla = "Productos" Or tabla = "ModoPago" Then
            consulta &= "ID<>0"
        Else
            consulta &= "ID<>0"
        End If

        Dim dr As DataTableReader = c.ConsultaBD_DataTableReader(consulta)
        ' If no row can be read, the result stays False and the table counts as empty.
        If dr.Read() Then
            If dr("total") > 0 Then
                correcta = True
            End If
        End If

        Return correcta
    End Function

    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""
        nombre = Split(System.IO.Path.GetFileName(bd.DataSource), "\")(0)
        ' For Access files, the Database name replaces the first segment of the DataSource file
        ' name.
        If LCase(bd.ConnectionString).Contains(".mdb") Or LCase(bd.ConnectionString).Contains(".accdb") Then
            nombre = bd.Database
        End If

        Return UCase(nombre)
    End Function

    Private Function HayQueHacerComprobaciones() As Boolean
        Dim hayQueHacer As Boolean = False
        Dim conn As New ConexionBD(bd)
        tablasNecFin = New List(Of String)
        If HasRecords(conn, "Fichas") = False Then
            hayQueHacer = True
            tablasNecFin.Add("Fichas")
        End If
        If HasRecords(conn, "Servicios") = False Then
            hayQueHacer = True
            tablasNecFin.Add("Servicios")
        End If
        ' Program types matching neither case check only Fichas, Servicios and ModoPago.
        Select Case tipo_programa
            Case c.prinofen, c.modulo_bares, tpAcademias, tpTaltevik
                If HasRecords(conn, "Productos") = False Then
                    hayQueHacer = True
                    tablasNecFin.Add("Productos")
                End If
            Case c.sotos, c.sotos11, c.FdV_modulo_playas, c.discjokey, c.talvador, c.del_sol_11, c.pelnorix
                If HasRecords(conn, "Tarifas") = False Then
                    hayQueHacer = True
                    tablasNecFin.Add("Tarifas")
                End If
        End Select

        If HasRecords(conn, "ModoPago") = False Then
            hayQueHacer = True
            tablasNecFin.Add("ModoPago")
        End If

        Return hayQueHacer
    End Function

End Class
