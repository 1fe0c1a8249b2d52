' Reads two text values from the first row of a database query into the caller's variables. The
' connection string is built using the application's startup folder, and the connection is always
' closed after the query.
Partial Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Both outputs are cleared first, so the caller gets empty strings if no row is returned
        ' or an exception escapes.
        disco = ""
        procesador = ""
        Dim conexion As Utilidades.ConexionBD
        Dim cadena As String = Support.ConnectionConfig.GetConnectionString(Support.StringBlobReader.ReadString(142), Application.StartupPath,
                                                                  Support.StringBlobReader.ReadString(2080))
        Dim cn As New OleDb.OleDbConnection(cadena)
        cn.Open()
        Try
            conexion = New Utilidades.ConexionBD(cn)
            Dim lector As OleDb.OleDbDataReader
            lector = conexion.ConsultaBD(Support.StringBlobReader.ReadString(2111))
            ' Only the first row is used; any further rows are ignored.
            If lector.Read Then
                disco = CStr(lector.Item(Support.StringBlobReader.ReadString(2172)))
                procesador = CStr(lector.Item(Support.StringBlobReader.ReadString(2183)))
            End If
        Finally
            cn.Close()
        End Try
    End Sub

End Class
