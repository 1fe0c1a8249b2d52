' Loads one animal row from the database into the form's text boxes, combo boxes, date pickers and
' seven picture boxes, handles the accept button according to the pending action, and checks
' required fields. LoadRecord reads the row for _petId through _connectionHelper.
' OnActionButtonClick checks the typed code with PetQueries before saving. Its branch for resource
' string 1349 writes with SaveRecord, then calls LoadRecord again so the controls show the stored
' values. _isEditing reads False for the whole time LoadRecord fills the controls.
Imports Utilidades
Imports Resources

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#End Region

#Region "Datos"

	''' <summary>
	''' Only ids of 0 or more run the query; since the branch needs _petId &gt; -1, the IIf below
	''' always yields _petId itself.
	''' </summary>
	Private Sub LoadRecord()
		If _petId > -1 Then
			' _isEditing is cleared before the query and set True only after the reader is closed,
			' so every control assignment in between happens with it False.
			_isEditing = False
			' The query text is two resource strings with _lastRecordId and the pet id appended,
			' e.g. id 12 ends the text with "12".
			Dim sSQL As String = My.Resources.TEX_SQL_CARGAR_ANIMAL_BY_ID & _lastRecordId & My.Resources.TEX_SQL_PARAM_BY_ID & IIf(_petId < 0, -1, _petId)
			Dim drCargaDatos As DataTableReader = _connectionHelper.ConsultaBD_DataTableReader(sSQL)
			' Only the first row is used; with no row the controls keep what they showed before,
			' yet the reader is still closed and _isEditing set True.
			If drCargaDatos.Read Then
				' Each NULL column falls back to a default: the code to C_SIN_VALOR, text fields
				' to an empty string.
				txtcodigo.Text = IIf(IsDBNull(drCargaDatos.Item("obnenor_animal_id")), C_SIN_VALOR, drCargaDatos.Item("obnenor_animal_id"))
				txtnombre.Text = IIf(IsDBNull(drCargaDatos.Item("obnenor_nombreAnimal")), "", drCargaDatos.Item("obnenor_nombreAnimal"))
				txtIdentificacion.Text = IIf(IsDBNull(drCargaDatos.Item("obnenor_identificacion")), "", drCargaDatos.Item("obnenor_identificacion"))
				' A NULL date falls back to today, given as a short date string that the Value
				' assignment converts back to a date.
				dpNacimiento.Value = IIf(IsDBNull(drCargaDatos.Item("obnenor_fechaNacimiento")), Date.Now.ToShortDateString(), drCargaDatos.Item("obnenor_fechaNacimiento"))
				cbEspecie.Text = IIf(IsDBNull(drCargaDatos.Item("obnenor_especie")), "", drCargaDatos.Item("obnenor_especie"))
				cbRaza.Text = IIf(IsDBNull(drCargaDatos.Item("obnenor_raza")), "", drCargaDatos.Item("obnenor_raza"))
				txtPeso.Text = IIf(IsDBNull(drCargaDatos.Item("obnenor_peso")), "", drCargaDatos.Item("obnenor_peso"))
				txtAlzada.Text = IIf(IsDBNull(drCargaDatos.Item("obnenor_alzada")), "", drCargaDatos.Item("obnenor_alzada"))
				txtColor.Text = IIf(IsDBNull(drCargaDatos.Item("obnenor_color")), "", drCargaDatos.Item("obnenor_color"))
				cbSexo.Text = IIf(IsDBNull(drCargaDatos.Item("obnenor_sexo")), "", drCargaDatos.Item("obnenor_sexo"))
				txtTipoPelo.Text = IIf(IsDBNull(drCargaDatos.Item("obnenor_tipoPelo")), "", drCargaDatos.Item("obnenor_tipoPelo"))
				dpFechaAlta.Value = IIf(IsDBNull(drCargaDatos.Item("obnenor_fechaAlta")), Date.Now.ToShortDateString(), drCargaDatos.Item("obnenor_fechaAlta"))
				txtAlergias.Text = IIf(IsDBNull(drCargaDatos.Item("obnenor_Alergias")), "", drCargaDatos.Item("obnenor_Alergias"))
				txtEnfermedades.Text = IIf(IsDBNull(drCargaDatos.Item("obnenor_sufrido")), "", drCargaDatos.Item("obnenor_sufrido"))
				txtNotas.Text = IIf(IsDBNull(drCargaDatos.Item("obnenor_notasVarias")), "", drCargaDatos.Item("obnenor_notasVarias"))
				' Each picture box and its Tag are cleared first, so a photo from the animal shown
				' before does not stay when this row has no file name.
				picFoto.Image = Nothing
				picFoto.Tag = ""
				PetPhoto1.Image = Nothing
				PetPhoto1.Tag = ""
				If Not IsDBNull(drCargaDatos.Item("obnenor_blobFoto")) Then
					If (drCargaDatos.Item("obnenor_blobFoto").ToString.Length > 0) Then
						' The path is the startup folder plus C_DARSENA_ANIMALES plus the stored
						' file name; a missing or unreadable file skips to the next statement and
						' leaves the box empty, and On Error GoTo 0 restores normal error
						' handling.
						On Error Resume Next
						picFoto.Load(Application.StartupPath & C_DARSENA_ANIMALES & drCargaDatos.Item("obnenor_blobFoto").ToString)
						' picFoto.Tag gets 1 as a marker, while the PetPhoto boxes keep the full
						' file path in their Tag.
						picFoto.Tag = 1
						PetPhoto1.Load(Application.StartupPath & C_DARSENA_ANIMALES & drCargaDatos.Item("obnenor_blobFoto").ToString)
						PetPhoto1.Tag = Application.StartupPath & C_DARSENA_ANIMALES & drCargaDatos.Item("obnenor_blobFoto").ToString
						On Error GoTo 0
					End If
				End If
				' Slots 2 to 6 repeat the same clear-then-load pattern with columns
				' obnenor_blobFoto_2 to obnenor_blobFoto_6.
				PetPhoto2.Image = Nothing
				PetPhoto2.Tag = ""
				If Not IsDBNull(drCargaDatos.Item("obnenor_blobFoto_2")) Then
					If (drCargaDatos.Item("obnenor_blobFoto_2").ToString.Length > 0) Then
						On Error Resume Next
						PetPhoto2.Load(Application.StartupPath & C_DARSENA_ANIMALES & drCargaDatos.Item("obnenor_blobFoto_2").ToString)
						PetPhoto2.Tag = Application.StartupPath & C_DARSENA_ANIMALES & drCargaDatos.Item("obnenor_blobFoto_2").ToString
						On Error GoTo 0
					End If
				End If
				PetPhoto3.Image = Nothing
				PetPhoto3.Tag = ""
				If Not IsDBNull(drCargaDatos.Item("obnenor_blobFoto_3")) Then
					If (drCargaDatos.Item("obnenor_blobFoto_3").ToString.Length > 0) Then
						On Error Resume Next
						PetPhoto3.Load(Application.StartupPath & C_DARSENA_ANIMALES & drCargaDatos.Item("obnenor_blobFoto_3").ToString)
						PetPhoto3.Tag = Application.StartupPath & C_DARSENA_ANIMALES & drCargaDatos.Item("obnenor_blobFoto_3").ToString
						On Error GoTo 0
					End If
				End If
				PetPhoto4.Image = Nothing
				PetPhoto4.Tag = ""
				If Not IsDBNull(drCargaDatos.Item("obnenor_blobFoto_4")) Then
					If (drCargaDatos.Item("obnenor_blobFoto_4").ToString.Length > 0) Then
						On Error Resume Next
						PetPhoto4.Load(Application.StartupPath & C_DARSENA_ANIMALES & drCargaDatos.Item("obnenor_blobFoto_4").ToString)
						PetPhoto4.Tag = Application.StartupPath & C_DARSENA_ANIMALES & drCargaDatos.Item("obnenor_blobFoto_4").ToString
						On Error GoTo 0
					End If
				End If
				PetPhoto5.Image = Nothing
				PetPhoto5.Tag = ""
				If Not IsDBNull(drCargaDatos.Item("obnenor_blobFoto_5")) Then
					If (drCargaDatos.Item("obnenor_blobFoto_5").ToString.Length > 0) Then
						On Error Resume Next
						PetPhoto5.Load(Application.StartupPath & C_DARSENA_ANIMALES & drCargaDatos.Item("obnenor_blobFoto_5").ToString)
						PetPhoto5.Tag = Application.StartupPath & C_DARSENA_ANIMALES & drCargaDatos.Item("obnenor_blobFoto_5").ToString
						On Error GoTo 0
					End If
				End If
				PetPhoto6.Image = Nothing
				PetPhoto6.Tag = ""
				If Not IsDBNull(drCargaDatos.Item("obnenor_blobFoto_6")) Then
					If (drCargaDatos.Item("obnenor_blobFoto_6").ToString.Length > 0) Then
						On Error Resume Next
						PetPhoto6.Load(Application.StartupPath & C_DARSENA_ANIMALES & drCargaDatos.Item("obnenor_blobFoto_6").ToString)
						PetPhoto6.Tag = Application.StartupPath & C_DARSENA_ANIMALES & drCargaDatos.Item("obnenor_blobFoto_6").ToString
						On Error GoTo 0
					End If
				End If

				' CamposModificados runs only when a row was read, after all fields and photos are
				' filled.
				CamposModificados()

			End If
			drCargaDatos.Close()
			_isEditing = True

		Else
			' A negative id runs no query and locks the controls instead.
			BloquearControles()
		End If

	End Sub

	Private Sub OnActionButtonClick(sender As Object, e As EventArgs) Handles cmdAceptar.Click
		' -1 means no other animal holds the code in txtcodigo; any other id is the clashing
		' animal, whose label is shown. The lookup runs for every action, including the 1349
		' branch that ignores it.
		Dim idAnimalConCodigo As Long = PetQueries.BuscarAnimal(_connectionHelper, txtcodigo.Text, _petId)
		' _pendingAction is compared with localized resource strings, so an action text that
		' matches none of them does nothing.
		Select Case _pendingAction

			Case ResourceStrings.ReadString(835)
				If idAnimalConCodigo = -1 Then
					If ConfirmarOperacion() Then
						GrabarMascota()
						' Only this branch re-reads the modify restriction for this form after
						' saving.
						_canModify = _accessRules.ObtenerRestriccionModificar(Me.Name)
					End If
				Else
					MsgBox(ResourceStrings.ReadString(1366) & PetQueries.EtiquetaAnimal(_connectionHelper, idAnimalConCodigo), MsgBoxStyle.Information, ResourceStrings.ReadString(1475))
				End If

			Case ResourceStrings.ReadString(885)
				If idAnimalConCodigo = -1 Then
					If ConfirmarOperacion() Then GrabarMascota()
				Else
					MsgBox(ResourceStrings.ReadString(1366) & PetQueries.EtiquetaAnimal(_connectionHelper, idAnimalConCodigo), MsgBoxStyle.Information, ResourceStrings.ReadString(1475))
				End If

			Case ResourceStrings.ReadString(1349)
				' After writing, LoadRecord reloads the row so the form shows what was stored.
				SaveRecord()
				fm_boton.Visible = False
				BotonesCompraVenta(True)
				LoadRecord()

		End Select
	End Sub

	Private Sub SaveRecord()
		' The statement is resource string 1508 with _petId appended; the returned row count is
		' kept in a local and never checked.
		Dim cuentaRegistros As Integer = _connectionHelper.GrabacionBD(ResourceStrings.ReadString(1508) & _petId)
	End Sub

#End Region

#Region "Validaciones"

	''' <summary>
	''' Fields are checked in order code, name, species, breed; the first empty one shows its
	''' message, gets focus and returns False. Only Length is tested, so a value of spaces passes.
	''' </summary>
	Private Function ValidateRequiredFields() As Boolean
		If txtcodigo.Text.Length = 0 Then
			MsgBox(ResourceStrings.ReadString(1577), MsgBoxStyle.Information, ResourceStrings.ReadString(1612))
			txtcodigo.Focus()
			Return False
		End If
		' txtnombre
		If txtnombre.Text.Length = 0 Then
			MsgBox(ResourceStrings.ReadString(1651), MsgBoxStyle.Information, ResourceStrings.ReadString(1612))
			txtnombre.Focus()
			Return False
		End If
		' cbEspecie
		If cbEspecie.Text.Length = 0 Then
			MsgBox(ResourceStrings.ReadString(1686), MsgBoxStyle.Information, ResourceStrings.ReadString(1612))
			cbEspecie.Focus()
			Return False
		End If
		' cbRaza
		If cbRaza.Text.Length = 0 Then
			MsgBox(ResourceStrings.ReadString(1723), MsgBoxStyle.Information, ResourceStrings.ReadString(1612))
			cbRaza.Focus()
			Return False
		End If

		Return True

	End Function

#End Region

End Class
