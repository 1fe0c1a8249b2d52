' Maintains a list of numbered records, each with a name and a text, stored in a database table
' and shown in gridPlantillas. Clicking a row loads its name and text into the text boxes and
' keeps its number in numEliminar. Nuevo clears the boxes and Eliminar arms a delete. Aceptar then
' inserts, updates or deletes, reloads the grid and swaps the button panels back. A single shared
' instance is handed out through Instance. When it is opened in selection mode, accepting copies
' the text into _resultText and closes the form with DialogResult.OK.
Imports AppGlobals

Public Class frmPlantillas
#Region "Declaraciones"
    ''' <summary>
    ''' vWidth and vHeight hold the last size applied to the form, which is used as the starting
    ''' size when the next resize is scaled.
    ''' </summary>
    Dim vWidth As Double
    Dim vHeight As Double
    ''' <summary>
    ''' Read once at load from lib_texto_campo_libre3 and written as the third value of every
    ''' insert; it stays empty when the column is NULL or no row comes back.
    ''' </summary>
    Dim menDiasVisita As String = ""
    Private strNombreForm As String
    ''' <summary>
    ''' The constructor overwrites this starting value with its own argument.
    ''' </summary>
    Dim desdeSeleccion As Boolean = IntTable.GetInt32(14128) <> 0
    ''' <summary>
    ''' The shared instance returned by Instance; it is set to Nothing on exit and after an accept
    ''' in selection mode, so the next call builds a fresh form.
    ''' </summary>
    Private Shared defInstance As frmPlantillas
    Private conn As Utilidades.ConexionBD
#End Region

    ''' <summary>
    ''' Builds a new form when none exists or the old one is disposed, otherwise brings the open one
    ''' to the front; a reused form keeps the selection mode it was built with, and the argument is
    ''' ignored.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal desdeSeleccion As Boolean) As frmPlantillas
        Get
            If defInstance Is Nothing OrElse defInstance.IsDisposed Then
                defInstance = New frmPlantillas(desdeSeleccion)
            Else : defInstance.Activate()
            End If
            Return defInstance
        End Get
    End Property

    ''' <summary>
    ''' The connection must exist before lanzarPrincipal builds the controls, and the selection mode
    ''' is stored last.
    ''' </summary>
    Public Sub New(ByVal desdeSeleccion As Boolean)
        MyBase.New()
        conn = New Utilidades.ConexionBD(AppGlobals2.Connection)
        lanzarPrincipal()
        Me.desdeSeleccion = desdeSeleccion
    End Sub

    Sub lanzarPrincipal()
        Call InitializeComponent()
        ' The colour helper is rebuilt for each form, keyed by the assembly name, a fixed digit
        ' string and this form's type name.
        AppGlobals2.Colorizer = New Utilidades.Colorear(AppGlobals2.Connection, AppGlobals2.MailHost, AppGlobals2.MailUser, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "00000001" & Me.GetType().ToString)
        AppGlobals2.Colorizer.ColorearFormulario(Me)
        ' Reads target dimensions into vWidth and vHeight, scales the form from its designed size
        ' to them, then stores the resulting size as the new baseline.
        Call AppGlobals2.Resizer.ObtenerDimensiones(vWidth, vHeight)
        Call AppGlobals2.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, vWidth, vHeight, IntTable.GetInt32(12320) <> 0)
        vWidth = Me.Width
        vHeight = Me.Height
        'TRADUCCION DE FORMULARIO Y COLOREADO DE FORMULARIO
        Call TraducirFormulario()
        AppGlobals2.SecondaryColor = AppGlobals2.Colorizer.Obtenercolorletra
        ' Taken from the exit button's border after colouring, so it reflects the scheme just
        ' applied.
        AppGlobals2.PrimaryColor = cmd_Salir.FlatAppearance.BorderColor
    End Sub
    Private Sub TraducirFormulario()
        'PARA IDIOMAS DISTINTOS DE CASTELLANO, SELECCIONA IDIOMA Y CARGA IDIOMA FORMULARIO
        If AppGlobals2.MailSender <> StringTable.GetString(235) Then
            AppGlobals2.Language = New Utilidades.Idiomas
            AppGlobals2.Language.TraducirFormulario(AppGlobals2.Connection, Me)
        End If
    End Sub
#Region "Constructores"

    Private Sub frmPlantillas_ResizeBegin(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.ResizeBegin
        vWidth = Me.Width
        vHeight = Me.Height
    End Sub

    ''' <summary>
    ''' Puts the form back to the stored size, then has Resizer scale it from that size to the size
    ''' the user dragged to; for example, with a baseline of 800x600 and a drag to 1000x750,
    ''' CambiarTamaño gets 800, 600, 1000, 750.
    ''' </summary>
    Private Sub frmPlantillas_ResizeEnd(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.ResizeEnd
        Dim anchoActual As Double = Me.Width
        Dim altoActual As Double = Me.Height
        Me.Width = CInt(vWidth)
        Me.Height = CInt(vHeight)
        AppGlobals2.Resizer.CambiarTamaño(Me, vWidth, vHeight, anchoActual, altoActual, IntTable.GetInt32(13808) <> 0)
        vWidth = Me.Width
        vHeight = Me.Height
    End Sub

    Private Sub frmPlantillas_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' A window state change that matches the table value is rescaled the same way as a drag in
        ' ResizeEnd.
        If WindowState = IntTable.GetInt32(13812) Then
            Dim anchoActual As Double = Me.Width
            Dim altoActual As Double = Me.Height
            Me.Width = CInt(vWidth)
            Me.Height = CInt(vHeight)
            AppGlobals2.Resizer.CambiarTamaño(Me, vWidth, vHeight, anchoActual, altoActual, IntTable.GetInt32(13816) <> 0)
            vWidth = Me.Width
            vHeight = Me.Height
        End If
    End Sub

    Private Sub fr_Zoom1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fr_Zoom1.Click
        AppGlobals2.Resizer.ReducirResolucion(Me)
    End Sub

    Private Sub fr_Zoom2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fr_Zoom2.Click
        ' Moves on to the next colour index and repaints every control of the form with it.
        AppGlobals2.Colorizer.AumentarIndicecol()
        AppGlobals2.Colorizer.ColorearFormulario(Me)
    End Sub

    Private Sub fr_Zoom3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fr_Zoom3.Click
    End Sub

#End Region

#Region "Procedimientos"

#End Region

#Region "Eventos Formulario"

    Private Sub frmPlantillas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Fills the grid first, then loads menDiasVisita, which later inserts need.
        Call AppGlobals2.BindGridToQuery(AppGlobals2.Connection, gridPlantillas)
        Call cargarMenDiasVisita()
        AppGlobals2.ShowPanelIfEnabled(Frame4)
    End Sub

    Private Sub cargarMenDiasVisita()
        Dim rsMen As DataTableReader
        Dim SQL As String

        SQL = StringTable.GetString(3951)
        rsMen = conn.ConsultaBD_DataTableReader(SQL)
        If rsMen.Read Then
            menDiasVisita = IIf(IsDBNull(rsMen("lib_texto_campo_libre3")), "", rsMen("lib_texto_campo_libre3"))
        End If
    End Sub
#End Region

#Region "Eventos Controles"
    Private Sub cmd_Salir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Salir.Click
        ' In selection mode, leaving by this button also returns OK; _resultText then holds the
        ' last accepted text, or "" if nothing was accepted.
        If desdeSeleccion Then DialogResult = Windows.Forms.DialogResult.OK
        defInstance = Nothing
        Me.Close()
    End Sub

    Private Sub cmd_Ayuda_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Ayuda.Click
        ' The help path is the startup folder, \Ayuda\, and the title in lower case with colons
        ' removed; a title "Abc:" gives abc.chm. Nothing happens if the file is missing.
        If System.IO.File.Exists(Application.StartupPath & "\Ayuda\" & LCase(Replace(Me.lblTitulo.Text, ":", "")) & ".chm") Then
            Dim help As System.Diagnostics.Process = System.Diagnostics.Process.Start(Application.StartupPath & "\Ayuda\" & LCase(Replace(Me.lblTitulo.Text, ":", "")) & ".chm")
        End If
    End Sub

    Private Sub gridPlantillas_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridPlantillas.CellClick
        ' A click on the header row (index -1) is ignored.
        If e.RowIndex > -1 Then
            ' The flag is off while the boxes are filled, so the TextChanged handlers do not open
            ' the edit panel; turning it back on lets later typing open it.
            cambiosEnCampo = False
            txtNombre.Text = gridPlantillas.Rows(e.RowIndex).Cells("nombre").Value
            txtTexto.Text = gridPlantillas.Rows(e.RowIndex).Cells("texto").Value
            ' The row's number drives both the update and the delete in cmdAceptar_Click.
            numEliminar = gridPlantillas.Rows(e.RowIndex).Cells("numero").Value
            cambiosEnCampo = True
        End If
    End Sub

    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        ' Hiding the label makes Aceptar save rather than delete, and the zero set by
        ' limpiarCampos makes that save an insert.
        lblEliminar.Visible = False
        limpiarCampos()
        desbloquearCamposYbotones()
    End Sub
    Private Sub limpiarCampos()
        txtNombre.Text = ""
        txtTexto.Text = ""
        numEliminar = 0
        txtNombre.Focus()
    End Sub

    Private Sub desbloquearCamposYbotones()
        ' The edit panel is laid over the main button panel, so only one of them shows at a time.
        frModificar.Location = fr_botones.Location
        fr_botones.Visible = False
        frModificar.Visible = True
    End Sub

    Private Sub bloquearCamposYbotones()
        frModificar.Location = fr_botones.Location
        fr_botones.Visible = True
        frModificar.Visible = False
        ' Clearing the flag means typing after a cancel or an accept does not reopen the edit
        ' panel until a row is clicked again.
        cambiosEnCampo = False
    End Sub
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        bloquearCamposYbotones()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim sql As String

        ' A visible lblEliminar selects the delete path; it is shown only by cmdEliminar_Click and
        ' hidden by Nuevo and by text edits.
        If lblEliminar.Visible = True Then
            conn.Delete_BD_Local(StringTable.GetString(17144), "", True, StringTable.GetString(17151) & numEliminar)
        Else
            ' Zero means a new record, which is inserted under the next free number; any other
            ' value updates the record with that number.
            If numEliminar = 0 Then
                Dim num As Long = obtenerNumPlantilla()
                sql = StringTable.GetString(17166)
                ' Single quotes are doubled so the text stays inside its literal.
                sql = sql & num & StringTable.GetString(17285) & txtTexto.Text.Replace("'", "''") & "', '" & menDiasVisita.Replace("'", "''") & "', '" & txtNombre.Text.Replace("'", "''") & "' )"
                Dim res As Integer = conn.GrabacionBD(sql)
            Else
                ' The update sets the text and the name, and the where clause matches numEliminar.
                sql = StringTable.GetString(17309) & txtTexto.Text.Replace("'", "''") & "'"
                sql = sql & StringTable.GetString(17322) & txtNombre.Text.Replace("'", "''") & "'"
                Dim where As String = StringTable.GetString(17337) & numEliminar
                conn.Update_BD_Local(StringTable.GetString(17144), sql, "", True, where, True, "", "", "", IntTable.GetInt32(13944))
            End If
        End If
        ' Whichever of the three operations ran, the grid is reloaded and the main buttons come
        ' back.
        Call AppGlobals2.BindGridToQuery(AppGlobals2.Connection, gridPlantillas)
        bloquearCamposYbotones()
        If desdeSeleccion Then
            ' The result is whatever the text box holds, including after a delete.
            _resultText = txtTexto.Text
            DialogResult = Windows.Forms.DialogResult.OK
            defInstance = Nothing
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Returns one more than the num value the query gives. It returns 1 when the query gives NULL
    ''' or no row.
    ''' </summary>
    Public Function obtenerNumPlantilla() As Long
        Dim rs As DataTableReader
        obtenerNumPlantilla = 1
        ' If the query gives 7, the function returns 8.
        rs = conn.ConsultaBD_DataTableReader(StringTable.GetString(17356))
        If rs.Read Then
            If IsDBNull(rs("num")) Then
                obtenerNumPlantilla = 1
            Else
                obtenerNumPlantilla = rs("num") + 1
            End If
        End If
    End Function

    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click
        ' Delete is armed only when a row number is loaded; otherwise a message is shown and
        ' nothing changes.
        If numEliminar > 0 Then
            lblEliminar.Visible = True
            desbloquearCamposYbotones()
        Else
            MsgBox(StringTable.GetString(17432), MsgBoxStyle.OkOnly, StringTable.GetString(17503))
        End If
    End Sub
    ''' <summary>
    ''' Holds the number of the loaded row; zero makes cmdAceptar_Click insert.
    ''' </summary>
    Dim numEliminar As Long = IntTable.GetInt32(14132)
    ''' <summary>
    ''' True only after a row has been loaded by a click; it lets edits in either box switch to the
    ''' edit panel.
    ''' </summary>
    Dim cambiosEnCampo As Boolean = False
    ''' <summary>
    ''' Set only by an accept in selection mode; Friend scope lets the rest of the assembly read it.
    ''' </summary>
    Friend _resultText As String = ""
    Private Sub txtNombre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.GotFocus, txtTexto.GotFocus
        sender.BackColor = AppGlobals2.Colorizer.ObtenerColor_Foco
        ' Calls a method on the focused box through late binding, with the method name taken from
        ' the string table.
        CallByName(sender, StringTable.GetString(17571), CallType.Method)
    End Sub

    Private Sub txtNombre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.LostFocus, txtTexto.LostFocus
        sender.BackColor = AppGlobals2.Colorizer.ObtenercolorTextBox
    End Sub
    Private Sub txtnombre_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNombre.TextChanged
        ' POR SI HAY ALGUN CAMBIO EN CAMPO, HACE VISIBLE LABEL O NO
        If cambiosEnCampo Then
            lblEliminar.Visible = False
            desbloquearCamposYbotones()
        End If
    End Sub

    Private Sub txTexto_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTexto.TextChanged
        ' Shows the characters left as a table limit minus the current length; the value goes
        ' negative once the text is longer than the limit.
        lblNumCaracteres.Text = IntTable.GetInt32(14000) - txtTexto.Text.Length
        ' POR SI HAY ALGUN CAMBIO EN CAMPO, HACE VISIBLE LABEL O NO
        If cambiosEnCampo Then
            lblEliminar.Visible = False
            desbloquearCamposYbotones()
        End If
    End Sub

    Private Sub txtTexto_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTexto.KeyPress
        ' Each listed character is replaced by the single character taken from the table, and
        ' every other key passes through unchanged.
        If CStr(eventArgs.KeyChar) = StringTable.GetString(10159) Or CStr(eventArgs.KeyChar) = StringTable.GetString(10162) Or
           CStr(eventArgs.KeyChar) = StringTable.GetString(10165) Or CStr(eventArgs.KeyChar) = StringTable.GetString(10168) Or
           CStr(eventArgs.KeyChar) = StringTable.GetString(10171) Or CStr(eventArgs.KeyChar) = StringTable.GetString(10174) Or
           CStr(eventArgs.KeyChar) = StringTable.GetString(10177) Or CStr(eventArgs.KeyChar) = StringTable.GetString(10180) Or
           CStr(eventArgs.KeyChar) = StringTable.GetString(10183) Or CStr(eventArgs.KeyChar) = StringTable.GetString(10186) Or
           CStr(eventArgs.KeyChar) = StringTable.GetString(10189) Or CStr(eventArgs.KeyChar) = StringTable.GetString(10192) Or
           CStr(eventArgs.KeyChar) = StringTable.GetString(10195) Or CStr(eventArgs.KeyChar) = StringTable.GetString(10198) Then eventArgs.KeyChar = ChrW(IntTable.GetInt32(14124))
    End Sub

#End Region

End Class
