''' <summary>
''' Valores que las partes leen de Utilidades.Constantes (052): el separador del nombre de la base y el idioma por
''' defecto, el que no se traduce.
''' </summary>
Public NotInheritable Class Constantes
    Public Const caracterGuion As String = "-"
    Public Const valorIdiomaDefecto As String = "Español"
End Class
