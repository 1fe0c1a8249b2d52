' El diseño de frmCajaTpv no está en el repositorio: Disposicion crea sus controles.
Partial Public Class frmCajaTpv
    Private Sub InitializeComponent()
        Disposicion.CrearControles(Me, components)
    End Sub

    ''' <summary>Los colores de la ventana que no dependen de los botones.</summary>
    Private Sub AsignoVariablesColores()
        color_texto = colorear.Obtenercolorletra
    End Sub
End Class
