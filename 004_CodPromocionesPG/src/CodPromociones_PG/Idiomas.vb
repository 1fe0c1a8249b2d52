Namespace CodPromociones_PG
    ''' <summary>La traducción de los textos de un formulario sobre PostgreSQL: la de 003.</summary>
    Public Class Idiomas
        Inherits CodigoBarras_PG.Idiomas
    End Class
End Namespace
