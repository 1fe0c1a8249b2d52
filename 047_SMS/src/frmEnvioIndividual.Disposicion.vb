Partial Class frmEnvioIndividual

    ''' <summary>
    ''' El cuadro del mensaje (120 de alto desde y=96) tapa el del teléfono (y=165): se queda en 54, tres líneas (un mensaje
    ''' más largo, hasta sus 639 caracteres, se desplaza dentro del cuadro), y el teléfono se ve junto a su etiqueta.
    ''' </summary>
    Private Sub ColocarTelefono()
        txtMensaje.Height = 54
    End Sub

End Class
