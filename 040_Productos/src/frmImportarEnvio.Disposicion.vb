Partial Class frmImportarEnvio

    ''' <summary>
    ''' Lo que el diseñador deja fuera de la ventana (963×373): Leer, en x=968 (fuera del panel de 968 de ancho), pasa
    ''' tras Seleccionar, y la ruta se estrecha lo que él ocupa.
    ''' </summary>
    Private Sub ColocarControles()
        PathTextBox.Width -= ReadButton.Width + 6
        BrowseButton.Left = PathTextBox.Right + 6
        ReadButton.Left = BrowseButton.Right + 6
    End Sub

End Class
