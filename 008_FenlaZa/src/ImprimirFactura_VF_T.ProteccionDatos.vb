' Reads one Preferencias value through miConexionBD, which must be assigned first, returning an
' empty string when the row is missing or null.
Partial Public Class ImprimirFactura_VF_T

    Private miConexionBD As ConexionNet

    Public Function ObtenerTextoProteccionDatos() As String
        Dim Resultado As String = ""
        Dim Consulta As String = "SELECT ValorPreferencia FROM Preferencias WHERE Preferencia='FACTFINAL_TEXTO_PROTECCION_DATOS'"
        Dim Reader As Data.DataTableReader = miConexionBD.ConsultaBD_DataTableReader(Consulta)
        ' Only the first matching row is used.
        If Reader.Read Then
            Resultado = IIf(IsDBNull(Reader.Item("ValorPreferencia")), "", Reader.Item("ValorPreferencia"))
        End If
        Reader.Close()
        Return Resultado
    End Function

End Class
