' Gives the partial form five public auto-properties that other code can set and read.
Namespace Caja_Textil
Partial Public Class frmOpcionesCaja
    Inherits System.Windows.Forms.Form

    Public Property esBoleta As Boolean

    ''' <summary>
    ''' Accion is Nothing until assigned, the Long properties start at zero, and esBoleta starts
    ''' False.
    ''' </summary>
    Public Property Accion As String

    Public Property VentaModificar As Long

    Public Property ClienteMostrar As Long

    Public Property PresupuestoAbrir As Long

End Class
End Namespace
