Partial Class frmImportarCampre

    ''' <summary>
    ''' Lo que el diseñador deja sin sitio: Aplicar (45×36, arriba a la izquierda) va junto a Cerrar, con su tamaño; el
    ''' resumen, que solo tenía alto para tres de sus siete líneas, va bajo la rejilla, que se acorta.
    ''' </summary>
    Private Sub ColocarControles()
        ChangesGrid.Height -= 150
        SummaryLabel.SetBounds(ChangesGrid.Left, ChangesGrid.Bottom + 10, ChangesGrid.Width, 160)
        ApplyButton.SetBounds(CloseButton.Left - CloseButton.Width - 6, CloseButton.Top, CloseButton.Width, CloseButton.Height)
    End Sub

End Class
