' Saves the section being edited when the accept button of the shared OK/Cancel panel is pressed,
' and opens related dialogs. The panel's Tag says which section is pending. For text sections the
' same Tag is also the table that gets the insert and the key used to reload that section's
' history. After each save the section's list is reloaded and shown at index -1, and the panel is
' then reset through the cancel handler. Each insert stamps the current time and links the row to
' `_historyId` and `_patientId`.
Imports System.IO
Imports System.Data.OleDb
Imports Utilidades.ConexionBD
Imports Utilidades
Imports Utilidades.Comprobaciones
Imports ConfRegional
Imports Utilidades.Fotos
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region " Declaraciones "
#End Region

    ''' <summary>
    ''' Each case runs in the same order: insert, reload, then show. The reload has to come after
    ''' the insert so the new row appears in the list. If the Tag matches no case, nothing is saved,
    ''' but the panel is still reset.
    ''' </summary>
    Private Sub OnSaveSectionClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Select Case CType(frOKCancel.Tag, String)
            Case "lblNumMotivos"
                SaveHistorialEntry(CType(frOKCancel.Tag, String), txtMotivos.Text)
                _motivosEntries = LoadTextHistory("lblNumMotivos")
                ShowTextEntry(_motivosEntries, txtMotivos, lblNumMotivos, lblFechaMotivo, -1)
            Case "lblNumAntecedente"
                SaveHistorialEntry(CType(frOKCancel.Tag, String), txtAntecedentes.Text)
                _antecedentEntries = LoadTextHistory("lblNumAntecedente")
                ShowTextEntry(_antecedentEntries, txtAntecedentes, lblNumAntecedente, lblFechaAntecedente, -1)
            Case "lblNumAlergias"
                SaveHistorialEntry(CType(frOKCancel.Tag, String), txtAlergias.Text)
                _alergiasEntries = LoadTextHistory("lblNumAlergias")
                ShowTextEntry(_alergiasEntries, txtAlergias, lblNumAlergias, lblFechaAlergias, -1)
            Case "lblNumProfilaxis"
                SaveHistorialEntry(CType(frOKCancel.Tag, String), txtProfilaxis.Text)
                _profilaxisEntries = LoadTextHistory("lblNumProfilaxis")
                ShowTextEntry(_profilaxisEntries, txtProfilaxis, lblNumProfilaxis, lblFechaProfilaxis, -1)
            Case "lblNumSituacion"
                SaveHistorialEntry(CType(frOKCancel.Tag, String), txtSituacion.Text)
                _situacionEntries = LoadTextHistory("lblNumSituacion")
                ShowTextEntry(_situacionEntries, txtSituacion, lblNumSituacion, lblFechaSituacion, -1)

            Case "lblNumExploracion"
                SaveHistorialEntry(CType(frOKCancel.Tag, String), txtExploracion.Text)
                _exploracionEntries = LoadTextHistory("lblNumExploracion")
                ShowTextEntry(_exploracionEntries, txtExploracion, lblNumExploracion, lblFechaExploracion, -1)
            Case "lblNumPerimetro"
                SaveHistorialEntry(CType(frOKCancel.Tag, String), txtPerimetro.Text)
                _perimeterEntries = LoadTextHistory("lblNumPerimetro")
                ShowTextEntry(_perimeterEntries, txtPerimetro, lblNumPerimetro, lblFechaPerimetro, -1)
            Case "lblNumFecha"
                SaveHistorialEntry(CType(frOKCancel.Tag, String), txtFecha.Text)
                _dateEntries = LoadTextHistory("lblNumFecha")
                ShowTextEntry(_dateEntries, txtFecha, lblNumFecha, lblFechaFecha, -1)
            Case "lblNumPruebas"
                SaveHistorialEntry(CType(frOKCancel.Tag, String), txtPruebas.Text)
                _inestetismosEntries = LoadTextHistory("lblNumPruebas")
                ShowTextEntry(_inestetismosEntries, txtPruebas, lblNumPruebas, lblFechaPruebas, -1)
            Case "lblNumInestetismos"
                SaveHistorialEntry(CType(frOKCancel.Tag, String), txtInestetismos.Text)
                _inestetismosHistory = LoadTextHistory("lblNumInestetismos")
                ShowTextEntry(_inestetismosHistory, txtInestetismos, lblNumInestetismos, lblFechaInestetismos, -1)
            Case "lblNumPropuestas"
                SaveHistorialEntry(CType(frOKCancel.Tag, String), txtPropuestas.Text)
                _observacionesEntries = LoadTextHistory("lblNumPropuestas")
                ShowTextEntry(_observacionesEntries, txtPropuestas, lblNumPropuestas, lblFechaPropuestas, -1)
            Case "lblNumObservaciones"
                SaveHistorialEntry(CType(frOKCancel.Tag, String), txtObservaciones.Text)
                _fechasEntries = LoadTextHistory("lblNumObservaciones")
                ShowTextEntry(_fechasEntries, txtObservaciones, lblNumObservaciones, lblFechaObservaciones, -1)
            ' Measurements do not use the Tag as a table name. They go into the fixed
            ' Determinaciones table and have their own reload and display calls.
            Case "Datos Medidas"
                SaveAnthropometry()
                _determinacionesList = LoadDeterminaciones()
                ShowDeterminaciones(-1)

            ' This case only rewrites the stored birth date. No section list is reloaded
            ' afterwards.
            Case StringDecoder.GetString(6399)
                UpdateBirthDateLocal()
            Case "Nueva Foto"
                ' Only the file name is stored, in the "Sin Nombre" table. The full path in
                ' `picFoto.Tag` is what `copiarFoto` receives.
                Dim sNombreFoto As String = IO.Path.GetFileName(picFoto.Tag)
                SaveHistorialEntry("Sin Nombre", sNombreFoto)
                copiarFoto(picFoto.Tag)
                _fotosList = LoadPhotoHistory()
                ShowPhoto(-1)
        End Select
        ' Calls the cancel handler directly so accept and cancel close the panel in the same way.
        ResetSectionPanel(cmdCancelar, e)

    End Sub
    ''' <summary>
    ''' Clearing the Tag means a later accept without a new section set matches no case. It also
    ''' hides the panel and re-enables `frHijo`.
    ''' </summary>
    Private Sub ResetSectionPanel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.frOKCancel.Tag = ""
        Me.frOKCancel.Visible = False
        Me.frHijo.Enabled = True

    End Sub

    ''' <summary>
    ''' `sTabla` is placed into the SQL unchanged as the table name. Single quotes in the text are
    ''' doubled so they stay inside the quoted literal. The timestamp is formatted with the
    ''' invariant culture between # signs, so the month always comes first whatever the regional
    ''' settings.
    ''' </summary>
    Private Sub SaveHistorialEntry(ByVal sTabla As String, ByVal sTexto As String)
        Dim iNumRegs As Integer
        iNumRegs = _dbConnection.GrabacionBD("INSERT INTO " + sTabla + " (lblTexto, lblFecha, IdExptEntrada, idCliente) VALUES ('" +
                      Replace(sTexto, "'", "''") + "', #" + Date.Now.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) + "#, " + CStr(_historyId) + ", " + CStr(_patientId) + ")")

    End Sub

    ''' <summary>
    ''' All ten measurement boxes are stored as quoted text, each with its quotes doubled. Empty
    ''' boxes are saved as empty strings rather than being skipped.
    ''' </summary>
    Private Sub SaveAnthropometry()
        Dim iNumRegs As Integer
        iNumRegs = _dbConnection.GrabacionBD("INSERT INTO Determinaciones (Talla, Peso, IMC, Grasa, Bi, Tri, Cuadri, Subes, Suprai, Area, Fecha, IdExptEntrada, IdCliente" +
                  ") VALUES  ('" + Replace(txtTalla.Text, "'", "''") + "', '" + Replace(txtPeso.Text, "'", "''") + "', '" + Replace(txtIMC.Text, "'", "''") + "', '" + Replace(txtGrasa.Text, "'", "''") + "', '" + Replace(txtBi.Text, "'", "''") + "', '" + Replace(txtTri.Text, "'", "''") +
                      "', '" + Replace(txtCuadri.Text, "'", "''") + "', '" + Replace(txtSubes.Text, "'", "''") + "', '" + Replace(txtSuprai.Text, "'", "''") + "', '" + Replace(txtArea.Text, "'", "''") + "', #" + Date.Now.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) + "#, " + CStr(_historyId) +
                      ", " + CStr(_patientId) + ")")
    End Sub
    ''' <summary>
    ''' Rebuilds the birth date from the age typed in `txtEdad` while keeping the stored month and
    ''' day. It does nothing if the client row is not found.
    ''' </summary>
    Private Sub UpdateBirthDateLocal()
        Dim dtLectura As DateTime
        Dim dtrDatosFecha As System.Data.DataTableReader
        dtrDatosFecha = _dbConnection.ConsultaBD_DataTableReader("SELECT FechaNacCliente FROM Clientes WHERE IdCliente = " + CStr(_patientId))
        If dtrDatosFecha.Read Then
            dtLectura = CDate(dtrDatosFecha.Item("FechaNacCliente"))
            ' Example: stored birth year 1980, current year 2024, typed age 30. Then 2024 − 30 −
            ' 1980 = 14 years are added, giving 1994. `.Date` drops the time part. An empty age
            ' box gives `Val` = 0, so the year becomes the current year.
            dtLectura = dtLectura.Date.AddYears(CInt(System.DateTime.Now.Year - Val(txtEdad.Text)) - dtLectura.Year)
            Dim DataTOInsert As String = "FechaNacCliente=#" + dtLectura.ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) + "#"
            Dim strCondicion As String = "WHERE IdCliente = " + CStr(_patientId)
            _dbConnection.Update_BD_Local("Clientes", DataTOInsert, "", False, strCondicion, False, "", "", "", -1)
        End If

    End Sub
    ''' <summary>
    ''' The pressed character is replaced by whatever `textoSoloNumeros` returns for it, which
    ''' filters what can be typed into the age box.
    ''' </summary>
    Private Sub OnNumericKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEdad.KeyPress
        Dim comprobacion As New Utilidades.Comprobaciones
        e.KeyChar = comprobacion.textoSoloNumeros(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Clicking the photo starts adding a photo. The file is saved later, in the "Nueva Foto" case,
    ''' when the panel is accepted.
    ''' </summary>
    Private Sub OnReloadClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFoto.Click
        AddPhoto()
    End Sub
    ''' <summary>
    ''' Builds one line from Incid, the reference and DispMed, separated by two spaces. It returns
    ''' an empty string if the client is not found.
    ''' </summary>
    Private Function BuildPatientSummary() As String
        Dim MotivosActual As String = ""
        Dim RefActual As String = ""
        Dim datos As System.Data.DataTableReader
        datos = _dbConnection.ConsultaBD_DataTableReader("SELECT * FROM Clientes WHERE IdCliente = " + CStr(_patientId))
        If datos.Read Then
            ' If lblNombre contains a backslash, only the part before the first one is kept. For
            ' example, "Ref\Extra" becomes "Ref".
            If InStr(CStr(datos.Item("lblNombre")), "\") <> 0 Then
                RefActual = Split(CStr(datos.Item("lblNombre")), "\")(0)
            Else : RefActual = CStr(datos.Item("lblNombre"))
            End If

            MotivosActual = CStr(datos.Item("Incid") & "  " & RefActual & "  " & datos.Item("DispMed"))
        End If
        Return MotivosActual
    End Function
    ''' <summary>
    ''' Launches an external program from a fixed path.
    ''' </summary>
    Private Sub OpenHelpLink(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ejecutar As Process
        Try
            ejecutar = Process.Start("C:\Archivos de programa\Windows NT\Disk Defragmenter\awin")
        Catch ex As System.ComponentModel.Win32Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Opens the history form modally with the shared connection and path values plus the current
    ''' history and patient ids. It is disposed once closed.
    ''' </summary>
    Private Sub OpenHistorialForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdObservaciones.Click
        Dim formularioHistorial As Clientes.frmHistorial
        formularioHistorial = New Clientes.frmHistorial(_accessConnection, _connectionString, _databasePath, _imageResizer, _currentFilePath, _currentPatientId, _isLoading, _historyId, _patientId)
        Dim dr = formularioHistorial.ShowDialog()
        formularioHistorial.Dispose()

    End Sub
    ''' <summary>
    ''' Opens the client form modally with only the connection and path values, without the history
    ''' or patient ids. It is disposed after it closes.
    ''' </summary>
    Private Sub OpenPrincipalForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        Dim formulario As Clientes.frm_Principal
        formulario = New Clientes.frm_Principal(_accessConnection, _connectionString, _databasePath, _imageResizer, _currentFilePath)
        Dim dr = formulario.ShowDialog()
        formulario.Dispose()

    End Sub

End Class
