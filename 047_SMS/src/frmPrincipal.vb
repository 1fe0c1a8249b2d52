' Main menu form for an SMS module. It gets its connection and settings either from a host,
' through Instance and the first constructor, or reads them itself from Configuracion.mdb and the
' T_Datos table. It stores them in the shared AppGlobals2 holder and then builds, colours, scales
' and translates itself through lanzarPrincipal. On load it reads the last history and send
' records to decide purchase mode (btn_compra), which PantallaInicial uses to enable and colour
' the menu buttons. Each button opens another form, most of them placed over the menu panel, and
' several first fill a DataSet from the shared connection. The shared frmP field keeps one form at
' a time, and the resize handlers keep l_width/l_height as the baseline from which the Resizer
' rescales controls.
Imports Utilidades
Imports Utilidades.Idiomas
Imports System.Threading
Imports ConfRegional
Imports ConfRegional.frm_Principal
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports System.web
Imports BotonAyuda
Imports AppGlobals
Public Class frmPrincipal

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Purchase mode. It is set by comprobarConexionDatos or after a confirmed registration dialog,
    ''' is never reset to False in this class, and is passed on to the template and listing forms.
    ''' </summary>
    Private btn_compra As Boolean = False
    Private cn As ConexionBD
    ''' <summary>
    ''' Message handed to the individual-send dialog that opens automatically on load when a client
    ''' code was given.
    ''' </summary>
    Private avisoMensaje As String = ""
    ''' <summary>
    ''' l_width/l_height hold the last size the controls were scaled to. They stay zero until
    ''' lanzarPrincipal stores a size, and the Resize handler checks that.
    ''' </summary>
    Private l_width As Double
    Private l_height As Double
    ''' <summary>
    ''' Single shared instance returned by Instance. It is cleared on exit and in FormClosing so
    ''' that the next Instance call builds a new form.
    ''' </summary>
    Private Shared frmP As frmPrincipal
    ''' <summary>
    ''' Format used to write dates into the bonus-expiry SQL. Connections to textos.mdb or
    ''' solver.mdb switch it to day-first.
    ''' </summary>
    Private formatoFecha As String = "MM/dd/yyyy"
    Private hayTLF As Boolean = False

    ''' <summary>
    ''' Host-supplied constructor. MailHost receives the disk value, MailUser the processor value,
    ''' MailSender the language name and DefaultLimit the client code. The default client code of -1
    ''' means no automatic send on load.
    ''' </summary>
    Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String, Optional ByVal _codcliente As Long = -1, Optional ByVal _mensaje As String = "")
        AppGlobals2.Connection = conexion
        cn = New ConexionBD(AppGlobals2.Connection)

        AppGlobals2.MailHost = disco
        AppGlobals2.MailUser = proc
        AppGlobals2.Resizer = tamaño
        AppGlobals2.MailSender = idiomaTrad
        ' The two values are simply joined: disco "A" and proc "B" give "AB".
        AppGlobals2.MailSubject = AppGlobals2.MailHost + AppGlobals2.MailUser

        AppGlobals2.DefaultLimit = _codcliente

        avisoMensaje = _mensaje

        AbroConexionInformes()
        ' obtenerNombreBD reads cn._conexion, so cn must already be assigned at this point.
        AppGlobals2.PanelFilter = obtenerNombreBD()

        ' The connection string is lower-cased first, so the match ignores case; with Or, both
        ' Contains calls are always evaluated.
        If LCase(cn._conexion.ConnectionString).Contains("textos.mdb") Or LCase(cn._conexion.ConnectionString).Contains("solver.mdb") Then
            hayTLF = True
            formatoFecha = "dd/MM/yyyy"
        End If
        ' Must stay last: lanzarPrincipal calls InitializeComponent and reads Connection,
        ' MailHost, MailUser, Resizer and MailSender, which are all set above.
        lanzarPrincipal()

    End Sub
    ''' <summary>
    ''' Self-configuring constructor. Disk and processor come from Configuracion.mdb through the
    ''' ByRef arguments, the connection comes from ConexionBD.AbrirConexion, and a new Redimensionar
    ''' is built from these three values.
    ''' </summary>
    Sub New()
        ObtenerDisco_Procesador(AppGlobals2.MailHost, AppGlobals2.MailUser)
        cn = ConexionBD.AbrirConexion
        AppGlobals2.Connection = cn._conexion
        AppGlobals2.Resizer = New Redimensionar(AppGlobals2.Connection, AppGlobals2.MailHost, AppGlobals2.MailUser)
        AppGlobals2.MailSubject = AppGlobals2.MailHost + AppGlobals2.MailUser

        AbroConexionInformes()
        AppGlobals2.PanelFilter = obtenerNombreBD()

        ' Default language. It is replaced by T_Datos.lenguaje from the first row only when a row
        ' exists and the value is not null.
        AppGlobals2.MailSender = "Castellano"
        Dim dtrTt As DataTableReader = cn.ConsultaBD_DataTableReader("Select lenguaje from T_Datos")
        If dtrTt.Read Then AppGlobals2.MailSender = IIf(IsDBNull(dtrTt("lenguaje")), "Castellano", dtrTt("lenguaje"))

        If LCase(cn._conexion.ConnectionString).Contains("textos.mdb") Or LCase(cn._conexion.ConnectionString).Contains("solver.mdb") Then
            hayTLF = True
            formatoFecha = "dd/MM/yyyy"
        End If
        lanzarPrincipal()

    End Sub


    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click

        ' While the purchase panel is shown, the exit button hides it and shows the menu again
        ' without closing the form.
        If frCompra.Visible = True Then
            fr_menu.Visible = True
            frCompra.Visible = False
            Exit Sub
        End If
        ' Clearing frmP before Close lets Instance build a fresh form next time; FormClosing
        ' clears it as well.
        frmP = Nothing

        Close()
    End Sub


    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' comprobarConexionDatos must run before PantallaInicial, because it is what sets
        ' btn_compra.
        cn = New ConexionBD(AppGlobals2.Connection)
        comprobarConexionDatos()
        PantallaInicial()

        ' With a client code above zero, the menu only acts as a launcher: it opens the modal
        ' individual send for that client and closes itself when the dialog returns. The values -1
        ' and 0 skip this.
        If AppGlobals2.DefaultLimit > 0 Then
            Dim frmEnviar As frmEnvioIndividual = frmEnvioIndividual.Instance(Me.Location, Me.Size, AppGlobals2.DefaultLimit, avisoMensaje)

            Dim resDlg As DialogResult = frmEnviar.ShowDialog()
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' In purchase mode the registration button is swapped for the sender-change button at the same
    ''' spot, the last history text is shown and every button takes the Colorizer background.
    ''' Otherwise the user text is cleared, only buying and reports are disabled, and all ten
    ''' buttons turn grey.
    ''' </summary>
    Sub PantallaInicial()
        If btn_compra Then
            cmdCambioRemitente.Location = cmdAlta.Location
            cmdCambioRemitente.Visible = True
            cmdAlta.Visible = False
            txtUser.Text = AppGlobals2.LastHistoryText
            cmdComprar.Enabled = True
            cmdInformes.Enabled = True


            cmdEnvioIndividual.Enabled = True

            cmdPlantillas.Enabled = True
            cmdPromos.Enabled = True
            cmdCitas.Enabled = True
            cmdCumples.Enabled = True
            cmdDeudas.Enabled = True
            cmdCadBonos.Enabled = True
            cmdGenericos.Enabled = True

            cmdComprar.BackColor = AppGlobals2.Colorizer.ObtenercolorFondoBoton
            cmdInformes.BackColor = AppGlobals2.Colorizer.ObtenercolorFondoBoton
            cmdEnvioIndividual.BackColor = AppGlobals2.Colorizer.ObtenercolorFondoBoton
            cmdPlantillas.BackColor = AppGlobals2.Colorizer.ObtenercolorFondoBoton
            cmdPromos.BackColor = AppGlobals2.Colorizer.ObtenercolorFondoBoton
            cmdCitas.BackColor = AppGlobals2.Colorizer.ObtenercolorFondoBoton
            cmdCumples.BackColor = AppGlobals2.Colorizer.ObtenercolorFondoBoton
            cmdDeudas.BackColor = AppGlobals2.Colorizer.ObtenercolorFondoBoton
            cmdCadBonos.BackColor = AppGlobals2.Colorizer.ObtenercolorFondoBoton
            cmdGenericos.BackColor = AppGlobals2.Colorizer.ObtenercolorFondoBoton

        Else
            txtUser.Text = ""

            cmdComprar.Enabled = False
            cmdInformes.Enabled = False
            cmdEnvioIndividual.Enabled = True
            cmdPlantillas.Enabled = True
            cmdPromos.Enabled = True
            cmdCitas.Enabled = True
            cmdCumples.Enabled = True
            cmdDeudas.Enabled = True
            cmdCadBonos.Enabled = True
            cmdGenericos.Enabled = True

            cmdComprar.BackColor = Color.LightGray
            cmdInformes.BackColor = Color.LightGray
            cmdEnvioIndividual.BackColor = Color.LightGray
            cmdPlantillas.BackColor = Color.LightGray
            cmdPromos.BackColor = Color.LightGray
            cmdCitas.BackColor = Color.LightGray
            cmdCumples.BackColor = Color.LightGray
            cmdDeudas.BackColor = Color.LightGray
            cmdCadBonos.BackColor = Color.LightGray
            cmdGenericos.BackColor = Color.LightGray

        End If
        AppGlobals2.ShowPanelIfEnabled(Me.Frame4)
        ' These comparisons against upper-case names work because obtenerNombreBD always returns
        ' UCase; the appointment and bonus buttons are shown only for this fixed list of database
        ' names.
        If AppGlobals2.PanelFilter = "TESEMPRE" Or AppGlobals2.PanelFilter = "ALZIRA" Or AppGlobals2.PanelFilter = "CARCAIXENT" Or AppGlobals2.PanelFilter = "XERACO" _
      Or AppGlobals2.PanelFilter = "CULLERA" Or AppGlobals2.PanelFilter = "ENGUERA" Or AppGlobals2.PanelFilter = "AYORA" Or AppGlobals2.PanelFilter = "VILLARREAL" Or AppGlobals2.PanelFilter = "BURJASSOT" Then
            cmdCitas.Visible = True
            cmdCadBonos.Visible = True
        End If

        Dim miTexto As String = My.Resources.txt_NoSMS
        ' Both alternative logos are moved onto picSolver's position, so whichever one is shown
        ' appears in the same place.
        picTpv.Location = picSolver.Location
        picPellarix.Location = picSolver.Location
        ' TPV is tested first, so a name containing both TPV and GRATIS gets the TPV text and
        ' logo.
        If AppGlobals2.PanelFilter.Contains("TPV") Then
            miTexto = My.Resources.txt_sms_tpv
            picTpv.Visible = True

        ElseIf AppGlobals2.PanelFilter.Contains("GRATIS") Then
            miTexto = My.Resources.txt_sms_gratis
            picPellarix.Visible = True
        Else
            picSolver.Visible = True

        End If
        Label6.Text = miTexto
    End Sub
    ''' <summary>
    ''' Removes the title resource text from lblTitulo, ignoring case, lower-cases what remains and
    ''' opens Logos\&lt;rest&gt;.jpg under the startup folder with the shell's default handler. For
    ''' example, a title of the resource text followed by "Centro" opens Logos\centro.jpg. Nothing
    ''' happens if the file is absent.
    ''' </summary>
    Private Sub cargalogo(sender As Object, e As EventArgs)
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\Logos\" & LCase(Replace(lblTitulo.Text, My.Resources.frm_princi_tit, "", 1, -1, CompareMethod.Text)) & ".jpg") Then
            Dim proc As System.Diagnostics.Process
            proc = System.Diagnostics.Process.Start((System.Windows.Forms.Application.StartupPath & "\Logos\" & LCase(Replace(lblTitulo.Text, My.Resources.frm_princi_tit, "", 1, -1, CompareMethod.Text)) & ".jpg"))
        End If
    End Sub
    Private Sub Bandera_Click(sender As Object, e As EventArgs) Handles Bandera.Click

        ' The regional-settings form receives the same shared connection, disk, processor, resizer
        ' and language values.
        Dim frmcon As ConfRegional.frm_Principal = ConfRegional.frm_Principal.Instance(AppGlobals2.Connection, AppGlobals2.MailHost, AppGlobals2.MailUser, AppGlobals2.Resizer, AppGlobals2.MailSender)
        frmcon.Show()
    End Sub

    Private Sub cmdColor_Click(sender As Object, e As EventArgs)
        ' sender is typed as Object, so BackColor is set by late binding; a sender without that
        ' property throws at run time.
        sender.BackColor = AppGlobals2.Colorizer.ObtenerColor_Foco
    End Sub

    Private Sub cmdColorfondo_Click(sender As Object, e As EventArgs)
        sender.BackColor = AppGlobals2.Colorizer.ObtenercolorTextBox
    End Sub


    Private Sub cmdAlta_Click(sender As Object, e As EventArgs) Handles cmdAlta.Click

        Dim p_alta As Point
        ' The point is fr_menu's top-left corner on screen, found by adding the form, frHijo and
        ' fr_menu offsets, plus 3 px. For example, 100 + 10 + 20 gives x = 133. The height runs
        ' from fr_menu's top to the bottom of frHijo.
        p_alta = New Point(Me.Left + Me.frHijo.Left + Me.fr_menu.Left + 3, Me.Top + Me.frHijo.Top + Me.fr_menu.Top)
        Dim _s As Size = Me.fr_menu.Size
        _s.Height = Me.frHijo.Height - fr_menu.Top
        Dim ffrmAlta As New frmAlta(p_alta, _s)
        Dim est As Integer = ffrmAlta.ShowDialog
        ' vbOK matches DialogResult.OK. On OK the form switches to purchase mode and reruns
        ' PantallaInicial, which repeats the button swap.
        If est = vbOK Then
            txtUser.Text = AppGlobals2.LastHistoryText
            cmdCambioRemitente.Location = cmdAlta.Location
            cmdCambioRemitente.Visible = True
            cmdAlta.Visible = False
            btn_compra = True
            PantallaInicial()
        End If


    End Sub
    Private Sub cmdComprar_Click(sender As Object, e As EventArgs) Handles cmdComprar.Click

        ' With And, IsInternetAvailable is called even when btn_compra is False. The purchase
        ' panel takes the menu's place only when both conditions hold.
        If btn_compra And AppGlobals2.IsInternetAvailable() Then
            frCompra.Location = fr_menu.Location
            fr_menu.Visible = False
            frCompra.Visible = True
        Else
            MsgBox(My.Resources.txt_msg_i89, vbOKOnly, My.Resources.txt_msg_sms_externos)
        End If

    End Sub
    Private Sub comprobarConexionDatos()

        ' Loads the last history and last send records from the data connection into AppGlobals2,
        ' where PantallaInicial and the registration dialog read LastHistoryText.
        AppGlobals2.LoadLastHistory(cn)

        AppGlobals2.LoadLastSend(cn)

        ' Both texts must be longer than six characters: seven characters each turns purchase mode
        ' on, six does not.
        If AppGlobals2.LastHistoryText.Length > 6 And AppGlobals2.LastSendText.Length > 6 Then
            btn_compra = True
        End If

    End Sub
    Private Sub cmdInformes_Click(sender As Object, e As EventArgs) Handles cmdInformes.Click
        ' Same placement arithmetic as the registration dialog but offset 10 px. The reports form
        ' is shown modeless through its own Instance.
        Dim p_in As New Point(Me.Left + Me.frHijo.Left + Me.fr_menu.Left + 10, Me.Top + Me.frHijo.Top + Me.fr_menu.Top)
        Dim _s As Size = Me.fr_menu.Size
        _s.Height = Me.frHijo.Height - fr_menu.Top

        Dim frmIn As frmInformes = frmInformes.Instance(p_in, _s)
        frmIn.Show()
    End Sub


    Private Sub cmdCambioRemitente_Click(sender As Object, e As EventArgs) Handles cmdCambioRemitente.Click
        Dim p_in As New Point(Me.Left + Me.frHijo.Left + Me.fr_menu.Left + 5, Me.Top + Me.frHijo.Top + Me.fr_menu.Top)
        Dim _s As Size = Me.fr_menu.Size
        _s.Height = Me.frHijo.Height - fr_menu.Top
        Dim frm_cambio As frmCambioRemitente = frmCambioRemitente.Instance(p_in, _s)
        frm_cambio.Show()
    End Sub

    Private Sub cmdEnvioIndividual_Click(sender As Object, e As EventArgs) Handles cmdEnvioIndividual.Click
        Dim p_in As New Point(Me.Left + Me.frHijo.Left + Me.fr_menu.Left + 5, Me.Top + Me.frHijo.Top + Me.fr_menu.Top)
        Dim _s As Size = Me.fr_menu.Size
        _s.Height = Me.frHijo.Height - fr_menu.Top
        Dim frm_individual As frmEnvioIndividual = frmEnvioIndividual.Instance(p_in, _s)
        ' Unlike reports and sender change, the individual send is shown modally.
        frm_individual.ShowDialog()

    End Sub
    Private Sub cmdPlantillas_Click(sender As Object, e As EventArgs) Handles cmdPlantillas.Click

        Dim frmPlant As frmPlantillas = frmPlantillas.Instance(btn_compra)
        frmPlant.Show()


    End Sub
    Private Sub cmdPromos_Click(sender As Object, e As EventArgs) Handles cmdPromos.Click

        Dim frmProm As frmPromociones = frmPromociones.Instance
        frmProm.Show()
    End Sub
    Private Sub cmdCitas_Click(sender As Object, e As EventArgs) Handles cmdCitas.Click
        Dim frmProm As frmCitas = frmCitas.Instance
        frmProm.Show()
    End Sub
    Private Sub cmdCumples_Click(sender As Object, e As EventArgs) Handles cmdCumples.Click
        ' The monthly report comes ready-made from AppGlobals2, and the button caption is passed
        ' twice to the listing form.
        Dim miconsul As DataSet = AppGlobals2.LoadMonthlyReport()
        Dim frmClPromo As frmListaClientesPromos = frmListaClientesPromos.Instance(cmdCumples.Text, miconsul, cmdCumples.Text, Me.btn_compra)
        Dim resDlg As DialogResult = frmClPromo.ShowDialog()


    End Sub
    Private Sub cmdDeudas_Click(sender As Object, e As EventArgs) Handles cmdDeudas.Click
        Dim dtsDeudas As New DataSet

        ' Every row of F_WEB_CLTES_DDP goes into a table named by the frm_princi_Deudas resource.
        ' The bonus and generic listings reuse that same table name, and the returned row count is
        ' not used.
        Dim miSQL As String = "SELECT * FROM F_WEB_CLTES_DDP"
        Dim dtaClientesDeudas As New OleDb.OleDbDataAdapter(miSQL, AppGlobals2.Connection)
        Dim answer As Integer = dtaClientesDeudas.Fill(dtsDeudas, My.Resources.frm_princi_Deudas)

        ' Creates a new listing form on each click instead of going through Instance.
        Dim frmClPromo As New frmListaClientesPromos(cmdDeudas.Text, dtsDeudas, cmdDeudas.Text, Me.btn_compra)
        Dim resDlg As DialogResult = frmClPromo.ShowDialog()


    End Sub

    Private Sub cmdCadBonos_Click(sender As Object, e As EventArgs) Handles cmdCadBonos.Click
        Dim dtsCadBonos As New DataSet
        ' The pieces are literal SQL with today's date, and today plus 90 days, inserted between
        ' quotes in formatoFecha before String.Concat joins them. The same day is therefore
        ' written month-first or day-first depending on the connection, which must match how the
        ' database reads date literals.
        Dim midsds = {"SELECT T_Datos.fecha_visita_precupa_des,A.CLNT_NOMB,A.CLNT_CODI,A.TCON_NOMB,T_Datos.FECH_CADU, F_RMDM_Ult_Dias('", Format(Now.Date, formatoFecha), "',F_WEB_Bonos.FECH_CADU) AS dias_ultimacita,A.Compras, T_Datos.ficha_pre, A.telefono1 FROM F_WEB_Bonos, (select * from F_WEB_cltes_ddp LEFT JOIN F_RMDM_Ult_Dias('", Format(Now.Date.AddDays(90), formatoFecha), "') B ON F_WEB_cltes_ddp.clnt_codi=B.clnt_codi WHERE B.clnt_codi IS NULL) A, T_Datos WHERE F_WEB_Bonos.FECH_CADU<='", Format(Now.Date, formatoFecha), "' AND F_WEB_Bonos.clnt_codi=A.clnt_codi AND [F_WEB_Bonos].[Activo]=True AND [F_WEB_Bonos].[fech_cadu]>F_RMDM_Ult_Dias('", Format(Now.Date, formatoFecha), "',F_WEB_Bonos.FECH_CADU)-90 GROUP BY T_Datos.fecha_visita_precupa_des, A.CLNT_NOMB, A.CLNT_CODI,A.TCON_NOMB, T_Datos.FECH_CADU, F_RMDM_Ult_Dias('", Format(Now.Date, formatoFecha), "',F_WEB_Bonos.FECH_CADU), A.Compras, T_Datos.ficha_pre, A.telefono1 ORDER BY A.CLNT_CODI;"}
        Dim miConsultaCadBonos As String = String.Concat(midsds)

        Dim dtaClientesCadBonos As New OleDb.OleDbDataAdapter(miConsultaCadBonos, AppGlobals2.Connection)
        Dim answerCadBonos As Integer = dtaClientesCadBonos.Fill(dtsCadBonos, My.Resources.frm_princi_Deudas)

        Dim frmClPromoCadBonos As New frmListaClientesPromos(cmdCadBonos.Text, dtsCadBonos, cmdCadBonos.Text, Me.btn_compra)
        Dim resDlgCadBonos As DialogResult = frmClPromoCadBonos.ShowDialog()
    End Sub
    Private Sub cmdGenericos_Click(sender As Object, e As EventArgs) Handles cmdGenericos.Click
        Dim dtsCadGenericos As New DataSet

        ' The generic listing takes every client row from the same view, with its mail and phone
        ' columns.
        Dim miConsultaGenericos As String = "SELECT a.ficha_pre, a.clnt_nomb, a.clnt_mail1, a.tcon_nomb, a.clnt_codi, a.clnt_mail2, a.telefono1 " &
        "FROM F_WEB_cltes_ddp a;"

        Dim dtaClientesGenericos As New OleDb.OleDbDataAdapter(miConsultaGenericos, AppGlobals2.Connection)
        Dim answerGenericos As Integer = dtaClientesGenericos.Fill(dtsCadGenericos, My.Resources.frm_princi_Deudas)
        Dim frmClPromoGenericos As New frmListaClientesPromos(cmdGenericos.Text, dtsCadGenericos, cmdGenericos.Text, Me.btn_compra)
        Dim resDlgBonos As DialogResult = frmClPromoGenericos.ShowDialog()

    End Sub

    ''' <summary>
    ''' The purchase page follows the same TPV-before-GRATIS priority as PantallaInicial and opens
    ''' in the default browser.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim url As String = "https://sms.example/comprar"
        If AppGlobals2.PanelFilter.Contains("TPV") Then
            url = "https://sms.example/comprar-tpv"
        ElseIf AppGlobals2.PanelFilter.Contains("GRATIS") Then
            url = "https://sms.example/comprar-gratis"
        End If
        Dim proc As System.Diagnostics.Process = System.Diagnostics.Process.Start(url)
    End Sub

    Private Sub frmPrincipal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmP = Nothing
    End Sub

    Private Sub cmdAsistenteIA_Click(sender As Object, e As EventArgs) Handles cmdAsistenteIA.Click
        Dim url As String = System.Windows.Forms.Application.StartupPath + "\ChatBot_IA.exe"

        ' Does nothing when ChatBot_IA.exe is not in the startup folder. Otherwise every running
        ' process with that name is killed and waited for, and errors such as one that already
        ' exited are swallowed.
        If System.IO.File.Exists(url) Then
            Dim appToExecute As String = "ChatBot_IA"
            Dim prc() As Process = Process.GetProcessesByName(appToExecute)

            For Each pr As Process In prc
                Try
                    pr.Kill()
                    pr.WaitForExit()
                Catch exp As Exception
                End Try
            Next
            ' A pause of 1.5 seconds after the kills, before a fresh copy is started with empty
            ' arguments.
            Threading.Thread.Sleep(1500)

            Dim miargumento As String = ""
            Dim myProcess As New Process()
            myProcess.StartInfo.FileName = url
            myProcess.StartInfo.Arguments = miargumento
            myProcess.Start()

        End If
    End Sub

    Private Sub ImagenTitulo_Click(sender As Object, e As EventArgs) Handles ImagenTitulo.Click
        ' Shows the executing assembly's name when the title image is clicked.
        lblDll.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        lblDll.Visible = True
    End Sub

    ''' <summary>
    ''' Creates the form only when none exists. Otherwise it activates and returns the existing one,
    ''' ignoring every argument passed.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String, Optional ByVal _codcliente As Long = -1, Optional ByVal _mensaje As String = "") As frmPrincipal
        Get
            If frmP Is Nothing Then
                frmP = New frmPrincipal(conexion, disco, proc, tamaño, idiomaTrad, _codcliente, _mensaje)
            Else
                frmP.Activate()
            End If
            Return frmP
        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent must come first so the controls exist. The Colorizer is keyed by
    ''' assembly name, "_" and type name; the form is then scaled from its designer size to the
    ''' Resizer's stored dimensions, and that size becomes the baseline.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        AppGlobals2.Colorizer = New Utilidades.Colorear(AppGlobals2.Connection, AppGlobals2.MailHost, AppGlobals2.MailUser, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "_" & Me.GetType().ToString())
        AppGlobals2.Colorizer.ColorearFormulario(Me)
        ' ObtenerDimensiones fills l_width and l_height by reference, and they are used at once as
        ' the target size.
        AppGlobals2.Resizer.ObtenerDimensiones(l_width, l_height)
        AppGlobals2.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, l_width, l_height, False)
        l_width = Me.Width
        l_height = Me.Height
        Traducir()
        AppGlobals2.SecondaryColor = AppGlobals2.Colorizer.Obtenercolorletra
        ' PrimaryColor is captured only after ColorearFormulario, so it reflects the applied
        ' colour scheme.
        AppGlobals2.PrimaryColor = cmd_Salir.FlatAppearance.BorderColor
        ' Set after colouring so the scheme does not override the red text.
        txtUser.ForeColor = Color.Red
    End Sub

    Private Sub Traducir()
        ' Translation runs only for languages other than "Castellano", and the Idiomas object is
        ' kept in AppGlobals2.
        If AppGlobals2.MailSender <> "Castellano" Then
            AppGlobals2.Language = New Utilidades.Idiomas()
            AppGlobals2.Language.TraducirFormulario(AppGlobals2.Connection, Me)
        End If
    End Sub

    Public Sub AbroConexionInformes()
        ' Builds, but does not open, a Jet connection to Configuracion.mdb in the startup folder.
        Dim strConexion As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + System.Windows.Forms.Application.StartupPath + "\Configuracion.mdb"
        AppGlobals2.SecondaryConnection = New OleDb.OleDbConnection(strConexion)
    End Sub

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Both outputs are reset first, so an empty T_Config leaves them as empty strings. Only
        ' the first row is read, and the connection is closed in Finally even if the query throws.
        disco = ""
        procesador = ""
        Dim strConexion As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + System.Windows.Forms.Application.StartupPath + "\Configuracion.mdb"
        Dim conConfig As New OleDb.OleDbConnection(strConexion)
        conConfig.Open()
        Try
            Dim cnConfig As New ConexionBD(conConfig)
            Dim dtrConfig As DataTableReader = cnConfig.ConsultaBD_DataTableReader("SELECT disco, procesador FROM T_Config")
            If dtrConfig.Read Then
                disco = dtrConfig("disco")
                procesador = dtrConfig("procesador")
            End If
        Finally
            conConfig.Close()
        End Try
    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""
        ' Takes the data source's file name up to its first dot: ...\Centro.Norte.mdb gives
        ' "Centro", which is returned as "CENTRO".
        nombre = Split(System.IO.Path.GetFileName(AppGlobals2.Connection.DataSource), ".")(0)
        ' For textos.mdb or solver.mdb connections the connection's Database property is used
        ' instead of the file name.
        If LCase(cn._conexion.ConnectionString).Contains("textos.mdb") Or LCase(cn._conexion.ConnectionString).Contains("solver.mdb") Then nombre = AppGlobals2.Connection.Database
        Return UCase(nombre)
    End Function

    Private Sub frmPrincipal_ResizeBegin(sender As Object, e As EventArgs) Handles MyBase.ResizeBegin
        ' Records the size at the start of a drag as the baseline to scale from.
        l_width = Me.Width
        l_height = Me.Height
    End Sub

    Private Sub frmPrincipal_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd

        Dim widthAct As Double = Me.Width
        Dim HeightAct As Double = Me.Height

        ' Puts the form back to the starting size so the Resizer can scale controls from old to
        ' new, then stores the result as the new baseline.
        Me.Width = l_width
        Me.Height = l_height
        AppGlobals2.Resizer.CambiarTamaño(Me, l_width, l_height, widthAct, HeightAct, False)

        l_width = Me.Width
        l_height = Me.Height
    End Sub

    ''' <summary>
    ''' Only in Normal state, so minimising or maximising does not rescale the controls. The form is
    ''' put back to the stored size so the Resizer can scale from old to new, and the new size then
    ''' becomes the baseline. Before lanzarPrincipal stores that size (l_width 0) there is none to go back to, and the resizes that
    ''' the Resizer itself makes while scaling are not scaled again.
    ''' </summary>
    Private Sub frmPrincipal_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Static enCurso As Boolean
        If Me.WindowState = FormWindowState.Normal AndAlso l_width > 0 AndAlso Not enCurso Then
            enCurso = True
            Dim widthAct As Double = Me.Width
            Dim HeightAct As Double = Me.Height

            Me.Width = l_width
            Me.Height = l_height
            AppGlobals2.Resizer.CambiarTamaño(Me, l_width, l_height, widthAct, HeightAct, False)

            l_width = Me.Width
            l_height = Me.Height
            enCurso = False
        End If
    End Sub

    Private Sub fr_Zoom1_Click(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        AppGlobals2.Resizer.ReducirResolucion(Me)
    End Sub

    Private Sub fr_Zoom2_Click(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        ' Advances the colour index and recolours the whole form; the red user text is set again,
        ' as in lanzarPrincipal.
        AppGlobals2.Colorizer.AumentarIndicecol()
        AppGlobals2.Colorizer.ColorearFormulario(Me)
        txtUser.ForeColor = Color.Red
    End Sub

    Private Sub fr_Zoom3_Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click

    End Sub

    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        ' One-shot timer: it disables itself on the first tick, then makes Frame4 end one pixel
        ' above lbIdiomas.
        tmrIdiomas.Enabled = False
        Frame4.Height = lbIdiomas.Top - 1
    End Sub
End Class
