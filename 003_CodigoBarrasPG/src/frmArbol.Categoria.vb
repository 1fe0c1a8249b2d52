' Nests in the form a property-only class that carries one category's identifiers, description
' text and position, with no behavior of its own.
Partial Public Class frmArbol
    Inherits System.Windows.Forms.Form

    Partial Public Class Categoria
        Public Property IdCategoria As Int32
        Public Property IdCategoriaPadre As Int32
        Public Property Descripcion As String
        Public Property Posicion As Int32
        Public Property idRespuesta As Int32
        Public Property idAudio As Int32
        Public Property idTexto As Int32
    End Class

End Class
