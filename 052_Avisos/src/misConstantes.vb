''' <summary>
''' Nombres de tabla (en mayúsculas) que los llamadores de frmAvisoLimite pasan a
''' ComprobarLimiteItems, y las tiendas de la versión gratuita.
''' </summary>
Public NotInheritable Class misConstantes
    Public Const Pedidos As String = "PEDIDOS"
    Public Const ProductosA As String = "PRODUCTOS"
    Public Const ProductosB As String = "ITEM_LIMITE"
    Public Const Roturas As String = "ROTURAS"
    Public Const Gratis As String = "GRATIS"
    Public Const GratisPremio As String = "GRATISPREMIO"
    Public Const Utilizaciones As String = "UTILIZACIONES"
    Public Const WebGratisGhap As String = "https://www.tienda.example/ghap"
    Public Const WebGratisHoteles As String = "https://www.tienda.example/hoteles"
End Class
