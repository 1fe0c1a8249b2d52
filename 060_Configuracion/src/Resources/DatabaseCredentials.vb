' Reads the two invoice settings from the first row of the empresa table in the Access database
' under the application's Datos folder, returning them through the ByRef parameters and leaving
' both empty when the table has no rows.
Imports Configuracion
Namespace Global.Resources
Module DatabaseCredentials
    Public Sub LoadCredentials(ByRef xfacturae_tbai As String, ByRef xfacturae_tbaifi As String)
        xfacturae_tbai = ""
        xfacturae_tbaifi = ""
        Dim myConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" &
              "Data Source=" & System.Windows.Forms.Application.StartupPath & "\Datos\DB_Datos.mdb;"
        Dim conn_forzada As New OleDb.OleDbConnection(myConnectionString)
        conn_forzada.Open()
        ' The nested Try/Finally blocks close the reader before the connection, even when the
        ' query or read throws.
        Try
            Dim miConexion As New Utilidades.ConexionBD(conn_forzada)
            Dim ssql As String = String.Format("select factura_tbai,factura_tbaific from empresa")
            Dim CtaReader = miConexion.ConsultaBD_DataTableReader(ssql)
            Try
                ' Only the first row is read; any further rows are ignored.
                If CtaReader.Read = True Then
                    xfacturae_tbai = CtaReader("factura_tbai")
                    xfacturae_tbaifi = CtaReader("factura_tbaific")
                End If
            Finally
                CtaReader.Close()
            End Try
        Finally
            conn_forzada.Close()
        End Try
    End Sub
End Module
End Namespace
