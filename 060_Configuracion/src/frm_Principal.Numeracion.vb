' Partial form code for the numbering and general configuration screen. It reads the last invoice,
' rectification and boleta numbers and opens the help, regional, backup and logo dialogs. Change
' events on the inputs call ModoCambios, which shows the accept/cancel panel fm_boton, but only
' after ScaleEnabled and IsInitialized are both True. Accept hides that panel and reloads the view
' only when guardar_datos succeeds. Cancel always hides it and redisplays the stored configuration
' through MostrarConfiguracion.
Imports System.Data.OleDb
Imports CopiaSeguridad.ClaseCopiaSeguridad
Imports Utilidades
Imports Ticket
Imports CambioIdiomas.ClaseCambioIdiomas
Imports Avisos
Imports ConfiguracionAvisos
Imports Incidencias
Imports Incidencia
Imports ConfiguracionIncidencias
Imports Retiradas
Imports Facturas
Imports Precios
Imports PermisosUsuarios
Imports PuestosUsuarios
Imports Visor.ClaseVisor

Imports FacturacionElectronicaPV

Imports CodigoBarras
Imports CodigoQR

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its text, minus the "- MODIFICADA -" marker and lowercased, becomes the help file name in
    ''' OpenHelp.
    ''' </summary>
    Friend WithEvents lblTitulo As Label
    ''' <summary>
    ''' Accept/cancel panel. ModoCambios shows it and ResetView hides it.
    ''' </summary>
    Friend WithEvents fm_boton As Panel
    ''' <summary>
    ''' Only one of fr_Generales and fr_Otros is visible at a time; the two panel buttons swap them.
    ''' </summary>
    Friend WithEvents fr_Generales As Panel
    Friend WithEvents cmdCopiaSeguridad As Button
    Friend WithEvents fr_Otros As Panel
    Friend WithEvents txtHelp As TextBox

    ''' <summary>
    ''' Runs a statement from the string table and reads one column of the first row only. It
    ''' returns 0 when there are no rows. A DBNull value is replaced by a fallback string from the
    ''' table, which CLng then converts.
    ''' </summary>
    Public Function UltimoNumFactura() As Long
        Dim Ultimo As Long = 0
        Dim Sentencia As String = Resources.StringTable.DecodeString(26362)
        Dim RS As DataTableReader = _database.ConsultaBD_DataTableReader(Sentencia)
        If RS.Read = True Then
            Ultimo = CLng(IIf(IsDBNull(RS.Item(Resources.StringTable.DecodeString(26463))), Resources.StringTable.DecodeString(8743), RS.Item(Resources.StringTable.DecodeString(26463))))
        End If
        ' The reader is closed only on the normal path; an exception in Read or CLng leaves it
        ' open.
        RS.Close()
        Return Ultimo
    End Function
    ''' <summary>
    ''' Same pattern as UltimoNumFactura and reads the same column key, but uses a different
    ''' statement. Returns 0 when the reader has no rows.
    ''' </summary>
    Public Function UltimoNumRect() As Long
        Dim Ultimo As Long = 0
        Dim Sentencia As String = Resources.StringTable.DecodeString(26476)
        Dim RS As DataTableReader = _database.ConsultaBD_DataTableReader(Sentencia)
        If RS.Read = True Then
            Ultimo = CLng(IIf(IsDBNull(RS.Item(Resources.StringTable.DecodeString(26463))), Resources.StringTable.DecodeString(8743), RS.Item(Resources.StringTable.DecodeString(26463))))
        End If
        RS.Close()
        Return Ultimo
    End Function
    ''' <summary>
    ''' Third copy of the pattern with its own statement. Changes to the column read or the null
    ''' fallback must be made in all three functions.
    ''' </summary>
    Public Function UltimoNumBoleta() As Long
        Dim Ultimo As Long = 0
        Dim Sentencia As String = Resources.StringTable.DecodeString(26573)
        Dim RS As DataTableReader = _database.ConsultaBD_DataTableReader(Sentencia)
        If RS.Read = True Then
            Ultimo = CLng(IIf(IsDBNull(RS.Item(Resources.StringTable.DecodeString(26463))), Resources.StringTable.DecodeString(8743), RS.Item(Resources.StringTable.DecodeString(26463))))
        End If
        RS.Close()
        Return Ultimo
    End Function

    Private Sub OpenHelp(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click
        ' Passed to AbrirAyuda as a subfolder prefix: empty for "castellano", "Castellano\" for
        ' any other language name.
        Dim TipoAyuda As String = ""

        If SelectedLanguageName <> "castellano" Then
            TipoAyuda = "Castellano\"
        End If

        ' For example, a title of "Numeracion" opens "<startup path>\Ayuda\numeracion.chm".
        _resizer.AbrirAyuda(TipoAyuda, Application.StartupPath & "\Ayuda\" & LCase(Replace(Me.lblTitulo.Text, "- MODIFICADA -", "")) & ".chm")
    End Sub

    Private Sub OpenRegionalConfig(sender As Object, e As EventArgs) Handles Bandera.Click
        ' Opens the regional settings form modeless, with the same connection, path, user, resizer
        ' and company as this form. The menu button does the same.
        Dim Confi As New ConfRegional.frm_Principal(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
        Confi.Show()
    End Sub

    Private Sub ApplyFocusColor(sender As Object, e As EventArgs) Handles txtNumCopias.GotFocus
        ' Late binding through Object lets any sender with a BackColor property reuse this
        ' handler.
        Dim aux As Object = sender
        aux.BackColor = _colorizer.ObtenerColor_Foco
    End Sub

    Private Sub ApplyTextBoxColor(sender As Object, e As EventArgs) Handles txtNumCopias.LostFocus
        Dim aux As Object = sender
        aux.BackColor = _colorizer.ObtenercolorTextBox
    End Sub
    ''' <summary>
    ''' Every change handler in this file follows this guard: the panel appears only when both flags
    ''' are True, so changes made while either is False show nothing.
    ''' </summary>
    Private Sub CheckChangeMode(sender As Object, e As EventArgs) Handles txtUltimoRect.TextChanged, txtNumRectInicial.TextChanged
        If ScaleEnabled = True Then
            If IsInitialized = True Then
                ModoCambios()
            End If
        End If
    End Sub

    Public Sub ModoCambios()
        ' The panel is placed at a fixed top of 61 and aligned horizontally with the backup
        ' button.
        Me.fm_boton.Top = 61
        Me.fm_boton.Left = Me.cmdCopiaSeguridad.Left
        Me.fm_boton.Visible = True
    End Sub
    Private Sub OnResetClick(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ResetView()
    End Sub
    ''' <summary>
    ''' Hides the panel first, then reloads the controls from the stored configuration, discarding
    ''' unsaved edits.
    ''' </summary>
    Private Sub ResetView()
        Me.fm_boton.Visible = False
        MostrarConfiguracion()
    End Sub
    Private Sub OnSaveClick(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' When guardar_datos returns False the panel stays visible and the edits stay in place, so
        ' the user can correct them and try again.
        If guardar_datos() Then
            ResetView()
        End If
    End Sub
#Region "Funciones Generales"
    Private Sub ShowGeneralPanel(sender As Object, e As EventArgs) Handles cmd_Generales.Click
        Me.fr_Otros.Visible = False
        Me.fr_Generales.Visible = True
    End Sub

    Private Sub ShowOthersPanel(sender As Object, e As EventArgs) Handles cmd_Otros.Click
        Me.fr_Otros.Visible = True
        Me.fr_Generales.Visible = False
    End Sub

    ' MOSTRAMOS EN TEXTO DE AYUDA LO INDICADO, CUANDO EL RATON PASA POR LAS DIFERENTES OPCIONES
    Private Sub ShowHelpTextOne(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The help handlers below have no Handles clause; they take effect only if attached to
        ' MouseMove elsewhere. Each overwrites txtHelp with one fixed text.
        Me.txtHelp.Text = "Activaremos/Desactivaremos el Modo de Visualizacion de Windows EXPERIENCE para una mejor apariencia en la aplicacion."
    End Sub

    Private Sub ShowHelpTextTwo(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.txtHelp.Text = "Si queremos que al arrancar la aplicacion comprueben las bases de Datos."
    End Sub

    Private Sub ShowHelpTextThree(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.txtHelp.Text = "Si queremos que cada vez que hagan una copia de Seguridad nos verifique el fichero resultante."
    End Sub
    Private Sub ShowHelpTextFour(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.txtHelp.Text = "Numero de copias de Seguridad a guardar o cifra máxima de días a validar."
    End Sub

    Private Sub ShowHelpTextFive(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.txtHelp.Text = "Queremos que al pulsar algun boton se emita un sonido."
    End Sub
    Private Sub ShowHelpTextSix(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.txtHelp.Text = "Validar el acceso, después de cada incidencia de error. (Modo Manipulación)."
    End Sub
    Private Sub ShowHelpTextSeven(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.txtHelp.Text = "Si queremos imprimir Tickets automaticamente al realizar una cobro en caja."
    End Sub
    Private Sub ShowHelpTextEight(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Handlers eight and nine take their text from the string table instead of a literal.
        Me.txtHelp.Text = Resources.StringTable.DecodeString(32270)
    End Sub
    Private Sub ShowHelpTextNine(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.txtHelp.Text = Resources.StringTable.DecodeString(32466)
    End Sub

#End Region
    Private Sub FilterNumericKeys(sender As Object, e As KeyPressEventArgs) Handles txtNumCopias.KeyPress, txtNumRectInicial.KeyPress
        Dim CSolo As New Utilidades.Comprobaciones
        ' Each typed character is replaced by whatever textoSoloNumeros returns for it. This
        ' covers keyboard input only, not pasted text.
        e.KeyChar = CSolo.textoSoloNumeros(e.KeyChar)
    End Sub
    Private Sub OnBrowseLogoClick(sender As Object, e As EventArgs)
        SelectLogo()
    End Sub
    ''' <summary>
    ''' Not reached through a Handles clause; OnBrowseLogoClick is its only caller here.
    ''' </summary>
    Private Sub SelectLogo()
        Dim buscar As New OpenFileDialog
        Dim Direccion As String

        buscar.Title = ConfiguracionColores.LeerTexto(idForm, 5, 0, "Configuracion")
        buscar.InitialDirectory = Application.StartupPath & "\img_grandes"
        ' Two separate filters, .bmp and .jpg. FilterIndex 1 preselects the bitmap filter.
        buscar.Filter = "(*.bmp)|*.bmp|(*.jpg)|*.jpg"
        buscar.FilterIndex = 1
        buscar.RestoreDirectory = True
        If buscar.ShowDialog = Windows.Forms.DialogResult.OK Then
            Direccion = buscar.FileName
            If Direccion.Length > 0 Then
                ' The chosen path is stored in the picture box Tag as well as loaded, so the file
                ' location stays with the control.
                Me.piclogo.Tag = Direccion
                Me.piclogo.Load(Direccion)
                ' Picking a logo counts as an edit and reveals the accept/cancel panel under the
                ' same two-flag guard.
                If ScaleEnabled = True Then
                    If IsInitialized = True Then
                        ModoCambios()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub OnInputChangedOne(sender As Object, e As EventArgs) Handles chkAnimaciones.CheckedChanged
        If ScaleEnabled = True Then
            If IsInitialized = True Then
                ModoCambios()
            End If
        End If
    End Sub

    Private Sub OnInputChangedTwo(sender As Object, e As EventArgs) Handles optIncluido.CheckedChanged
        If ScaleEnabled = True Then
            If IsInitialized = True Then
                ModoCambios()
            End If
        End If
    End Sub
    Private Sub OnInputChangedThree(sender As Object, e As EventArgs) Handles optNoIncluido.CheckedChanged
        If ScaleEnabled = True Then
            If IsInitialized = True Then
                ModoCambios()
            End If
        End If
    End Sub
    Private Sub OnInputChangedFour(sender As Object, e As EventArgs) Handles optTickets.CheckedChanged
        If ScaleEnabled = True Then
            If IsInitialized = True Then
                ModoCambios()
            End If
        End If
    End Sub
    Private Sub OnInputChangedFive(sender As Object, e As EventArgs) Handles optFacturas.CheckedChanged
        If ScaleEnabled = True Then
            If IsInitialized = True Then
                ModoCambios()
            End If
        End If
    End Sub

    Private Sub OnInputChangedSix(sender As Object, e As EventArgs) Handles optAlbaran.CheckedChanged
        If ScaleEnabled = True Then
            If IsInitialized = True Then
                ModoCambios()
            End If
        End If
    End Sub

    Private Sub OnInputChangedSeven(sender As Object, e As EventArgs) Handles txtNumCopias.TextChanged
        If ScaleEnabled = True Then
            If IsInitialized = True Then
                ModoCambios()
            End If
        End If
    End Sub

    Private Sub OpenRegionalConfigFromMenu(sender As Object, e As EventArgs) Handles cmdConfRegional.Click
        Dim Confi As New ConfRegional.frm_Principal(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
        Confi.Show()
    End Sub

    Private Sub OpenBackupDialog(sender As Object, e As EventArgs) Handles cmdCopiaSeguridad.Click
        Dim OB_Copia As New CopiaSeguridad.frm_copiaSeguridad(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
        Dim resultado As DialogResult = OB_Copia.ShowDialog()

        ' A result of 1 is DialogResult.OK. In that case this form reports Abort to its own caller
        ' and closes; any other result keeps it open.
        If CInt(resultado) = 1 Then
            Me.DialogResult = DialogResult.Abort
            Me.Close()
        End If
    End Sub

End Class
