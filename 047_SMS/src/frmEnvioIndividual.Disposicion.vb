Partial Class frmEnvioIndividual

    ''' <summary>
    ''' El cuadro del mensaje (120 de alto desde y=96) tapa el del teléfono (y=165): se queda en 54, donde caben sus 159
    ''' caracteres (MaxLength) en tres líneas, y el teléfono se ve junto a su etiqueta.
    ''' </summary>
    Private Sub ColocarTelefono()
        txtMensaje.Height = 54
    End Sub

End Class
