' Drives record-by-record browsing of a patient's clinical history on the main form: dated text
' sections, body-measurement sets and photos. Each section keeps its current index in a control's
' Tag (the text box for text sections, the counter label for measurements and photos). The
' Previous and Next handlers read that index, step it and call the matching Show method to redraw
' the fields. Stepping past the last record opens a blank slot for a new record instead of
' wrapping around. The Show methods also return the form to browsing state by hiding the OK/Cancel
' panel, clearing its Tag and re-enabling frHijo.
Imports System.IO

Partial Public Class frmPrincipal
    Inherits Form

#Region "Funciones"

    ''' <summary>
    ''' Reads every measurement row for the current patient, ordered by fecha_titulo, so index 0 is
    ''' the earliest and the last index is the most recent, which the Show methods display by
    ''' default.
    ''' </summary>
    Private Function LoadDeterminaciones() As List(Of Determinaciones)
        Dim lista As New List(Of Determinaciones)

        'Determinaciones
        Dim sSQL As String = "SELECT * FROM DeterminacionesCorporales WHERE cliente=" & CStr(_patientId) & " ORDER BY fecha_titulo"
        Dim dTable As DataTableReader = _dbConnection.ConsultaBD_DataTableReader(sSQL)

        Dim rr As Determinaciones
        While dTable.Read
            ' The last constructor argument joins autor and titulo with no separator between them.
            rr = New Determinaciones(dTable("talla"), dTable("peso"), dTable("imc"), dTable("grasa"), dTable("bi"), dTable("tri"),
                                     dTable("cuadri"), dTable("subes"), dTable("suprai"), dTable("area"),
                                     dTable("fecha_titulo"), dTable("idObj"), dTable("autor") & "" & dTable("titulo"))
            lista.Add(rr)
        End While

        Return lista
    End Function

    ''' <summary>
    ''' Displays entry i of a text section read-only, defaulting to the newest (last) entry when i
    ''' is -1, and records i in tb.Tag so the Previous and Next handlers know which entry is on
    ''' screen.
    ''' </summary>
    Private Sub ShowTextEntry(ByVal c As List(Of HistorialTexto), ByVal tb As TextBox, ByVal lbNum As Label, ByVal lbFecha As Label,
                                 Optional ByVal i As Integer = -1)

        If c.Count > 0 Then
            If (i = -1) Then i = c.Count - 1
            tb.Text = c.Item(i).texto
            tb.Tag = i

            lbFecha.Text = c(i).fecha.ToString("dd/MM/yy HH:mm")
            ' The denominator counts one slot beyond the stored entries, the blank new-entry slot
            ' that Next reaches: with 3 entries and i = 2 the label reads 3/4.
            lbNum.Text = (i + 1) & "/" & (c.Count + 1)
        Else
            ' With no entries the fields are cleared and tb.Tag is left as it was.
            tb.Text = ""
            lbNum.Text = "N/A"
            lbFecha.Text = ""
        End If

        ' Restores browsing state: normal color, read-only, OK/Cancel panel hidden with its Tag
        ' cleared and frHijo re-enabled, undoing what PrepareNewEntry and AddPhoto set up.
        tb.BackColor = _colorHelper.ObtenercolorTextBox
        tb.ReadOnly = True
        Me.frOKCancel.Tag = ""
        Me.frOKCancel.Visible = False
        Me.frHijo.Enabled = True
    End Sub

    ''' <summary>
    ''' Same scheme as ShowTextEntry for the ten measurement fields of one Determinaciones record,
    ''' with the current index kept in lblNumDeterminaciones.Tag rather than in a text box.
    ''' </summary>
    Private Sub ShowDeterminaciones(Optional ByVal i As Integer = -1)
        If _determinacionesList.Count > 0 Then
            If (i = -1) Then i = _determinacionesList.Count - 1
            txtTalla.Text = _determinacionesList(i).talla
            txtPeso.Text = _determinacionesList(i).peso
            txtIMC.Text = _determinacionesList(i).imc
            txtGrasa.Text = _determinacionesList(i).grasa
            txtBi.Text = _determinacionesList(i).bi
            txtTri.Text = _determinacionesList(i).tri
            txtCuadri.Text = _determinacionesList(i).cuadri
            txtSubes.Text = _determinacionesList(i).subes
            txtSuprai.Text = _determinacionesList(i).suprai
            txtArea.Text = _determinacionesList(i).area

            lblNumDeterminaciones.Tag = i
            lblFechaDeterminaciones.Text = _determinacionesList(i).fecha.ToString("dd/MM/yy HH:mm")
            ' Counter counts the new-record slot too: with 2 records and i = 0 it reads 1/3.
            lblNumDeterminaciones.Text = (i + 1) & "/" & (_determinacionesList.Count + 1)
        Else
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
            lblNumDeterminaciones.Text = "N/A"
            lblFechaDeterminaciones.Text = ""
        End If
        txtTalla.BackColor = _colorHelper.ObtenercolorTextBox
        txtTalla.ReadOnly = True

        txtTalla.ReadOnly = True
        txtPeso.ReadOnly = True
        txtIMC.ReadOnly = True
        txtGrasa.ReadOnly = True
        txtBi.ReadOnly = True
        txtTri.ReadOnly = True
        txtCuadri.ReadOnly = True
        txtSubes.ReadOnly = True
        txtSuprai.ReadOnly = True
        txtArea.ReadOnly = True

        Me.frOKCancel.Tag = ""
        Me.frOKCancel.Visible = False
        Me.frHijo.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows photo i, the newest by default; the record holds a file path, and a path missing on
    ''' disk leaves the picture empty instead of calling Load.
    ''' </summary>
    Private Sub ShowPhoto(Optional ByVal i As Integer = -1)
        If _fotosList.Count > 0 Then
            If (i = -1) Then i = _fotosList.Count - 1

            If File.Exists(_fotosList(i).foto) Then picFoto.Load(_fotosList(i).foto) Else picFoto.Image = Nothing

            ' The photo index lives in the counter label's Tag, read back by ShowPreviousPhoto and
            ' ShowNextPhoto.
            lblNumFoto.Tag = i
            lblFechaFoto.Text = _fotosList(i).fecha.ToString("dd/MM/yy HH:mm")
            lblNumFoto.Text = (i + 1) & "/" & (_fotosList.Count + 1)
        Else
            picFoto.Image = Nothing
            lblNumFoto.Text = "N/A"
            lblFechaFoto.Text = ""
        End If
        picFoto.BackColor = _colorHelper.ObtenercolorTextBox

        Me.frOKCancel.Tag = ""
        Me.frOKCancel.Visible = False
        Me.frHijo.Enabled = True
    End Sub

    Private Sub ShowPreviousEntry(ByVal c As List(Of HistorialTexto), ByVal tb As TextBox, ByVal lbNum As Label, ByVal lbFecha As Label)
        ' Tag is an Object, so this subtraction relies on late-bound conversion. Clamping at 0
        ' makes Previous on the first entry redisplay it: Tag 0 gives -1, clamped to 0. From the
        ' blank new slot (Tag = Count) it returns to the last stored entry and makes the box
        ' read-only again.
        Dim i As Integer = tb.Tag - 1
        If i < 0 Then i = 0

        ShowTextEntry(c, tb, lbNum, lbFecha, i)
    End Sub

    Private Sub ShowPreviousDeterminacion()
        ' Same clamping as ShowPreviousEntry, applied to the index kept in the counter label.
        Dim i As Integer = lblNumDeterminaciones.Tag - 1
        If i < 0 Then i = 0

        ShowDeterminaciones(i)
    End Sub

    Private Sub ShowPreviousPhoto()
        ' Same clamping for photos, so Previous on the first photo simply redisplays it.
        Dim i As Integer = lblNumFoto.Tag - 1
        If i < 0 Then i = 0

        ShowPhoto(i)
    End Sub

    ''' <summary>
    ''' Each section's Previous and Next buttons pass their own list, text box and labels to the
    ''' shared helpers, so the navigation logic exists once for all text sections.
    ''' </summary>
    Private Sub MotivosPreviousClick(sender As Object, e As EventArgs) Handles cmdMotivoAnt.Click
        ShowPreviousEntry(_motivosEntries, txtMotivos, lblNumMotivos, lblFechaMotivo)
    End Sub

    Private Sub AntecedentesPreviousClick(sender As Object, e As EventArgs) Handles cmdAntecedenteAnt.Click
        ShowPreviousEntry(_antecedentEntries, txtAntecedentes, lblNumAntecedente, lblFechaAntecedente)
    End Sub

    Private Sub AlergiasPreviousClick(sender As Object, e As EventArgs) Handles cmdAlergiaAnt.Click
        ShowPreviousEntry(_alergiasEntries, txtAlergias, lblNumAlergias, lblFechaAlergias)
    End Sub

    Private Sub AlergiasNextClick(sender As Object, e As EventArgs) Handles cmdAlergiaSig.Click
        ShowNextEntry(_alergiasEntries, txtAlergias, lblNumAlergias, lblFechaAlergias)
    End Sub

    Private Sub ProfilaxisPreviousClick(sender As Object, e As EventArgs) Handles cmdProfilaxisAnt.Click
        ShowPreviousEntry(_profilaxisEntries, txtProfilaxis, lblNumProfilaxis, lblFechaProfilaxis)
    End Sub

    Private Sub ProfilaxisNextClick(sender As Object, e As EventArgs) Handles cmdProfilaxisSig.Click
        ShowNextEntry(_profilaxisEntries, txtProfilaxis, lblNumProfilaxis, lblFechaProfilaxis)
    End Sub

    Private Sub SituacionPreviousClick(sender As Object, e As EventArgs) Handles cmdSituacionAnt.Click
        ShowPreviousEntry(_situacionEntries, txtSituacion, lblNumSituacion, lblFechaSituacion)
    End Sub

    Private Sub SituacionNextClick(sender As Object, e As EventArgs) Handles cmdSituacionSig.Click
        ShowNextEntry(_situacionEntries, txtSituacion, lblNumSituacion, lblFechaSituacion)
    End Sub

    Private Sub ExploracionPreviousClick(sender As Object, e As EventArgs) Handles cmdExploracionAnt.Click
        ShowPreviousEntry(_exploracionEntries, txtExploracion, lblNumExploracion, lblFechaExploracion)
    End Sub

    Private Sub ExploracionNextClick(sender As Object, e As EventArgs) Handles cmdExploracionSig.Click
        ShowNextEntry(_exploracionEntries, txtExploracion, lblNumExploracion, lblFechaExploracion)
    End Sub

    Private Sub PerimetroPreviousClick(sender As Object, e As EventArgs) Handles cmdPerimetroAnt.Click
        ShowPreviousEntry(_perimeterEntries, txtPerimetro, lblNumPerimetro, lblFechaPerimetro)
    End Sub

    Private Sub PerimetroNextClick(sender As Object, e As EventArgs) Handles cmdPerimetroSig.Click
        ShowNextEntry(_perimeterEntries, txtPerimetro, lblNumPerimetro, lblFechaPerimetro)
    End Sub

    Private Sub FechaPreviousClick(sender As Object, e As EventArgs) Handles cmdFechaAnt.Click
        ShowPreviousEntry(_dateEntries, txtFecha, lblNumFecha, lblFechaFecha)
    End Sub

    Private Sub FechaNextClick(sender As Object, e As EventArgs) Handles cmdFechaSig.Click
        ShowNextEntry(_dateEntries, txtFecha, lblNumFecha, lblFechaFecha)
    End Sub

    Private Sub PruebasPreviousClick(sender As Object, e As EventArgs) Handles cmdPruebasAnt.Click
        ShowPreviousEntry(_inestetismosEntries, txtPruebas, lblNumPruebas, lblFechaPruebas)
    End Sub

    Private Sub PruebasNextClick(sender As Object, e As EventArgs) Handles cmdPruebasSig.Click
        ShowNextEntry(_inestetismosEntries, txtPruebas, lblNumPruebas, lblFechaPruebas)
    End Sub

    Private Sub InestetismosPreviousClick(sender As Object, e As EventArgs) Handles cmdInestetismosAnt.Click
        ShowPreviousEntry(_inestetismosHistory, txtInestetismos, lblNumInestetismos, lblFechaInestetismos)
    End Sub

    Private Sub InestetismosNextClick(sender As Object, e As EventArgs) Handles cmdInestetismosSig.Click
        ShowNextEntry(_inestetismosHistory, txtInestetismos, lblNumInestetismos, lblFechaInestetismos)
    End Sub

    Private Sub PropuestasPreviousClick(sender As Object, e As EventArgs) Handles cmdPropuestasAnt.Click
        ShowPreviousEntry(_observacionesEntries, txtPropuestas, lblNumPropuestas, lblFechaPropuestas)
    End Sub

    Private Sub PropuestasNextClick(sender As Object, e As EventArgs) Handles cmdPropuestasSig.Click
        ShowNextEntry(_observacionesEntries, txtPropuestas, lblNumPropuestas, lblFechaPropuestas)
    End Sub

    Private Sub ObservacionesPreviousClick(sender As Object, e As EventArgs) Handles cmdObservacionesAnt.Click
        ShowPreviousEntry(_fechasEntries, txtObservaciones, lblNumObservaciones, lblFechaObservaciones)
    End Sub

    Private Sub ObservacionesNextClick(sender As Object, e As EventArgs) Handles cmdObservacionesSig.Click
        ShowNextEntry(_fechasEntries, txtObservaciones, lblNumObservaciones, lblFechaObservaciones)
    End Sub

    Private Sub DeterminacionesPreviousClick(sender As Object, e As EventArgs) Handles cmdDeterminacionesAnt.Click
        ShowPreviousDeterminacion()
    End Sub

    Private Sub DeterminacionesNextClick(sender As Object, e As EventArgs) Handles cmdDeterminacionesSig.Click
        ShowNextDeterminacion()
    End Sub

    Private Sub FotoPreviousClick(sender As Object, e As EventArgs) Handles cmdFotoAnt.Click
        ShowPreviousPhoto()
    End Sub

    Private Sub FotoNextClick(sender As Object, e As EventArgs) Handles cmdFotoSig.Click
        ShowNextPhoto()
    End Sub

    Private Sub ShowNextEntry(ByVal c As List(Of HistorialTexto), ByVal tb As TextBox, ByVal lbNum As Label, ByVal lbFecha As Label)
        ' One step past the last index opens the new-entry slot instead of wrapping: with 3
        ' entries and Tag 2, i is 3, above the last index 2. Pressing Next while already on the
        ' new slot (Tag = Count) lands here too and reopens the blank slot.
        Dim i As Integer = tb.Tag + 1
        If i > c.Count - 1 Then
            Call PrepareNewEntry(c, tb, lbFecha, lbNum)
        Else
            ShowTextEntry(c, tb, lbNum, lbFecha, i)
        End If
    End Sub

    Private Sub ShowNextDeterminacion()
        ' Past the last measurement set, PrepareNewDetermination is called instead of wrapping to
        ' the first.
        Dim i As Integer = lblNumDeterminaciones.Tag + 1
        If i > _determinacionesList.Count - 1 Then
            PrepareNewDetermination()
        Else
            ShowDeterminaciones(i)
        End If
    End Sub

    Private Sub ShowNextPhoto()
        ' Past the last photo, Next starts adding a new one through the file dialog instead of
        ' wrapping.
        Dim i As Integer = lblNumFoto.Tag + 1
        If i > _fotosList.Count - 1 Then
            AddPhoto()
        Else
            ShowPhoto(i)
        End If
    End Sub

    ''' <summary>
    ''' Turns the section into an editable blank entry. Tag becomes c.Count, the index the new entry
    ''' would take, so Previous goes back to the last stored entry; with 3 stored entries the
    ''' counter reads 4/4. Nothing is added to c here.
    ''' </summary>
    Private Sub PrepareNewEntry(ByVal c As List(Of HistorialTexto), ByVal tb As TextBox, ByVal lbFecha As Label, ByVal lbNum As Label)

        tb.ReadOnly = False
        tb.Text = ""
        tb.Tag = c.Count
        lbFecha.Text = ""
        lbNum.Text = (c.Count + 1) & "/" & (c.Count + 1)
        ' The focus color marks the box as being edited, in contrast to the read-only color the
        ' Show methods set.
        tb.BackColor = _colorHelper.ObtenerColor_Foco
        Me.frOKCancel.Tag = ""
        Me.frOKCancel.Visible = False
        Me.frHijo.Enabled = True
        tb.Focus()

    End Sub

    Private Sub MotivosNextClick(sender As Object, e As EventArgs) Handles cmdMotivoSig.Click
        ShowNextEntry(_motivosEntries, txtMotivos, lblNumMotivos, lblFechaMotivo)
    End Sub

    Private Sub AntecedentesNextClick(sender As Object, e As EventArgs) Handles cmdAntecedenteSig.Click
        ShowNextEntry(_antecedentEntries, txtAntecedentes, lblNumAntecedente, lblFechaAntecedente)
    End Sub

    ''' <summary>
    ''' Sets up the new-photo slot the same way as a new text entry (Tag = Count, counter n+1/n+1,
    ''' empty picture) and then asks for a JPG file.
    ''' </summary>
    Private Sub AddPhoto()
        picFoto.Image = Nothing
        lblNumFoto.Tag = _fotosList.Count
        lblFechaFoto.Text = ""
        lblNumFoto.Text = (_fotosList.Count + 1) & "/" & (_fotosList.Count + 1)

        'Dialogo para elegir foto
        Using ofdCopy As New OpenFileDialog()

        With ofdCopy
            .Title = "Elija una foto"
            ' Browsing starts in the application folder; RestoreDirectory puts the process's
            ' current directory back after the dialog closes.
            .InitialDirectory = Application.StartupPath
            .Filter = "Archivos Jpg (*.jpg*)|*.jpg"
            .FilterIndex = 1
            .RestoreDirectory = True
        End With

        ' If the dialog is cancelled, the slot stays blank and the OK/Cancel panel is not shown.
        If ofdCopy.ShowDialog() = DialogResult.OK Then
            Dim filename As String = ofdCopy.FileName 'El archivo seleccionado'
            If filename.Length > 0 Then
                ' The chosen path is kept in picFoto.Tag for the later save; only the preview is
                ' loaded, and _fotosList is not changed here.
                picFoto.Tag = filename 'Para luego poder grabarlo
                picFoto.Load(filename)

                'Habilitamos los botones OK y Cancel
                Me.frHijo.Enabled = False
                ' frHijo stays disabled while the choice waits for OK or Cancel, and the panel's
                ' Tag names the pending operation, here a new photo.
                Me.frOKCancel.Tag = "Nueva Foto"
                Me.frOKCancel.Visible = True
            End If
        Else

        End If
        End Using
    End Sub

#End Region

End Class
