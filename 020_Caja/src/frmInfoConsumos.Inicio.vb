' Initializes the form, colors it, rescales it from its current size to the requested size, then
' places it at the given position; traducir translates it unless the language is Spanish.
Partial Public Class frmInfoConsumos
    Inherits System.Windows.Forms.Form

    Dim colorear As Utilidades.Colorear
    Public Sub lanzarPrincipal(tamaño As System.Drawing.Size, posicion As System.Drawing.Point)
        inicio()

        colorear.ColorearFormulario(Me)
        ' The size is read after inicio and coloring, so the resize call gets the form's current
        ' dimensions as its starting point.
        Dim anchoAnterior = Me.Width, altoAnterior = Me.Height

        Principal.cambiarTamaño.CambiarTamaño(Me, anchoAnterior, altoAnterior, tamaño.Width, tamaño.Height)
        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub

    Private Sub traducir()
        ' Spanish needs no translation, so the translation call is skipped for it.
        If Principal.idioma <> Utilidades.Idiomas.idiomaEspañol Then
            Principal.idiomas.TraducirFormulario(Principal.dbCarritoCompraConection, Me)
        End If
    End Sub
End Class
