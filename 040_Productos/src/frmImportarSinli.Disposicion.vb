Partial Class frmImportarSinli

    ''' <summary>
    ''' El diseñador deja su panel (1090×671) en medio de una ventana de 1924×1152, que al ajustarse a la pantalla lo
    ''' encoge: la ventana toma el tamaño del panel, que va a la esquina. El título, bajo el botón de marca, pasa tras él,
    ''' y Leer, que tapaba la cabecera de la rejilla, queda sobre ella.
    ''' </summary>
    Private Sub ColocarControles()
        ClientSize = FondoPanel.Size
        FondoPanel.Location = Point.Empty
        TituloLabel.Left = MarcaButton.Right + 6
        LeerButton.Top = LibrosGrid.Top - LeerButton.Height - 3
    End Sub

End Class
