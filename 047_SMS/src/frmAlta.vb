' Registers a new SMS user from a form with country, sender, company, phone and email fields. On
' load it fills the company box from the stored SMS_DATOSDINAMICOS settings and builds a touch
' panel of country flags from SMS_RELACIONPAISES; clicking a flag stores the selected country in
' claseNumero and fills the prefix. The register button validates the fields, checks connectivity,
' then calls MessageSender.ValidarEmail and, on success, MessageSender.ActivarCanal with two codes
' built from the current day and hour. Only when both calls answer "OK" are the form values and
' codes saved locally and the form closed with DialogResult.OK.
Imports AppGlobals
Public Class frmAlta
    Private cApiGuia As Double
    Private cEnvioSms As Double
    Private conn As Utilidades.ConexionBD
    ''' <summary>
    ''' Selected country, set only by cargardescripcion when a flag is clicked; comprobaciones
    ''' rejects registration while it is still Nothing.
    ''' </summary>
    Private claseNumero As numeroAlta = Nothing
    ''' <summary>
    ''' Constructor al que le pasamos la posicion y el tamaño donde se va a abrir el formulario
    ''' </summary>
    ''' <param name="posicion"></param>
    ''' <param name="tamaño"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size)
        ' The connection is created before the form is built, because the Load handler later reads
        ' settings through conn.
        conn = New Utilidades.ConexionBD(AppGlobals2.Connection)
        lanzarPrincipal(posicion, tamaño)
    End Sub
    ''' <summary>
    ''' Definimos el modo de ver el formulario, colores idioma....
    ''' </summary>
    ''' <param name="posicion"></param>
    ''' <param name="tamaño"></param>
    ''' <remarks></remarks>
    Public Sub lanzarPrincipal(ByVal posicion As Point, ByVal tamaño As Size)
        ' Pone colores en formulario
        InitializeComponent()
        ' The colorizer gets an identifier made of the assembly name, a dash and the form's full
        ' type name.
        AppGlobals2.Colorizer = New Utilidades.Colorear(AppGlobals2.Connection, AppGlobals2.MailHost, AppGlobals2.MailUser, Reflection.Assembly.GetExecutingAssembly().GetName().Name & "-" & Me.GetType.ToString)
        AppGlobals2.Colorizer.ColorearFormulario(Me)
        ' Scales the controls from the designed width and height to the requested size, and only
        ' then places the form at the requested point.
        AppGlobals2.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X
        TraducirFormulario()
        AppGlobals2.SecondaryColor = AppGlobals2.Colorizer.Obtenercolorletra
        AppGlobals2.PrimaryColor = cmd_Salir.FlatAppearance.BorderColor
    End Sub

    ''' <summary>
    ''' Traduce todos los labels y botones del formulario, lo llamamos al principio del formulario
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TraducirFormulario()
        ' Translation is skipped when MailSender equals "1".
        If AppGlobals2.MailSender <> "1" Then
            AppGlobals2.Language = New Utilidades.Idiomas
            AppGlobals2.Language.TraducirFormulario(AppGlobals2.Connection, Me)
        End If
    End Sub
    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        ' Cancel tells the caller that no registration took place; only registro sets OK.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' cuando estoy escribiendo en un texbox, se pone su fondo con el color de foco
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtMensaje_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.GotFocus, txtNumDigitos.GotFocus, txtTelefono.GotFocus, txtEmpresa.GotFocus, txtRemitente.GotFocus
        ' sender is typed as Object, so BackColor is set through late binding on whichever of the
        ' five text boxes got focus.
        sender.BackColor = AppGlobals2.Colorizer.ObtenerColor_Foco
    End Sub
    ''' <summary>
    ''' solo deja introducir numericos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtTelefono_KeyPressNumerico(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumDigitos.KeyPress, txtTelefono.KeyPress
        Dim comprobaciones As Utilidades.Comprobaciones = New Utilidades.Comprobaciones
        ' The typed character is replaced by whatever textoSoloNumeros returns, for both the phone
        ' box and the digit-count box.
        e.KeyChar = comprobaciones.textoSoloNumeros(e.KeyChar)
    End Sub
    ''' <summary>
    ''' cuando dejo de escribir en un txtbox, se pone su fondo con el color de los textbox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtMensaje_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.LostFocus, txtNumDigitos.LostFocus, txtTelefono.LostFocus, txtEmpresa.LostFocus, txtRemitente.LostFocus
        sender.BackColor = AppGlobals2.Colorizer.ObtenercolorTextBox
    End Sub
    ''' <summary>
    ''' Metodo que carga los paises de la bd de información
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub configuracionPanelPais()
        Dim listaBotones As New List(Of Object)
        Dim sqlCargarPais As String
        ' This local shadows the claseNumero field, so building the panel never changes the user's
        ' selection.
        Dim claseNumero As numeroAlta
        Dim miDatSetPais As DataSet
        Dim adaptadorPais As OleDb.OleDbDataAdapter
        sqlCargarPais = "SELECT PAIS_CODIGOPAIS,PAIS_NOMBRE,PAIS_PREFIJOPAIS,PAIS_ORDEN FROM SMS_RELACIONPAISES ORDER BY PAIS_ORDEN"
        miDatSetPais = New DataSet
        adaptadorPais = New OleDb.OleDbDataAdapter(sqlCargarPais, AppGlobals2.Connection)
        miDatSetPais.Reset()
        adaptadorPais.Fill(miDatSetPais, "SMS_RELACIONPAISES")
        For Each oReg As DataRow In miDatSetPais.Tables("SMS_RELACIONPAISES").Rows
            ' The country code is passed as the constructor's image parameter, so each flag
            ' picture is looked up by that code under Imagenes\Picto.
            claseNumero = New numeroAlta(oReg("PAIS_NOMBRE").ToString(), oReg("PAIS_CODIGOPAIS").ToString(), oReg("PAIS_PREFIJOPAIS").ToString())
            objpanel_Bandera = New PanelTactil.ObjetoPanel
            objpanel_Bandera = CrearObjetoPanel(claseNumero, 13)
            ' Every flag shares one click handler; the clicked panel is handed to
            ' cargardescripcion, which recovers the country from its Valor.
            AddHandler objpanel_Bandera.ClickBoton, AddressOf cargardescripcion
            listaBotones.Add(objpanel_Bandera)
        Next
        ' Buttons are shown in PAIS_ORDEN order, as returned by the query.
        panelPais.MostrarLista(listaBotones)
    End Sub
    Public Function CrearObjetoPanel(ByVal valor As Object, ByVal tamLetra As Integer) As PanelTactil.ObjetoPanel
        Dim nuevoObjetoPanel As New PanelTactil.ObjetoPanel
        Dim numero As numeroAlta = valor

        nuevoObjetoPanel = New PanelTactil.ObjetoPanel
        If Not IsDBNull(numero.cUrlImagen) Then
            If numero.cUrlImagen.Length > 0 Then
                ' A missing image file is not an error: the button keeps no picture but still
                ' shows the country name label.
                If System.IO.File.Exists(Application.StartupPath & "\Imagenes\Picto\" & numero.cUrlImagen) Then
                    nuevoObjetoPanel.ImagenPictureBox = System.Drawing.Image.FromFile(Application.StartupPath & "\Imagenes\Picto\" & numero.cUrlImagen)
                End If
            End If
        End If
        nuevoObjetoPanel.MostrarImagen = True
        nuevoObjetoPanel.VisibleLabel = True
        nuevoObjetoPanel.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        'Cambiar el color de letra de la descripcion y mandarselo
        nuevoObjetoPanel.ColorLetraLabel = Label2.ForeColor
        nuevoObjetoPanel.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        ' The caller passes 13, giving a 13 point bold font.
        nuevoObjetoPanel.FuenteTextoBoton = New System.Drawing.Font("Microsoft Sans Serif", tamLetra, FontStyle.Bold)
        nuevoObjetoPanel.TextoLabel = numero.cNombrePais
        nuevoObjetoPanel.Anchor = AnchorStyles.Bottom
        ' Storing the whole numeroAlta lets the click handler read the name and prefix back
        ' without another query.
        nuevoObjetoPanel.Valor = numero
        Return nuevoObjetoPanel
    End Function

    Private Sub cargardescripcion(ByVal sender As System.Object, ByVal p_panel As Object)
        Dim carguePais As New PanelTactil.ObjetoPanel
        carguePais = p_panel
        ' A panel whose Valor is DBNull is ignored and leaves the previous selection in place.
        If carguePais.Valor Is DBNull.Value Then
        Else
            claseNumero = carguePais.Valor
            ' The prefix is copied into an editable box, so the user may change it after choosing
            ' a country; comprobaciones checks this box, not the country object.
            txtPrefijo.Text = claseNumero.cPrefijoPais
            'Actualizo informacion a mandar
            lblInfoPrefijo.Text = claseNumero.cNombrePais
        End If
    End Sub
    ''' <summary>
    ''' cargamos la configuración y el panel de países
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmAlta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cargarConfiguraciones()
        configuracionPanelPais()
    End Sub
    Private Sub cargarConfiguraciones()
        ' Only the first matching row is read; a null value gives an empty box, and with no row
        ' the box keeps its designer text.
        Dim reader As System.Data.DataTableReader = conn.ConsultaBD_DataTableReader("SELECT valor FROM SMS_DATOSDINAMICOS WHERE clave='empresaRemitente'")
        If reader.Read Then
            txtEmpresa.Text = IIf(IsDBNull(reader("valor")), "", reader("valor"))
        End If
        ' Cleared until a prefix is typed or chosen, which refills it through
        ' txtPrefijo_TextChanged.
        lblPrefijo.Text = ""
    End Sub
    ''' <summary>
    ''' damos de alta a los usuarios
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdRegistro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegistro.Click
        ' If validation fails or no connection is available, nothing further happens here.
        If comprobaciones() Then
            If AppGlobals2.IsInternetAvailable() Then
                registro()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Comprobamos la longitud de los datos
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function comprobaciones() As Boolean
        ' The function name is the return value: it stays False unless every check passes. Fields
        ' are checked in order sender, company, phone, email, country, prefix; the first empty one
        ' shows an exclamation warning (style 48) and receives focus.
        comprobaciones = False
        If txtRemitente.Text.Length > 0 Then
            If txtEmpresa.Text.Length > 0 Then
                If txtTelefono.Text.Length > 0 Then
                    If txtEmail.Text.Length > 0 Then
                        If claseNumero Is Nothing Then
                            MsgBox("Seleccione un país", 48, "Usuario")
                        Else
                            If txtPrefijo.Text.Length > 0 Then
                                comprobaciones = True
                            Else
                                Dim msg As MsgBoxResult = MsgBox("Introduzca el prefijo del país", 48, "Usuario")
                                txtPrefijo.Focus()
                            End If
                        End If
                    Else
                        Dim msgEmail As MsgBoxResult = MsgBox("Introduzca el email de aviso", 48, "Usuario")
                        txtEmail.Focus()
                    End If
                Else
                    Dim msgNumero As MsgBoxResult = MsgBox("Introduzca el número de teléfono", 48, "Usuario")
                    txtTelefono.Focus()
                End If
            Else
                MsgBox("Introduzca la empresa", 48, "Usuario")
                txtEmpresa.Focus()
            End If
        Else
            Dim msgRemitente As MsgBoxResult = MsgBox("Introduzca el remitente", 48, "Usuario")
            txtRemitente.Focus()
        End If
    End Function
    Private Sub txtTelefono_TextChanged(sender As Object, e As EventArgs) Handles txtTelefono.TextChanged
        ' Shows the phone length, e.g. "612345678" gives 9; this count is what gets saved as
        ' numeroDigitos.
        txtNumDigitos.Text = txtTelefono.Text.Length
    End Sub
    Private Sub txtPrefijo_TextChanged(sender As Object, e As EventArgs) Handles txtPrefijo.TextChanged
        ' A prefix of "34" is displayed as "+34".
        lblPrefijo.Text = "+" & txtPrefijo.Text
    End Sub
    ''' <summary>
    ''' Metodo de registro del nuevo usuario
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub registro()
        Dim cRegistroOk As Boolean = False
        Dim vectorTexto() As String
        Dim cNumeroRecarga As String = ""
        Dim cNumeroEnvio As String = ""
        Dim dia As String = System.DateTime.Now.Day()
        ' Day and hour are padded to two digits, e.g. the 5th at 9 h gives "05" and "09".
        If dia.Length < 2 Then dia = "0" & dia
        Dim horas As String = System.DateTime.Now.Hour()
        If horas.Length < 2 Then horas = "0" & horas
        ' With a MailHost of three or more characters, "abc" gives recharge code "a0509" and send
        ' code "0509b"; a shorter one is used whole, e.g. "xy" gives "xy0509" and "0509xy".
        If AppGlobals2.MailHost.Length > 2 Then
            cNumeroRecarga = AppGlobals2.MailHost.Substring(0, 1) & dia & horas
            cNumeroEnvio = dia & horas & AppGlobals2.MailHost.Substring(1, 1)
        Else
            cNumeroRecarga = AppGlobals2.MailHost & dia & horas
            cNumeroEnvio = dia & horas & AppGlobals2.MailHost
        End If
        Dim minfoalta As String = ""
        Dim respuesta As Boolean = MessageSender.ValidarEmail(AppGlobals2.ConvertFromCharCodes("<SERVICE_KEY>"), AppGlobals2.ConvertFromCharCodes("<SERVICE_SECRET>"), cNumeroRecarga, cNumeroEnvio, _
                                      txtEmail.Text, minfoalta)
        If respuesta Then
            ' The reply is a list of fields joined by "{|||}"; only the first field decides the
            ' outcome.
            vectorTexto = Split(minfoalta, "{|||}")
            Select Case vectorTexto(0)
                Case "OK"
                    cRegistroOk = True
                ' An already registered user gets a message but cRegistroOk stays False, so the
                ' error frame is shown as well.
                Case "OKactualizado"
                    lblInfoError.Text = "El usuario ya estaba dado de alta"
            End Select
        Else
            Dim msgError As MsgBoxResult = MsgBox("Problemas de conexión con el servidor", 48, Nothing)
        End If
        If cRegistroOk Then
            ' Reset so that the channel activation must succeed on its own before anything is
            ' saved.
            cRegistroOk = False
            ' PanelFilter values "1" to "4" send "OK" to ActivarCanal; any other value sends "KO".
            If AppGlobals2.PanelFilter = "1" Or AppGlobals2.PanelFilter = "2" Or AppGlobals2.PanelFilter = "3" _
                Or AppGlobals2.PanelFilter = "4" Then
                respuesta = MessageSender.ActivarCanal(AppGlobals2.ConvertFromCharCodes("<SERVICE_KEY>"), AppGlobals2.ConvertFromCharCodes("<SERVICE_SECRET>"), cNumeroRecarga, "OK", minfoalta)
            Else
                respuesta = MessageSender.ActivarCanal(AppGlobals2.ConvertFromCharCodes("<SERVICE_KEY>"), AppGlobals2.ConvertFromCharCodes("<SERVICE_SECRET>"), cNumeroRecarga, "KO", minfoalta)
            End If
            If respuesta Then
                vectorTexto = Split(minfoalta, "{|||}")
                If vectorTexto(0) = "OK" Then cRegistroOk = True
            Else
                Dim msgCanal As MsgBoxResult = MsgBox("Error de conexión con el canal de envío", 48, Nothing)
            End If
            If cRegistroOk Then
                'Guardo los datos del registro en la configuración local
                Dim comando As String
                ' The settings are written as key=value pairs, each ending with "{|||}"; the
                ' empresaRemitente pair is the one cargarConfiguraciones reads on the next load.
                comando = "remitente=" & txtRemitente.Text & "{|||}"
                comando = comando & "prefijoPais=" & txtPrefijo.Text & "{|||}"
                comando = comando & "empresaRemitente=" & txtEmpresa.Text & "{|||}"
                comando = comando & "emailAviso=" & txtEmail.Text & "{|||}"
                ' Val turns an empty digit count into 0.
                comando = comando & "numeroDigitos=" & Val(txtNumDigitos.Text) & "{|||}"
                comando = comando & "Telefono=" & txtTelefono.Text & "{|||}"
                ' The delete runs before the insert, so the stored settings are replaced by this
                ' registration's values.
                conn.Delete_BD_Local("SMS_DATOSDINAMICOS", "", False, "")
                conn.Insert_BD_Local("SMS_DATOSDINAMICOS", comando, "", False, "")

                'Guardo los datos para futuras llamadas
                Dim consulta As String = "INSERT INTO SMS_DATOSDINAMICOS (clave, valor) VALUES ('claveRecarga', '" & AppGlobals2.DecodeTextWithKey(cNumeroRecarga, "<ENCRYPTION_KEY>") & "')"
                conn.GrabacionBD(consulta)
                consulta = "INSERT INTO SMS_DATOSDINAMICOS (clave, valor) VALUES ('claveEnvio', '" & AppGlobals2.DecodeTextWithKey(cNumeroEnvio, "<ENCRYPTION_KEY>") & "')"
                conn.GrabacionBD(consulta)
                ' The codes are also kept in globals as built, so later calls in this session can
                ' use them without reading the table.
                AppGlobals2.LastHistoryText = cNumeroRecarga
                AppGlobals2.LastSendText = cNumeroEnvio
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        End If

        ' Reached on any failure: no connection, an unexpected or "OKactualizado" reply, or a
        ' failed activation; the error frame is moved over Panel4 and shown.
        If Not cRegistroOk Then
            frErrorRegistro.Location = Panel4.Location
            frErrorRegistro.Visible = True
        End If

    End Sub
    Private Sub txtRemitente_TextChanged(sender As Object, e As EventArgs) Handles txtRemitente.TextChanged
    End Sub

    ''' <summary>
    ''' Read-only holder for one country row: name, image file name (filled with the country code)
    ''' and phone prefix.
    ''' </summary>
    Private Class numeroAlta
        Private _nombrePais As String
        Private _urlImagen As String
        Private _prefijoPais As String
        Public Sub New(ByVal pNombrePais As String, ByVal pUrlImagen As String, ByVal pPrefijoPais As String)
            _nombrePais = pNombrePais
            _urlImagen = pUrlImagen
            _prefijoPais = pPrefijoPais
        End Sub
        Public ReadOnly Property cNombrePais As String
            Get
                Return _nombrePais
            End Get
        End Property
        Public ReadOnly Property cUrlImagen As String
            Get
                Return _urlImagen
            End Get
        End Property
        Public ReadOnly Property cPrefijoPais As String
            Get
                Return _prefijoPais
            End Get
        End Property
    End Class
End Class
