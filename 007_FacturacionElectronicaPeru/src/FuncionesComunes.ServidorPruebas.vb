' La consulta de facturas VeriFactu de 008 (FenlaZa) pasa su conexión de PostgreSQL
' (CodigoBarras_PG.ConexionBD, con los mismos miembros que la de 012), que llega aquí como Object.
Partial Public Module FuncionesComunes
    Public Function ServidorPruebas(bd As Object) As Boolean
        Dim rs As DataTableReader = bd.ConsultaBD_DataTableReader("select provincia from EMPRESA where TEJECUCION='PRUEBAS'")
        Dim res As Boolean = rs.Read()
        rs.Close()
        Return res
    End Function

    Public Function ObtenerProvinciaEmisor(bd As Object) As String
        Dim provincia As String = ""
        Dim rs As DataTableReader = bd.ConsultaBD_DataTableReader("select * from Empresa")
        If rs.Read() Then provincia = IIf(IsDBNull(rs("CLI_PROVINCIA")), "", rs("CLI_PROVINCIA"))
        rs.Close()
        Return provincia
    End Function
End Module
