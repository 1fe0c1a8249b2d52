Partial Class frmMenuSinli

    ''' <summary>
    ''' Los cinco botones no caben en su panel de opciones (235 de alto; Cancelar empieza en 252): se reparten en él,
    ''' con 40 de alto cada uno.
    ''' </summary>
    Private Sub ColocarBotones()
        Dim arriba As Integer = 8
        For Each boton In {BooksButton, LibraryModButton, DocumentRequestButton, ShippingButton, CloseButton}
            boton.SetBounds(boton.Left, arriba, boton.Width, 40)
            arriba += 45
        Next
    End Sub

End Class
