' CajaHelpers.CajaQueries, que los tres trozos de Listados_Caja importan y no está en ninguna carpeta: las consultas
' auxiliares de los listados de caja. Sus tablas y columnas son las de las consultas principales del listado, que están
' entre los textos ocultos (StringResources): sin ellas no hay a qué tabla preguntar, y cada consulta responde como
' cuando no encuentra nada (False, 0, ""). Sólo GetSumExpression no necesita tabla.
Imports Utilidades

Namespace Global.CajaHelpers
    Public Module CajaQueries
        Public Function NoEsElClienteContadoTransaccion(ByVal db As ConexionBD, ByVal idVenta As Object) As Boolean
            Return False
        End Function
        Public Function NoEsElClienteContado(ByVal db As ConexionBD, ByVal idVenta As Object, ByRef saldo As Double, ByVal migracion As Boolean) As Boolean
            Return False
        End Function
        Public Function CalculaIncentivo(ByVal db As ConexionBD, ByVal venta As Object, ByRef importe As Double, ByVal migracion As Boolean) As Boolean
            Return False
        End Function
        Public Function ObtenerClaveSqlFactura(ByVal db As ConexionBD, ByVal tipo As Object) As String
            Return ""
        End Function
        ''' <summary>La suma de una columna, sin nulos, en el SQL de la base (Access o SQL Server).</summary>
        Public Function GetSumExpression(ByVal db As ConexionBD, ByVal columna As String) As String
            If db._conexion.ConnectionString.ToUpper.Contains("JET") OrElse db._conexion.ConnectionString.ToUpper.Contains("ACE") Then Return "Nz(Sum(" & columna & "),0)"
            Return "ISNULL(SUM(" & columna & "),0)"
        End Function
        Public Function GetUnitCost(ByVal db As ConexionBD, ByVal codigo As Object) As Double
            Return 0
        End Function
        Public Function GetVariantCost(ByVal db As ConexionBD, ByVal codigo As Object, ByVal talla As Object) As Double
            Return 0
        End Function
        Public Function HasKit(ByVal db As ConexionBD, ByVal idVenta As Object) As Boolean
            Return False
        End Function
        Public Function GetDocumentNumber(ByVal db As ConexionBD, ByVal idVenta As Object) As String
            Return ""
        End Function
        Public Function GetMultiplePaymentText(ByVal db As ConexionBD, ByVal idVenta As Object, ByVal codigo As Object, ByVal descripcion As Object, ByVal migracion As Boolean) As String
            Return ""
        End Function
        Public Function TryGetReturnAmount(ByVal db As ConexionBD, ByVal idVenta As Object, ByRef importe As Double, ByVal migracion As Boolean) As Boolean
            Return False
        End Function
        Public Function ImporteArticuloVISA(ByVal db As ConexionBD, ByVal codigo As Object, Optional ByVal talla As Object = Nothing) As Double
            Return 0
        End Function
        Public Function DescripcionArticulo(ByVal db As ConexionBD, ByVal idVenta As Object, ByVal codigo As Object, ByVal descripcion As Object, ByVal migracion As Boolean) As String
            Return ""
        End Function
    End Module
End Namespace
