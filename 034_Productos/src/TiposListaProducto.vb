' Tipos de lista que los formularios de producto declaran y no usan más allá de la declaración.
Partial Public Class frm_ProductoLibro
    Private Class c_Autores_Ficha_Producto
    End Class
    Private Class ElementoLista
    End Class
End Class

Partial Public Class frm_ProductoTexGenerico
    Private Class LineaTallaColor
    End Class
End Class

Friend Class c2dc1fbf44b3240927e16cfc3987cd698
End Class

Partial Public Class frm_ProductoTexTallaColor
    Private Class LineaTallaColor
    End Class
    Private Class ElementoTallaColor
    End Class
End Class

''' <summary>Una línea de talla×color del producto para grabar en Producto_t_c.</summary>
Friend Class ProdTallaColor
    Public IdCT As String = ""
    Public IdTalla As String = ""
    Public Precio As String = ""
    Public IdColor As String = ""
    Public Color As String = ""
    Public Atributo As String = ""
    Public Canal As String = ""
    Public TotalStock As String = ""
    Public Clave As String = ""
    Public UltimoUsuario As String = ""
End Class

''' <summary>Una combinación talla×color de un producto: lo que la rejilla de precios muestra y graba.</summary>
Friend Class ObjetoTallaColor
    Public codBarrasTC As String
    Public nombreArticuloTC As String
    Public id_productoTC As Object
    Public id_colorTC As Object
    Public id_tallaTC As Object
    Public costeTC As Double
    Public impuestoTC As Double
    Public margenTC As Double
    Public precioTC As Double
    Public stockTC As Double
    Public marcaTC As Object
End Class
