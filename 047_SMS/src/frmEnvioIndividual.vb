' Sends one SMS to a customer's mobile number from a WinForms form and logs the result. On load
' the form reads the sender name and a send-count gate from Descriptor_SMS, then fills the phone
' number and customer name from Clientes, either for a code passed to the constructor or for one
' picked with the Buscar search. Accepting the form validates the three text boxes, checks for
' internet, calls MessageSender.enviarPostRemoto and maps its "number|text" reply to a status
' label. It then writes a log entry. A shared field keeps a single open instance, which Instance
' hands out and the exit button clears.
Imports System.Data.OleDb
Imports Buscar
Imports AppGlobals
Public Class frmEnvioIndividual
    Private bd As Utilidades.ConexionBD
    ''' <summary>
    ''' Single instance returned by Instance; the exit button sets it to Nothing so the next call
    ''' builds a new form.
    ''' </summary>
    Private Shared ventana As frmEnvioIndividual
    ''' <summary>
    ''' Loaded by VerPlantilla from the Codcliente column, or 100 when that column is null. Sending
    ''' is allowed only while it is below 100.
    ''' </summary>
    Dim numEnvios As Long = 0
    ''' <summary>
    ''' -1 means no customer is loaded. MouseLeave and the log entry test for a value above 0.
    ''' </summary>
    Dim idcliente As Long = -1
    Dim _cliente As String = ""

    Public Sub New(ByVal posicion As Drawing.Point, ByVal tamaño As Size, Optional ByVal _codcliente As Long = -1, Optional ByVal _mensaje As String = "")

        bd = New Utilidades.ConexionBD(AppGlobals2.Connection)
        idcliente = _codcliente
        ' _cliente holds the message passed in. It is copied into txtMensaje once a customer is
        ' loaded, at load or with Buscar.
        _cliente = _mensaje
        lanzarPrincipal(posicion, tamaño)
    End Sub
    Public Shared ReadOnly Property Instance(ByVal posicion As Drawing.Point, ByVal tamaño As Size, Optional ByVal _codcliente As Long = -1, Optional ByVal _mensaje As String = "") As frmEnvioIndividual
        Get
            ' When an open form is reused it is only activated, so the position, size, customer
            ' code and message passed in this call are ignored.
            If ventana Is Nothing OrElse ventana.IsDisposed Then
                ventana = New frmEnvioIndividual(posicion, tamaño, _codcliente, _mensaje)
            Else
                ventana.Activate()
            End If
            Return ventana
        End Get
    End Property
    ''' <summary>
    ''' InitializeComponent must run first, because every later step touches controls it creates.
    ''' The global colors are read after ColorearFormulario has applied the scheme.
    ''' </summary>
    Sub lanzarPrincipal(ByVal posicion As Point, ByVal tamaño As Size)
        InitializeComponent()
        ColocarTelefono()
        ' The colorizer is keyed by the assembly name joined to this form's type name, so each
        ' form gets its own scheme.
        AppGlobals2.Colorizer = New Utilidades.Colorear(AppGlobals2.Connection, AppGlobals2.MailHost, AppGlobals2.MailUser, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)
        AppGlobals2.Colorizer.ColorearFormulario(Me)
        ' Scales the form from its designer size to the size passed in before it is moved to the
        ' given position.
        AppGlobals2.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, RESIZE_FORM)
        Me.Top = posicion.Y
        Me.Left = posicion.X
        traducirForm()
        AppGlobals2.SecondaryColor = AppGlobals2.Colorizer.Obtenercolorletra
        AppGlobals2.PrimaryColor = cmd_Salir.FlatAppearance.BorderColor
    End Sub

    Private Sub traducirForm()
        ' Translation runs only when AppGlobals2.MailSender is not "es". Otherwise the designer
        ' text is kept.
        If AppGlobals2.MailSender <> "es" Then
            AppGlobals2.Language = New Utilidades.Idiomas
            AppGlobals2.Language.TraducirFormulario(AppGlobals2.Connection, Me)
        End If
    End Sub

    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        ventana = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by the three text boxes. BackColor is set late-bound on sender, so each box changes
    ''' only its own color.
    ''' </summary>
    Private Sub txtRemitente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMensaje.GotFocus, txtTelefono.GotFocus, txtRemitente.GotFocus

        sender.BackColor = AppGlobals2.Colorizer.ObtenerColor_Foco


    End Sub
    Private Sub txtRemitente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMensaje.LostFocus, txtTelefono.LostFocus, txtRemitente.LostFocus

        sender.BackColor = AppGlobals2.Colorizer.ObtenercolorTextBox
    End Sub

    Private Sub txtTelefono_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTelefono.KeyPress
        Dim c As New Utilidades.Comprobaciones

        ' Each keystroke is swapped for the character that Comprobaciones.textoSoloNumeros returns
        ' for it.
        e.KeyChar = c.textoSoloNumeros(e.KeyChar)
    End Sub

    Private Sub cmdBuscarCliente_Click(sender As Object, e As EventArgs) Handles cmdBuscarCliente.Click
        Dim sql As String

        ' Cleared before the search. If the search is cancelled, idcliente stays -1, so MouseLeave
        ' no longer brings back the old name label.
        idcliente = -1
        txtTelefono.Text = ""


        If buscarCliente() Then
            Dim Reader As DataTableReader

            sql = "Select * From Clientes where Codbarras = " & idcliente

            Reader = bd.ConsultaBD_DataTableReader(sql)
            If Reader.Read Then
                ' Null columns become "". For example, a null Apellido1A with NombreCli "Ana"
                ' shows ", Ana" in the label below.
                txtTelefono.Text = IIf(IsDBNull(Reader("TelefonoMovil")), "", Reader("TelefonoMovil"))


                lblNomCliente.Text = IIf(IsDBNull(Reader("Apellido1A")), "", Reader("Apellido1A")) & ", " & IIf(IsDBNull(Reader("NombreCli")), "", Reader("NombreCli"))
                ' The name label takes the button's place, moved 40 pixels down, and the button is
                ' hidden until the mouse moves over the label.
                lblNomCliente.Location = cmdBuscarCliente.Location
                lblNomCliente.Top = lblNomCliente.Top + 40
                lblNomCliente.Visible = True
                cmdBuscarCliente.Visible = False

                ' A message given to the constructor fills txtMensaje only once a customer row is
                ' found.
                If _cliente.Length > 0 Then
                    txtMensaje.Text = _cliente
                End If
            End If
        End If
    End Sub

    Private Function buscarCliente() As Boolean
        Dim nombre_cli As String
        Dim Cliente As New Clientes
        Dim temp As String

        ' Buscar returns "-1" when nothing is chosen, otherwise "code|name". For example,
        ' "123|Ana" sets idcliente to 123.
        temp = Cliente.Buscar(AppGlobals2.Connection)

        If temp <> "-1" Then
            idcliente = Split(temp, "|")(0)
            nombre_cli = Split(temp, "|")(1)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Moving over the name label hides it and shows the search button again so another customer
    ''' can be picked.
    ''' </summary>
    Private Sub cmdBuscarCliente_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblNomCliente.MouseMove
        lblNomCliente.Visible = False
        cmdBuscarCliente.Visible = True

    End Sub

    Private Sub cmdBuscarCliente_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.MouseLeave
        ' The label comes back only if a customer is loaded. Otherwise the button stays visible.
        If idcliente > 0 Then
            lblNomCliente.Visible = True
            cmdBuscarCliente.Visible = False
        End If
    End Sub


    Private Sub frmEnvioIndividual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' VerPlantilla runs first so the sender and numEnvios are set whether or not a customer
        ' code was passed.
        VerPlantilla()

        ' Same lookup as cmdBuscarCliente_Click, done here for a customer code given to the
        ' constructor.
        If idcliente > 0 Then
            Dim sql As String
            Dim Reader4 As DataTableReader

            sql = "Select * From Clientes where Codbarras = " & idcliente

            Reader4 = bd.ConsultaBD_DataTableReader(sql)
            If Reader4.Read Then
                txtTelefono.Text = IIf(IsDBNull(Reader4("TelefonoMovil")), "", Reader4("TelefonoMovil"))


                lblNomCliente.Text = IIf(IsDBNull(Reader4("Apellido1A")), "", Reader4("Apellido1A")) & ", " & IIf(IsDBNull(Reader4("NombreCli")), "", Reader4("NombreCli"))
                lblNomCliente.Location = cmdBuscarCliente.Location
                lblNomCliente.Top = lblNomCliente.Top + 40
                lblNomCliente.Visible = True
                cmdBuscarCliente.Visible = False

                If _cliente.Length > 0 Then
                    txtMensaje.Text = _cliente
                End If
            End If
        End If
    End Sub

    Private Sub VerPlantilla()
        Dim SqlSelect As String
        Dim Reader As DataTableReader

        SqlSelect = "Select * From Descriptor_SMS"
        Reader = bd.ConsultaBD_DataTableReader(SqlSelect)
        ' Only the first row of Descriptor_SMS is read. With no rows, numEnvios stays 0 and the
        ' sender box stays empty.
        If Reader.Read Then
            txtRemitente.Text = IIf(IsDBNull(Reader("Remitente")), "", Reader("Remitente"))
            numEnvios = IIf(IsDBNull(Reader("Codcliente")), 100, Reader("Codcliente"))
        End If
    End Sub

    Private Sub cmdSeleccionPlantilla_Click(sender As Object, e As EventArgs) Handles cmdSeleccionPlantilla.Click
        ' This local shadows the shared field of the same name. The chosen template text is copied
        ' only when the dialog returns OK.
        Dim ventana As New frmSeleccionPlantilla(Me.Location, Me.Size)

        If ventana.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtMensaje.Text = ventana._selectedText
        End If
    End Sub

    Private Function comprobaciones() As Boolean
        Dim res As Boolean = False

        ' Fields are checked in the order sender, phone, message. The first empty one shows its
        ' warning and takes focus, and the method returns True only when all three have text.
        If txtRemitente.Text.Length > 0 Then
            If txtTelefono.Text.Length > 0 Then
                If txtMensaje.Text.Length > 0 Then
                    res = True
                Else
                    MsgBox(comun.Mensaje_txtMensaje_Vacio, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, CAPTION)
                    txtMensaje.Focus()
                End If
            Else
                MsgBox(comun.Mensaje_txtTelefono_Vacio, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, CAPTION)
                txtTelefono.Focus()
            End If
        Else
            MsgBox(comun.Mensaje_txtRemitente_Vacio, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, CAPTION)
            txtRemitente.Focus()
        End If

        Return res
    End Function


    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Label10.Visible = False

        If comprobaciones() Then
            If AppGlobals2.IsInternetAvailable() Then
                ' With the default of 100 from a null Codcliente, the send is blocked and frError
                ' appears where frEnvio sits.
                If ((numEnvios < 100) = True) Then
                    enviarSMS()
                Else
                    frError.Location = frEnvio.Location
                    frError.Visible = True
                End If
            Else
                MsgBox(comun.Mensaje_SinInternet, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, comun.MENSAJE_TITULO)
            End If
        End If

    End Sub

    Private Sub cmdInforme_Click(sender As Object, e As EventArgs) Handles cmdInforme.Click
        Dim pos As New Drawing.Point(Me.Location)
        Dim tam As Size = Me.Size
        Dim ventana As New frmInformes(pos, tam)
        ventana.Show()
    End Sub

    Private Sub enviarSMS()
        Dim resultado_text As String = ""
        Dim resultado_number As String = ""
        Dim mensaje As String = ""
        frError.Visible = False
        frEnvio.Visible = True
        ' The progress bar starts at 0 before the remote call. The timer later fills it and swaps
        ' it for the status label.
        tmrProgreso.Enabled = True
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True

        ' CR LF pairs are removed from the text before it is sent. mensaje receives the reply, in
        ' the form "number|text", which is parsed below.
        Dim res As Boolean = MessageSender.enviarPostRemoto(AppGlobals2.LastHistoryText, AppGlobals2.LastSendText, txtMensaje.Text.Replace(vbCrLf, ""), txtTelefono.Text, txtRemitente.Text, "", "", "", "", mensaje)

        If res Then
            Dim p As String() = Split(mensaje, "|")

            resultado_text = p(1)
            resultado_number = p(0)

            ' Codes -2, -3, 5 and 4 set a status text. Any other code shows the error panel in
            ' place of the send panel.
            Select Case resultado_number
                Case "-2"
                    lblMensajeEnvio.Text = "No se ha realizado el envío correctamente. Falta algún dato."

                Case "-3"
                    lblMensajeEnvio.Text = "No se ha realizado el envío correctamente. No se ha iniciado sesión."

                Case "5" 'RESULTADO_MENSAJES_AGOTADOS
                    lblMensajeEnvio.Text = "Se han agotado el número de SMS que puede enviar. Llámenos para comprar SMS."

                Case "4"
                    lblMensajeEnvio.Text = "Error de horario. No puede realizar el envío entre las 00 y las 06 horas de la mañana. Rogamos disculpen las molestias."

                Case Else
                    frError.Location = frEnvio.Location
                    frError.Visible = True
            End Select

            Dim nomcliente As String = ""
            ' The log gets the fixed tag "botón [SMS]" only when a customer is loaded, otherwise
            ' an empty name.
            If idcliente > 0 Then
                nomcliente = "botón [SMS]"
            End If

            ' Logging and the send-status update happen only when enviarPostRemoto returned True.
            AppGlobals2.InsertLogEntry(bd, idcliente, nomcliente, txtTelefono.Text, resultado_number, resultado_text, mensaje, txtMensaje.Text, resultado_text, True)
            AppGlobals2.UpdateSendStatus(bd)
        End If
    End Sub

    Private Sub tmrProgreso_Tick(sender As Object, e As EventArgs) Handles tmrProgreso.Tick
        If ProgressBar1.Value < 100 Then
            ' Steps of 2 from 0 reach 100 after 50 ticks. The next tick hides the bar and shows
            ' lblMensajeEnvio in its place.
            ProgressBar1.Value = ProgressBar1.Value + 2
        Else
            ProgressBar1.Visible = False
            tmrProgreso.Enabled = False
            lblMensajeEnvio.Location = ProgressBar1.Location
            lblMensajeEnvio.Visible = True
        End If
    End Sub

    Private Sub txtMensaje_TextChanged(sender As Object, e As EventArgs) Handles txtMensaje.TextChanged

        ' The counter shows 639 minus the current length. For example, 39 characters shows 600.
        lblNumCaracteres.Text = 639 - txtMensaje.Text.Length
    End Sub

    Private Sub txtMensaje_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMensaje.KeyPress

        ' Enter, Tab and other control keys are swapped for the null char, keeping the
        ' message to one line.
        If (CStr(e.KeyChar) = vbCrLf) = True Or (CStr(e.KeyChar) = vbCr) = True Or (CStr(e.KeyChar) = vbLf) = True Or (CStr(e.KeyChar) = vbTab) = True Or (CStr(e.KeyChar) = vbFormFeed) = True Or (CStr(e.KeyChar) = vbVerticalTab) = True Or (CStr(e.KeyChar) = vbNullChar) = True Then e.KeyChar = Chr(0)

    End Sub
End Class
