' Handles a tree search on this form by reading the searched text held in strBuscar in two ways.
' The load handler scans it for place keywords to pick a section number in intPosicion.
' SeleccionarArbol maps an exact tree name to an identifier string. On load the handler also
' positions the speech controls beside their text boxes and sets colors, then calls Mostrar and
' MostrarTeclado. The two methods share only strBuscar, since SeleccionarArbol never reads
' intPosicion.
Partial Public Class frmArbol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Searched text that both methods read; while it is still empty no keyword matches, so the
    ''' load handler picks section 1.
    ''' </summary>
    Dim strBuscar As String = ""
    ''' <summary>
    ''' Section number from 1 to 5 chosen in the load handler, where 1 is the fallback when no
    ''' keyword matches.
    ''' </summary>
    Dim intPosicion As Integer

    Private Sub frmArbol_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Right-aligns the speech control with txtRespuestaTexto and sets it 5 pixels above it, so
        ' a box at Left 100 and Width 300 with a 40-wide control gives Left 360.
        LocucionVozTextoLectura.Left = txtRespuestaTexto.Left + txtRespuestaTexto.Width - LocucionVozTextoLectura.Width
        LocucionVozTextoLectura.Top = txtRespuestaTexto.Top - LocucionVozTextoLectura.Height - 5

        ' Places the small speech control 5 pixels to the right of txtBuscar, on the same top
        ' edge.
        LocucionVozMiniTexto1.Left = txtBuscar.Left + txtBuscar.Width + 5
        LocucionVozMiniTexto1.Top = txtBuscar.Top
        lblNoEncontrado.BackColor = Color.Yellow
        txtRespuestaCliente.BackColor = Color.White
        txtBuscar.BackColor = Color.White
        txtRespuestaTexto.BackColor = Color.White
        ' The branches are tried in order and the first match wins, so text holding both
        ' "túnel" and "donkey" gives section 2. Contains compares ordinally, so the accented and
        ' unaccented spellings are listed separately.
        If strBuscar.ToLower.Contains("túnel") Or
           strBuscar.ToLower.Contains("tunel") Or
           strBuscar.ToLower.Contains("tuneles") Then
            intPosicion = 2
        ElseIf strBuscar.ToLower.Contains("catcher") Or
               strBuscar.ToLower.Contains("catchers") Or
               strBuscar.ToLower.Contains("catchers bridge") Then
            intPosicion = 3
        ElseIf strBuscar.ToLower.Contains("donkey") Then
            intPosicion = 4
        ElseIf strBuscar.ToLower.Contains("turtle point") Then
            intPosicion = 5
        Else
            intPosicion = 1
        End If

        ' Both calls come after intPosicion is chosen, so anything they read from it sees the
        ' section picked above.
        Me.Mostrar()
        MostrarTeclado(0, Nothing)
    End Sub

    Friend Function SeleccionarArbol() As String
        ' The text is uppercased as the default result; the Select Case compares the original text.
        Dim Retorno As String = UCase(strBuscar)

        ' Only a whole-string match picks a case, so "Golden Rain" gives "EspeciesGoldenRain"
        ' while "Golden Rain tree" falls through to the default "GOLDEN RAIN TREE".
        Select Case strBuscar
            Case "Abrote Compacto"
                Retorno = "EspeciesAbrote"
            Case "Acacia Pretty's Pride"
                Retorno = "Acacia"
            Case "Adriático"
                Retorno = "EspeciesAdriatico"
            Case "Cedro Atlas"
                Retorno = "EspeciesCedroAtlas"
            Case "Arce negundo"
                Retorno = "EspeciesNegundo"
            Case "Almez rizontal"
                Retorno = "EspeciesAlmezSauzgatillo"
            Case "Castaño madera dulce"
                Retorno = "EspeciesCastanoMaderaDulce"
            Case "Basswood"
                Retorno = "EspeciesBasswood"
            Case "Carpinus betulus"
                Retorno = "EspeciesCarpinus"
            Case "Ceratonia Siliqua"
                Retorno = "EspeciesCeratonia"
            Case "Chamaecyparis Lawsoniana"
                Retorno = "EspeciesChamaecyparis"
            Case "Chicasaw Plum"
                Retorno = "EspeciesChicasaw"
            Case "Chilopsis linearis"
                Retorno = "EspeciesChilopsis"
            Case "Cladrastis Kentukea"
                Retorno = "EspeciesCladrastis"
            Case "Quercus cerris"
                Retorno = "EspeciesQuercusCerris"
            Case "Cydonia oblonga"
                Retorno = "EspeciesCydoniaOblonga"
            Case "Roble Heterophylla"
                Retorno = "EspeciesRobleHeterophylla"
            Case "Diospyros Virginiana"
                Retorno = "EspeciesDiospyros"
            Case "Cinco espinas Poliacantos"
                Retorno = "EspeciesCincoEspinas"
            Case "Elaeagnus Angustifolia"
                Retorno = "EspeciesElaeagnus"
            Case "Escaramujo"
                Retorno = "EspeciesEscaramujo"
            Case "Ficus Carica"
                Retorno = "EspeciesFicus"
            Case "Palosanto"
                Retorno = "EspeciesPalosanto"
            Case "Fresno de hoja redonda"
                Retorno = "EspeciesFrexinus"
            Case "Ginkgo biloba"
                Retorno = "EspeciesGinkgoLH"
            Case "Gleditsia Triacanthos"
                Retorno = "EspeciesGleditsia"
            Case "Golden Rain"
                Retorno = "EspeciesGoldenRain"
        End Select

        Return Retorno
    End Function

End Class
