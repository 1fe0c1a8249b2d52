''' <summary>
''' Las consultas auxiliares de los listados. hayDatos y TablaConDatos miran si la tabla que muestra el informe
''' (Informes, la que llena frmGrafico) tiene filas. Las demás (tipo de documento, costes, referencia, movimientos de
''' stock, depósitos, precio y divisa) leen tablas y columnas cuyos nombres están entre los textos ocultos de esta
''' parte (Strings2, no suministrados): devuelven "" o 0, como sus accesores.
''' </summary>
Friend Module ConnectionCheck
    Friend Function hayDatos(bd As Utilidades.ConexionBD) As Boolean
        Dim lector = bd.ConsultaBD_DataTableReader("SELECT COUNT(*) FROM Informes")
        Return lector.Read() AndAlso CInt(lector(0)) > 0
    End Function

    Friend Function TablaConDatos(bd As Utilidades.ConexionBD) As Boolean
        Return hayDatos(bd)
    End Function

    Friend Function DocumentTypeName(bd As Utilidades.ConexionBD, tipo As Object, serie As Object) As String
        Return ""
    End Function

    Friend Function CostFactor(bd As Utilidades.ConexionBD, tipo As Object) As Double
        Return 0
    End Function

    Friend Function CostFactorBySeries(bd As Utilidades.ConexionBD, tipo As Object, serie As Object) As Double
        Return 0
    End Function

    Friend Function ReferenceName(bd As Utilidades.ConexionBD, id As Object) As String
        Return ""
    End Function

    Friend Function StockMovementsTotal(bd As Utilidades.ConexionBD, desde As Date, hasta As Date, id As String, filtro As String) As Double
        Return 0
    End Function

    Friend Function OrdinaryInvoiceStockMovementsTotal(bd As Utilidades.ConexionBD, desde As Date, hasta As Date, id As String, filtro As String) As Double
        Return 0
    End Function

    Friend Function Calcula_DEP_REF(bd As Utilidades.ConexionBD, id As Long, codigo As String, ByRef deposito As Double) As String
        Return ""
    End Function

    Friend Function BuscaPrecio(bd As Utilidades.ConexionBD, id As Long, codigo As String, ByRef precio As Double) As String
        Return ""
    End Function

    Friend Function MostrarSimboloDivisasVenta(bd As Utilidades.ConexionBD, id As Long, moneda As String, ByRef cantidad As Double) As String
        Return ""
    End Function
End Module
