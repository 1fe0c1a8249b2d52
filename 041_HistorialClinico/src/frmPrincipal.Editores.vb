' Handles editing on the main patient form. Clicking a clinical text box opens a list dialog for
' that section's history. On OK, the section's list field is reloaded and shown again in the box.
' Typing into an editable box shows the shared OK/Cancel panel, and its Tag records which section
' is being edited, using the same decoded key that names that section's history. Clicking any
' body-measurement box offers to add a determination; on Yes, control passes to the
' next-determination handler, and PrepareNewDetermination unlocks and clears those boxes for the
' new entry.
Imports System.Data.OleDb
Imports ConfRegional
Imports Utilidades
Imports ResourceStrings

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#End Region

#Region "DETERMINACIONES"
    ''' <summary>
    ''' Unlocks and empties the measurement boxes so a new determination can be typed in. It numbers
    ''' the new entry from the current size of _determinacionesList.
    ''' </summary>
    Private Sub PrepareNewDetermination()
        txtTalla.ReadOnly = False
        txtTalla.ReadOnly = False
        txtPeso.ReadOnly = False
        txtIMC.ReadOnly = False
        txtGrasa.ReadOnly = False
        txtBi.ReadOnly = False
        txtTri.ReadOnly = False
        txtCuadri.ReadOnly = False
        txtSubes.ReadOnly = False
        txtSuprai.ReadOnly = False
        txtArea.ReadOnly = False

        txtTalla.Text = ""
        txtPeso.Text = ""
        txtIMC.Text = ""

        txtGrasa.Text = ""
        txtBi.Text = ""
        txtTri.Text = ""
        txtCuadri.Text = ""
        txtSubes.Text = ""
        txtSuprai.Text = ""
        txtArea.Text = ""
        ' Tag keeps the count before the new entry is added. With three stored determinations, Tag
        ' is 3 while the label below shows 4.
        lblNumDeterminaciones.Tag = _determinacionesList.Count
        lblFechaDeterminaciones.Text = ""
        ' Both numbers come from the same expression. With three stored determinations the label
        ' reads "4", then the decoded separator, then "4" again.
        lblNumDeterminaciones.Text = CStr(_determinacionesList.Count + 1) & StringDecoder.GetString(5931) & CStr(_determinacionesList.Count + 1)
        ' txtTalla gets the focus colour because it is the box that receives focus at the end of
        ' this method.
        txtTalla.BackColor = _colorHelper.ObtenerColor_Foco

        ' This runs after the boxes are cleared. Emptying txtTalla raises its TextChanged handler,
        ' which can show this panel. Clearing Tag and hiding the panel here means editing starts
        ' with the panel closed and not tied to any section.
        frOKCancel.Tag = ""
        frOKCancel.Visible = False

        ' frHijo is enabled before Focus is called, because WinForms will not move focus into a
        ' control whose container is disabled.
        frHijo.Enabled = True
        txtTalla.Focus()

    End Sub

#End Region

    ''' <summary>
    ''' The other Select handlers below follow the same pattern. Only an OK result changes anything;
    ''' any other result leaves both the list field and the text box as they were. Key 2191 is also
    ''' the Tag set in ShowReasonsEditor, so the list and the OK/Cancel panel refer to the same
    ''' section.
    ''' </summary>
    Private Sub SelectReasons(ByVal sender As Object, ByVal e As EventArgs) Handles txtMotivos.Click
        If ShowEntryListDialog(_motivosEntries, StringDecoder.GetString(2191), StringDecoder.GetString(6172)) = DialogResult.OK Then
            ' The field is replaced by a fresh load rather than reusing the list handed to the
            ' dialog, so it reflects whatever the dialog stored. Passing -1 as the last argument
            ' to ShowTextEntry is shared by every section handler here.
            _motivosEntries = LoadTextHistory(StringDecoder.GetString(2191))
            ShowTextEntry(_motivosEntries, txtMotivos, lblNumMotivos, lblFechaMotivo, -1)
        End If
    End Sub

    ''' <summary>
    ''' Only an editable box raises the panel. Tag receives the section key so whatever handles OK
    ''' or Cancel can tell which section the edit belongs to. The panel is moved to (0, 0) each time
    ''' before being shown.
    ''' </summary>
    Private Sub ShowReasonsEditor(ByVal sender As Object, ByVal e As EventArgs) Handles txtMotivos.TextChanged
        If Not txtMotivos.ReadOnly Then
            frOKCancel.Tag = StringDecoder.GetString(2191)
            frOKCancel.Location = New Point(0, 0)
            frOKCancel.Visible = True
        End If
    End Sub

    Private Sub SelectAllergies(ByVal sender As Object, ByVal e As EventArgs) Handles txtAlergias.Click
        If ShowEntryListDialog(_alergiasEntries, StringDecoder.GetString(2231), StringDecoder.GetString(6187)) = DialogResult.OK Then
            _alergiasEntries = LoadTextHistory(StringDecoder.GetString(2231))
            ShowTextEntry(_alergiasEntries, txtAlergias, lblNumAlergias, lblFechaAlergias, -1)
        End If
    End Sub

    Private Sub ShowAllergiesEditor(ByVal sender As Object, ByVal e As EventArgs) Handles txtAlergias.TextChanged
        If Not txtAlergias.ReadOnly Then
            frOKCancel.Tag = StringDecoder.GetString(2231)
            frOKCancel.Location = New Point(0, 0)
            frOKCancel.Visible = True
        End If
    End Sub

    Private Sub SelectAntecedents(ByVal sender As Object, ByVal e As EventArgs) Handles txtAntecedentes.Click
        If ShowEntryListDialog(_antecedentEntries, StringDecoder.GetString(2206), StringDecoder.GetString(6204)) = DialogResult.OK Then
            _antecedentEntries = LoadTextHistory(StringDecoder.GetString(2206))
            ShowTextEntry(_antecedentEntries, txtAntecedentes, lblNumAntecedente, lblFechaAntecedente, -1)
        End If
    End Sub

    ''' <summary>
    ''' Opens frmListaEntradas modally and returns its DialogResult. The dialog receives the
    ''' connections, the database path, the patient and history ids, the patient name shown in
    ''' lblNomPaciente, the section key and title, and a placement worked out from this form's
    ''' layout. The Using block disposes the dialog once ShowDialog returns, and the returned result
    ''' is still passed out.
    ''' </summary>
    Private Function ShowEntryListDialog(ByVal lista As List(Of HistorialTexto), ByVal clave As String, ByVal titulo As String) As DialogResult
        ' X lands 5 pixels to the right of Panel1. With Me.Left 100, Panel1.Left 0 and
        ' Panel1.Width 200, X is 305. With Me.Top 50, frHijo.Top 100 and fr_SeparacionH1.Height
        ' 16, Y is 50 + 100 + 16 + 34 = 200.
        Dim ubicacion As New Point(Me.Left + Panel1.Left + Panel1.Width + 5, Me.Top + frHijo.Top + fr_SeparacionH1.Height + 34)
        ' The size fills the space left to the right of and below that corner, keeping 5 pixels on
        ' the right and 10 at the bottom. With Me.Width 900 and Me.Height 700 and the corner
        ' above, the size is 590 by 490.
        Dim tamano As New Size(Me.Width - ubicacion.X - 5, Me.Height - ubicacion.Y - 10)
        Using frm As New frmListaEntradas(_accessConnection, _connectionString, _databasePath, _conexionInformes, lista, _patientId, lblNomPaciente.Text, _historyId, clave, titulo, ubicacion, tamano, _imageResizer, _currentFilePath)
            Return frm.ShowDialog()
        End Using
    End Function

    Private Sub ShowAntecedentsEditor(ByVal sender As Object, ByVal e As EventArgs) Handles txtAntecedentes.TextChanged
        If Not txtAntecedentes.ReadOnly Then
            frOKCancel.Tag = StringDecoder.GetString(2206)
            frOKCancel.Location = New Point(0, 0)
            frOKCancel.Visible = True
        End If
    End Sub

    Private Sub SelectProphylaxis(ByVal sender As Object, ByVal e As EventArgs) Handles txtProfilaxis.Click
        If ShowEntryListDialog(_profilaxisEntries, StringDecoder.GetString(2248), StringDecoder.GetString(6229)) = DialogResult.OK Then
            _profilaxisEntries = LoadTextHistory(StringDecoder.GetString(2248))
            ShowTextEntry(_profilaxisEntries, txtProfilaxis, lblNumProfilaxis, lblFechaProfilaxis, -1)
        End If
    End Sub

    Private Sub ShowProphylaxisEditor(ByVal sender As Object, ByVal e As EventArgs) Handles txtProfilaxis.TextChanged
        If Not txtProfilaxis.ReadOnly Then
            frOKCancel.Tag = StringDecoder.GetString(2248)
            frOKCancel.Location = New Point(0, 0)
            frOKCancel.Visible = True
        End If
    End Sub

    Private Sub SelectSituation(ByVal sender As Object, ByVal e As EventArgs) Handles txtSituacion.Click
        If ShowEntryListDialog(_situacionEntries, StringDecoder.GetString(2269), StringDecoder.GetString(6250)) = DialogResult.OK Then
            _situacionEntries = LoadTextHistory(StringDecoder.GetString(2269))
            ShowTextEntry(_situacionEntries, txtSituacion, lblNumSituacion, lblFechaSituacion, -1)
        End If
    End Sub

    Private Sub ShowSituationEditor(ByVal sender As Object, ByVal e As EventArgs) Handles txtSituacion.TextChanged
        If Not txtSituacion.ReadOnly Then
            frOKCancel.Tag = StringDecoder.GetString(2269)
            frOKCancel.Location = New Point(0, 0)
            frOKCancel.Visible = True
        End If
    End Sub

    Private Sub SelectExploration(ByVal sender As Object, ByVal e As EventArgs) Handles txtExploracion.Click
        If ShowEntryListDialog(_exploracionEntries, StringDecoder.GetString(2288), StringDecoder.GetString(6269)) = DialogResult.OK Then
            _exploracionEntries = LoadTextHistory(StringDecoder.GetString(2288))
            ShowTextEntry(_exploracionEntries, txtExploracion, lblNumExploracion, lblFechaExploracion, -1)
        End If
    End Sub

    Private Sub ShowExplorationEditor(ByVal sender As Object, ByVal e As EventArgs) Handles txtExploracion.TextChanged
        If Not txtExploracion.ReadOnly Then
            frOKCancel.Tag = StringDecoder.GetString(2288)
            frOKCancel.Location = New Point(0, 0)
            frOKCancel.Visible = True
        End If
    End Sub

    Private Sub SelectPerimeter(ByVal sender As Object, ByVal e As EventArgs) Handles txtPerimetro.Click
        If ShowEntryListDialog(_perimeterEntries, StringDecoder.GetString(2311), StringDecoder.GetString(6292)) = DialogResult.OK Then
            _perimeterEntries = LoadTextHistory(StringDecoder.GetString(2311))
            ShowTextEntry(_perimeterEntries, txtPerimetro, lblNumPerimetro, lblFechaPerimetro, -1)
        End If
    End Sub

    Private Sub ShowPerimeterEditor(ByVal sender As Object, ByVal e As EventArgs) Handles txtPerimetro.TextChanged
        If Not txtPerimetro.ReadOnly Then
            frOKCancel.Tag = StringDecoder.GetString(2311)
            frOKCancel.Location = New Point(0, 0)
            frOKCancel.Visible = True
        End If
    End Sub

    Private Sub SelectDate(ByVal sender As Object, ByVal e As EventArgs) Handles txtFecha.Click
        If ShowEntryListDialog(_dateEntries, StringDecoder.GetString(2330), StringDecoder.GetString(1053)) = DialogResult.OK Then
            _dateEntries = LoadTextHistory(StringDecoder.GetString(2330))
            ShowTextEntry(_dateEntries, txtFecha, lblNumFecha, lblFechaFecha, -1)
        End If
    End Sub

    Private Sub ShowDateEditor(ByVal sender As Object, ByVal e As EventArgs) Handles txtFecha.TextChanged
        If Not txtFecha.ReadOnly Then
            frOKCancel.Tag = StringDecoder.GetString(2330)
            frOKCancel.Location = New Point(0, 0)
            frOKCancel.Visible = True
        End If
    End Sub

    Private Sub SelectTests(ByVal sender As Object, ByVal e As EventArgs) Handles txtPruebas.Click
        If ShowEntryListDialog(_inestetismosEntries, StringDecoder.GetString(2353), StringDecoder.GetString(6311)) = DialogResult.OK Then
            _inestetismosEntries = LoadTextHistory(StringDecoder.GetString(2353))
            ShowTextEntry(_inestetismosEntries, txtPruebas, lblNumPruebas, lblFechaPruebas, -1)
        End If
    End Sub

    Private Sub ShowTestsEditor(ByVal sender As Object, ByVal e As EventArgs) Handles txtPruebas.TextChanged
        If Not txtPruebas.ReadOnly Then
            frOKCancel.Tag = StringDecoder.GetString(2353)
            frOKCancel.Location = New Point(0, 0)
            frOKCancel.Visible = True
        End If
    End Sub

    Private Sub SelectInestheticisms(ByVal sender As Object, ByVal e As EventArgs) Handles txtInestetismos.Click
        If ShowEntryListDialog(_inestetismosHistory, StringDecoder.GetString(2368), StringDecoder.GetString(6326)) = DialogResult.OK Then
            _inestetismosHistory = LoadTextHistory(StringDecoder.GetString(2368))
            ShowTextEntry(_inestetismosHistory, txtInestetismos, lblNumInestetismos, lblFechaInestetismos, -1)
        End If
    End Sub

    Private Sub ShowInestheticismsEditor(ByVal sender As Object, ByVal e As EventArgs) Handles txtInestetismos.TextChanged
        If Not txtInestetismos.ReadOnly Then
            frOKCancel.Tag = StringDecoder.GetString(2368)
            frOKCancel.Location = New Point(0, 0)
            frOKCancel.Visible = True
        End If
    End Sub

    Private Sub SelectProposals(ByVal sender As Object, ByVal e As EventArgs) Handles txtPropuestas.Click
        ' For this section and the next, the same decoded string serves as both the history key
        ' and the dialog title.
        If ShowEntryListDialog(_observacionesEntries, StringDecoder.GetString(2393), StringDecoder.GetString(2393)) = DialogResult.OK Then
            _observacionesEntries = LoadTextHistory(StringDecoder.GetString(2393))
            ShowTextEntry(_observacionesEntries, txtPropuestas, lblNumPropuestas, lblFechaPropuestas, -1)
        End If
    End Sub

    Private Sub ShowProposalsEditor(ByVal sender As Object, ByVal e As EventArgs) Handles txtPropuestas.TextChanged
        If Not txtPropuestas.ReadOnly Then
            frOKCancel.Tag = StringDecoder.GetString(2393)
            frOKCancel.Location = New Point(0, 0)
            frOKCancel.Visible = True
        End If
    End Sub

    Private Sub SelectObservations(ByVal sender As Object, ByVal e As EventArgs) Handles txtObservaciones.Click
        If ShowEntryListDialog(_fechasEntries, StringDecoder.GetString(2414), StringDecoder.GetString(2414)) = DialogResult.OK Then
            _fechasEntries = LoadTextHistory(StringDecoder.GetString(2414))
            ShowTextEntry(_fechasEntries, txtObservaciones, lblNumObservaciones, lblFechaObservaciones, -1)
        End If
    End Sub

    Private Sub ShowObservationsEditor(ByVal sender As Object, ByVal e As EventArgs) Handles txtObservaciones.TextChanged
        If Not txtObservaciones.ReadOnly Then
            frOKCancel.Tag = StringDecoder.GetString(2414)
            frOKCancel.Location = New Point(0, 0)
            frOKCancel.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all ten measurement boxes, so clicking any of them asks through
    ''' frmNuevaDeterminacion whether to add a determination.
    ''' </summary>
    Private Sub AddDetermination(ByVal sender As Object, ByVal e As EventArgs) Handles txtSubes.Click, txtArea.Click, txtCuadri.Click, txtSuprai.Click, txtTri.Click, txtBi.Click, txtGrasa.Click, txtIMC.Click, txtPeso.Click, txtTalla.Click
        Using frm As New frmNuevaDeterminacion(_colorHelper)
            ' Only DialogResult.Yes continues; OK, No and Cancel all do nothing. On Yes it calls
            ' DeterminacionesNextClick directly, passing cmdDeterminacionesSig as the sender and
            ' Nothing as the event arguments, as if that button had been clicked.
            If frm.ShowDialog() = DialogResult.Yes Then DeterminacionesNextClick(cmdDeterminacionesSig, Nothing)
        End Using
    End Sub

    ''' <summary>
    ''' Unlike the section editors, this handler decides whether to show the panel from a property
    ''' looked up by name on the sender, not from ReadOnly. Its Tag gets a key of its own.
    ''' </summary>
    Private Sub ShowPanelIfNotSet(ByVal sender As Object, ByVal e As EventArgs) Handles txtTalla.TextChanged
        ' CallByName reads the named property at run time through late binding. The panel appears
        ' only when that value compares equal to False. If the sender has no such property, the
        ' call fails at run time.
        If CallByName(sender, StringDecoder.GetString(6351), CallType.Get) = False Then
            frOKCancel.Tag = StringDecoder.GetString(6368)
            frOKCancel.Location = New Point(0, 0)
            frOKCancel.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Here there is no ReadOnly or other check. Every change to txtEdad's text shows the panel,
    ''' whether the change comes from the user or from code that sets Text.
    ''' </summary>
    Private Sub ShowGenericEditor(ByVal sender As Object, ByVal e As EventArgs) Handles txtEdad.TextChanged
        frOKCancel.Tag = StringDecoder.GetString(6399)
        frOKCancel.Location = New Point(0, 0)
        frOKCancel.Visible = True
    End Sub

End Class
