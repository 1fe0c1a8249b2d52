' Lo que el aviso de deuda de la caja textil usa.
Namespace Caja_Textil
Partial Public Class frmInfoDeuda

    ''' <summary>La ventana se ajusta a la pantalla en que se abre, no sólo a la principal.</summary>
    Private ReadOnly redimensionableVariosMonitores As Boolean = True

    ''' <summary>La ventana se coloca donde la pone la caja, sin bordes.</summary>
    Private Sub inicializarComponentes()
        Me.StartPosition = FormStartPosition.Manual
        Me.FormBorderStyle = FormBorderStyle.None
    End Sub

End Class
End Namespace
