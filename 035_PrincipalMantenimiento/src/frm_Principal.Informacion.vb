' Wires the form's buttons, logo and list to their behaviour. Hovering a button or the logo shows
' or hides a matching info label, with each visibility read from ByteBlobReader as an integer
' where nonzero means visible. The navigation button opens the list panel. Picking an item asks
' for confirmation, may update the local database, and then shrinks the panel again, as the
' refresh timer's tick also does. Resizing, recolouring and translation are handed to the
' _resizer, _colorer and Idiomas helpers.
Imports Utilidades

Partial Public Class frm_Principal
	Inherits Form

	''' <summary>
	''' These fields are declared WithEvents so that the Handles clauses below can attach handlers
	''' to them.
	''' </summary>
	Friend WithEvents MainPanel As Panel
	Friend WithEvents LogoPictureBox2 As PictureBox
	Friend WithEvents StatusLabel As Label
	Friend WithEvents DrawingPanel As Panel
	Friend WithEvents ContentPanel As Panel
	Friend WithEvents ActionButton As Button
	Friend WithEvents PrimaryInfoLabel As Label
	Friend WithEvents SecondaryInfoLabel As Label
	Friend WithEvents TertiaryInfoLabel As Label
	Friend WithEvents ThirdInfoLabel As Label
	Friend WithEvents ExtraInfoLabel As Label
	Friend WithEvents RefreshTimer As Timer
	Friend WithEvents ListPanel As Panel
	Friend WithEvents ItemListBox As ListBox
	Friend WithEvents OptionButton As Button
	Friend WithEvents NavigationButton As Button
	Friend WithEvents ColorButton As Button
	Friend WithEvents ShowDetailsButton As Button
	Friend WithEvents SidePanel As Panel
	Friend WithEvents TemplatesButton As Button
	Friend WithEvents BooksButton As Button
	Friend WithEvents CloseButton As Button

	''' <summary>
	''' Passes the whole form to _resizer, which works on it in place.
	''' </summary>
	Private Sub OnReduceResolutionClick(sender As Object, e As EventArgs) Handles ShowDetailsButton.Click
		_resizer.ReducirResolucion(Me)
	End Sub
	''' <summary>
	''' Each hover pair works the same way: MouseMove sets the label from one stored value and
	''' MouseLeave from the next one.
	''' </summary>
	Private Sub ShowPrimaryInfoOnMove(sender As Object, e As MouseEventArgs) Handles ShowDetailsButton.MouseMove
		PrimaryInfoLabel.Visible = Support.ByteBlobReader.ReadInt32(492) <> 0
	End Sub
	Private Sub ShowPrimaryInfoOnClick(sender As Object, e As EventArgs) Handles ShowDetailsButton.MouseLeave
		PrimaryInfoLabel.Visible = Support.ByteBlobReader.ReadInt32(496) <> 0
	End Sub

	Private Sub ShowThirdInfoOnMove(sender As Object, e As MouseEventArgs) Handles ColorButton.MouseMove
		ThirdInfoLabel.Visible = Support.ByteBlobReader.ReadInt32(500) <> 0
	End Sub
	Private Sub ShowThirdInfoOnClick(sender As Object, e As EventArgs) Handles ColorButton.MouseLeave
		ThirdInfoLabel.Visible = Support.ByteBlobReader.ReadInt32(504) <> 0
	End Sub

	Private Sub ShowTertiaryInfoOnMove(sender As Object, e As MouseEventArgs) Handles NavigationButton.MouseMove
		TertiaryInfoLabel.Visible = Support.ByteBlobReader.ReadInt32(508) <> 0
	End Sub
	Private Sub ShowTertiaryInfoOnClick(sender As Object, e As EventArgs) Handles NavigationButton.MouseLeave
		TertiaryInfoLabel.Visible = Support.ByteBlobReader.ReadInt32(512) <> 0
	End Sub

	''' <summary>
	''' This handler also runs on NavigationButton.MouseMove, so one move over that button updates
	''' the tertiary and secondary labels together, while the secondary label's leave event belongs
	''' to OptionButton.
	''' </summary>
	Private Sub ShowSecondaryInfoOnMove(sender As Object, e As MouseEventArgs) Handles NavigationButton.MouseMove
		SecondaryInfoLabel.Visible = Support.ByteBlobReader.ReadInt32(516) <> 0
	End Sub
	Private Sub ShowSecondaryInfoOnClick(sender As Object, e As EventArgs) Handles OptionButton.MouseLeave
		SecondaryInfoLabel.Visible = Support.ByteBlobReader.ReadInt32(520) <> 0
	End Sub

	Private Sub NoOpClick(sender As Object, e As EventArgs) Handles OptionButton.Click
	End Sub
	Private Sub ShowExtraInfoOnMove(sender As Object, e As MouseEventArgs) Handles LogoPictureBox2.MouseMove
		ExtraInfoLabel.Visible = Support.ByteBlobReader.ReadInt32(524) <> 0
	End Sub

	Private Sub ShowExtraInfoOnLeave(sender As Object, e As EventArgs) Handles LogoPictureBox2.MouseLeave
		ExtraInfoLabel.Visible = Support.ByteBlobReader.ReadInt32(528) <> 0
	End Sub

	Private Sub ApplyColorToForm(sender As Object, e As EventArgs) Handles ColorButton.Click
		' The colour index is advanced before painting, so each click applies the next colour
		' rather than repainting the current one.
		_colorer.AumentarIndicecol()
		_colorer.ColorearFormulario(Me)
	End Sub

	Private Sub EnableRefreshAndResizeList(sender As Object, e As EventArgs) Handles NavigationButton.Click
		RefreshTimer.Enabled = Support.ByteBlobReader.ReadInt32(532) <> 0
		' Stretches the panel to the list's bottom edge so the whole list shows; with Top 40 and
		' Height 120 the panel becomes 160 high.
		ListPanel.Height = ItemListBox.Top + ItemListBox.Height
	End Sub

	Private Sub OnItemSelectionChanged(sender As Object, e As EventArgs) Handles ItemListBox.SelectedIndexChanged
		Dim reponerConsulta As String
		' The prompt puts the selected item between stored text fragments, and the dialog's style
		' and title also come from stored values.
		reponerConsulta = Support.StringBlobReader.ReadString(1746) & ItemListBox.SelectedItem & Support.StringBlobReader.ReadString(1797) & Support.StringBlobReader.ReadString(1828) & Support.StringBlobReader.ReadString(1833)
		Dim respuestaDialogo As MsgBoxResult = MsgBox(reponerConsulta, Support.ByteBlobReader.ReadInt32(536), Support.StringBlobReader.ReadString(1991))
		' The database update runs only when the dialog's result equals the stored integer; any
		' other answer skips it.
		If respuestaDialogo = Support.ByteBlobReader.ReadInt32(540) Then
			Dim str As String
			str = Support.StringBlobReader.ReadString(2020) & ItemListBox.SelectedItem & Support.StringBlobReader.ReadString(2039)
			' Arguments are positional, and the two boolean flags come from nonzero tests of
			' stored integers.
			_dbConnection.Update_BD_Local(Support.StringBlobReader.ReadString(2042), str, "", Support.ByteBlobReader.ReadInt32(544) <> 0, "", Support.ByteBlobReader.ReadInt32(548) <> 0, "", "", "", Support.ByteBlobReader.ReadInt32(552))
		End If
		' The panel collapses to above the list box whatever the answer was, which hides the list
		' again.
		ListPanel.Height = ItemListBox.Top - Support.ByteBlobReader.ReadInt32(556)
	End Sub

	Private Sub TranslateFormIfNeeded()
		' Translation is skipped when _idioma equals the stored language string; otherwise a new
		' Idiomas instance translates this form through _connection.
		If _idioma <> Support.StringBlobReader.ReadString(2059) Then
			_languages = New Utilidades.Idiomas
			_languages.TraducirFormulario(_connection, Me)
		End If
	End Sub

	Private Sub OnRefreshTick(sender As Object, e As EventArgs) Handles RefreshTimer.Tick
		' A tick resets the timer's enabled state and collapses the list panel with the same
		' offset method as after a selection.
		RefreshTimer.Enabled = Support.ByteBlobReader.ReadInt32(568) <> 0
		ListPanel.Height = ItemListBox.Top - Support.ByteBlobReader.ReadInt32(572)
	End Sub

End Class
