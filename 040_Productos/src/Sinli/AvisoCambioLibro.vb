' Holds one modified-book notice: its ISBN, modification date and 1-based source line.
Namespace Sinli
Public Class AvisoCambioLibro
    Public Property Isbn As String
    Public Property FechaModificacion As Date
    Public Property NumeroLinea As Integer
End Class
End Namespace
