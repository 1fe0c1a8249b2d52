' Reads a disk serial number and processor identifier from the first row of a query against an OLE
' DB database under the application folder, returning them through ByRef parameters. On any
' exception it starts a support program from that folder and returns with both values empty.
Partial Public Class frmDatosVF
    Inherits System.Windows.Forms.Form

    Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Clearing both outputs first means the caller gets empty strings when no row comes back
        ' or an exception occurs.
        disco = ""
        procesador = ""

        Dim cadena_conexion As String = Constantes.OLEDB_Connection_Provider &
                  Application.StartupPath &
                  Constantes.configuracion_datos_origen

        Try

            Using conn As New OleDb.OleDbConnection(cadena_conexion)
            conn.Open()

            Dim db As New ConexionNet(conn)
            Using tabla = db.ConsultaBD_DataTableReader(
                Constantes.Soporte_Tecnico_spa_cnfg_systeminfo)

            If tabla.Read Then

                ' CStr throws on a DBNull column, which sends control to the Catch path.
                disco = CStr(tabla.Item(Constantes.sistema_nroserie))
                procesador = CStr(tabla.Item(Constantes.sistema_identificador))

            End If
            End Using

            conn.Close()
            End Using

        Catch ex As Exception
            Dim proceso = Process.Start(Application.StartupPath & Constantes.acp_arch_SoporteTecnico)
            Exit Sub

        End Try

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on explicit disposal, not from a finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
