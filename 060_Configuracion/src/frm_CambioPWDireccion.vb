' Drives a password-change dialog that also records a birth date and mother's surname, and can
' later check them to show a forgotten password again. Construction stores the connection and
' paths, builds the controls, sizes, colours and translates the form. Load then wraps the
' connection in connBD, which the table reads and writes use, and loads the migration state and
' the initial document-type setting. The user moves through panels: Panel1 checks the old and new
' passwords, Panel2 takes the date and surname, then Panel3 confirms a saved change or Panel4
' shows the recovered password. Instance and FormClosing share the controlador field so repeated
' Instance calls reuse the open form, and Option Compare Text makes String = comparisons here
' ignore case.
Option Compare Text

Public Class frm_CambioPWDireccion
    Dim conexion, conexionInfo As OleDb.OleDbConnection
    Dim tamaño As Utilidades.Redimensionar
    Dim colores As Utilidades.Colorear
    Dim vInicio As New Utilidades.VariablesIniciales
    Dim disco, proc As String
    Dim sWidth, sHeight As Double
    Dim ficheroTraduccion As String 'Fichero de donde cogemos los elementos para traducir
    Dim rutaImgTitulo As String
    Dim idiomaTraduccion As String
    Dim idiomas As Utilidades.Idiomas
    ''' <summary>
    ''' Single form handed out by Instance; FormClosing sets it back to Nothing so the next Instance
    ''' call builds a fresh form instead of activating a closed one.
    ''' </summary>
    Shared controlador As frm_CambioPWDireccion
    ''' <summary>
    ''' True puts the form in recovery mode: PantallaInicial opens straight on Panel2 and
    ''' cmdAceptarFin checks the answers instead of saving them. Set by the six-argument constructor
    ''' or by cmdRecuerdaPW.
    ''' </summary>
    Dim recordando As Boolean = False
    Private connBD As Utilidades.ConexionBD
    ''' <summary>
    ''' Filled by CargarDatosMigracion together with datoMigracion.
    ''' </summary>
    Dim migracionFin As Boolean = False
    Dim datoMigracion As String = ""
    ''' <summary>
    ''' Starts from MVariables.solicitud and is overwritten by CargarDatosIniciales only when
    ''' Configuracion_Inicial has a row for this disco and proc.
    ''' </summary>
    Dim idTipoDocumento As Long = MVariables.solicitud '(1-> DNI 2-> EXTRANJERIA 3->PASAPORTE y sino sellecciona)
    Dim nombreRazonSocial As String = ""

    ''' <summary>
    ''' Order matters: conexion must be set before obtenerNombreBD and lanzarPrincipal read it, and
    ''' lanzarPrincipal creates the controls that TraducirFormulario then translates. Translation is
    ''' skipped when idiomaTrad equals QUEUE_XML_COD. The tamaño argument is stored, but
    ''' lanzarPrincipal replaces it with a new Redimensionar.
    ''' </summary>
    Sub New(conexion As OleDb.OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String)
        ficheroTraduccion = idiomaTrad
        Me.conexion = conexion
        Me.disco = disco
        Me.proc = proc
        rutaImgTitulo = Me.disco & Me.proc

        'conexion a la bbdd de información
        Me.tamaño = tamaño

        AbroConexionInformes()
        Me.idiomaTraduccion = obtenerNombreBD()

        lanzarPrincipal()
        If ficheroTraduccion <> QUEUE_XML_COD Then
            Me.idiomas = New Utilidades.Idiomas
            idiomas.TraducirFormulario(conexion, Me)
        End If

    End Sub

    ''' <summary>
    ''' Same steps as the five-argument constructor, but recordando is set first so PantallaInicial
    ''' opens in recovery mode.
    ''' </summary>
    Sub New(conexion As OleDb.OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String, _recordando As Boolean)
        ficheroTraduccion = idiomaTrad
        recordando = _recordando
        Me.conexion = conexion
        Me.disco = disco
        Me.proc = proc
        rutaImgTitulo = Me.disco & Me.proc

        'conexion a la bbdd de información
        Me.tamaño = tamaño

        AbroConexionInformes()
        Me.idiomaTraduccion = obtenerNombreBD()

        lanzarPrincipal()
        If ficheroTraduccion <> QUEUE_XML_COD Then
            Me.idiomas = New Utilidades.Idiomas
            idiomas.TraducirFormulario(conexion, Me)
        End If

    End Sub

    ''' <summary>
    ''' Uses the five-argument constructor, so a form built here never starts in recovery mode; when
    ''' a form already exists it is only activated and the arguments passed now are ignored.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As OleDb.OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String) As frm_CambioPWDireccion
        Get
            If controlador Is Nothing Then
                controlador = New frm_CambioPWDireccion(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                controlador.Activate()
            End If
            Return controlador
        End Get
    End Property

    ''' <summary>
    ''' Only builds the connection to the reports database under the start folder; it is not opened
    ''' here.
    ''' </summary>
    Sub AbroConexionInformes()
        Dim Conn As String
        Conn = MVariables.ProveedorAccess & System.Windows.Forms.Application.StartupPath & MVariables.Fichero_informes
        conexionInfo = New OleDb.OleDbConnection(Conn)

    End Sub


    ''' <summary>
    ''' Lets the user pick a database file; when the path is longer than MVariables.longitudAcces
    ''' and the file opens, the new connection replaces conexion. A connection that fails to open is
    ''' disposed and the error shown, leaving conexion as it was.
    ''' </summary>
    Private Sub AbrirFrom_Acces()
        Dim selOpcion As System.Windows.Forms.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        selOpcion.Title = My.Resources.recursosGenerales.OpenFrom_Acces
        selOpcion.InitialDirectory = System.Windows.Forms.Application.StartupPath
        selOpcion.Filter = My.Resources.recursosGenerales.filtroSelecFich
        selOpcion.FilterIndex = 1
        selOpcion.RestoreDirectory = True
        If selOpcion.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                'Recupera el archivo selecciado
                Dim fichero As String = selOpcion.FileName
                Dim Conn As String

                If fichero.Length > MVariables.longitudAcces Then
                    Conn = MVariables.ProveedorAccess & fichero
                    Dim nuevaConexion As New OleDb.OleDbConnection(Conn)
                    Try
                        'Abre la conexión al fichero
                        nuevaConexion.Open()
                        conexion = nuevaConexion
                    Catch ex As Exception
                        nuevaConexion.Dispose()
                        Dim rslt As DialogResult = MessageBox.Show(My.Resources.recursosGenerales.errorAbrirDocumento & ex.Message)
                    End Try
                End If

            Catch exc As Exception
                Dim rslt As DialogResult = MessageBox.Show(My.Resources.recursosGenerales.errorAbrirDocumento & exc.Message)
            End Try
        Else
        End If
    End Sub

    ''' <summary>
    ''' InitializeComponent runs first so the controls exist before they are coloured and scaled.
    ''' Colorear receives a key made of the assembly name, a dot and the form's type name.
    ''' </summary>
    Sub lanzarPrincipal()
        InitializeComponent()

        'Iniciaiza y asigna el tamaño de los controles 
        tamaño = New Utilidades.Redimensionar(conexion, disco, proc)


        'Inicializa los colores de los fondos de los formularios
        colores = New Utilidades.Colorear(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        colores.ColorearFormulario(Me)


        ' CambiarTamaño then scales from the designer size to the sWidth and sHeight values left
        ' after ObtenerDimensiones; the resulting size becomes the base for later resizes.
        tamaño.ObtenerDimensiones(sWidth, sHeight)

        'Cargo las medidas iniciales de la pantalla
        tamaño.CambiarTamaño(Me, Me.Width, Me.Height, sWidth, sHeight, False)
        sWidth = Me.Width
        sHeight = Me.Height
        redimensionando = False
    End Sub

    ''' <summary>
    ''' Returns the database name in upper case. For a file such as C:\datos\Empresa.Demo.mdb it
    ''' takes the file name and keeps the part before the first dot, giving EMPRESA.
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim nombreBD As String = ""

        nombreBD = Split(System.IO.Path.GetFileName(conexion.DataSource), ".")(0)
        ' Server-style strings (containing "data source" or "userid") that name no .mdb or .accdb
        ' file use the Database property instead; Access strings also contain "data source", so
        ' the extension test keeps them on the file name.
        If (LCase(conexion.ConnectionString).Contains("data source") = True Or LCase(conexion.ConnectionString).Contains("userid") = True) And Not (LCase(conexion.ConnectionString).Contains(".mdb") Or LCase(conexion.ConnectionString).Contains(".accdb")) Then
            nombreBD = conexion.Database
        End If

        ' Upper case lets PantallaInicial find DEMO with the case-sensitive String.Contains.
        Return UCase(nombreBD)
    End Function


    ''' <summary>
    ''' Records the size at the start of a drag so ResizeEnd can scale from it.
    ''' </summary>
    Private Sub frm_CambioPWDireccion_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        sWidth = Me.Width
        sHeight = Me.Height
    End Sub

    ''' <summary>
    ''' Puts the form back to its pre-drag size and lets CambiarTamaño scale the controls from that
    ''' size to the dragged one, e.g. from 800x600 to 1000x750, then stores the new size as the next
    ''' base.
    ''' </summary>
    Private Sub frm_CambioPWDireccion_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim Anchura As Double = Me.Width
        Dim Altura As Double = Me.Height
        Me.Width = sWidth
        Me.Height = sHeight
        tamaño.CambiarTamaño(Me, sWidth, sHeight, Anchura, Altura, False)
        sWidth = Me.Width
        sHeight = Me.Height
    End Sub


    ' Cambiar aquí el tamaño vuelve a lanzar Resize: sin la marca, bajo Mono se llama a sí mismo sin fin; tampoco actúa
    ' mientras lanzarPrincipal da a la ventana su tamaño inicial.
    Private redimensionando As Boolean = True
    Private Sub Me_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Only acts in Normal state, so minimising or maximising does not rescale the controls
        ' here.
        If Me.WindowState = FormWindowState.Normal And Not redimensionando Then
            redimensionando = True
            Dim Anchura As Double = Me.Width
            Dim Altura As Double = Me.Height
            Me.Width = sWidth
            Me.Height = sHeight
            tamaño.CambiarTamaño(Me, sWidth, sHeight, Anchura, Altura, False)
            sWidth = Me.Width
            sHeight = Me.Height
            redimensionando = False
        End If
    End Sub

    Private Sub fr_Zoom1_Click(sender As System.Object, e As System.EventArgs) Handles fr_Zoom1.Click
        tamaño.ReducirResolucion(Me)
    End Sub


    ''' <summary>
    ''' Each fr_Zoom control and Bandera shows its matching info label while the pointer is over it
    ''' and hides it on leave.
    ''' </summary>
    Private Sub LblInfo_Zoom1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub

    Private Sub LblInfo_Zoom1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub


    Private Sub LblInfo_Zoom2_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub LblInfo_Zoom2_MouseLeave(sender As System.Object, e As System.EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub


    Private Sub LblInfo_Zoom3_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub LblInfo_Zoom3_MouseLeave(sender As System.Object, e As System.EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub

    Private Sub LblInfo_Zoom4_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub LblInfo_Zoom4_MouseLeave(sender As System.Object, e As System.EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub


    Private Sub fr_Zoom4_Click(sender As System.Object, e As System.EventArgs) Handles fr_Zoom4.Click
    End Sub


    Private Sub lblInfo_bandera_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub lblInfo_bandera_MouseLeave(sender As System.Object, e As System.EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub

    Private Sub fr_Zoom2_Click(sender As System.Object, e As System.EventArgs) Handles fr_Zoom2.Click
        ' Advances the colour scheme index, then repaints the form with it.
        colores.AumentarIndicecol()
        colores.ColorearFormulario(Me)
    End Sub

    Private Sub fr_Zoom3_Click(sender As System.Object, e As System.EventArgs) Handles fr_Zoom3.Click

    End Sub

    ''' <summary>
    ''' One-shot: disables itself on the first tick, then sets Frame4's height so it ends 55 above
    ''' the top of lbIdiomas.
    ''' </summary>
    Private Sub tmrIdiomas_Tick(sender As System.Object, e As System.EventArgs) Handles tmrIdiomas.Tick
        tmrIdiomas.Enabled = False
        Frame4.Height = lbIdiomas.Top - 55
    End Sub


    ''' <summary>
    ''' Reads disco and processor from the reports database through its own connection, independent
    ''' of connBD.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""

        Dim Conn As String = MVariables.ProveedorAccess & System.Windows.Forms.Application.StartupPath & MVariables.Fichero_informes
        Dim conInfoLocal As New OleDb.OleDbConnection(Conn)
        ' Opened before the Try, so a failure to open propagates with nothing to close; once open,
        ' Finally closes it even if the query throws.
        conInfoLocal.Open()

        Try
            Dim objConsulta As New Utilidades.ConexionBD(conInfoLocal)
            Dim reg As DataTableReader = objConsulta.ConsultaBD_DataTableReader("Select * From Procesador_disco ;")
            ' Only the first row is used; no rows leaves both outputs empty.
            If reg.Read Then
                disco = reg("disco")
                procesador = reg("Procesador")
            End If


            reg.Close()
        Finally
            conInfoLocal.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only the first Migracion row counts. No row, or a null or empty EstadoMigracion, leaves
    ''' migracionFin False and datoMigracion empty; "S" or "M" sets migracionFin True and copies
    ''' DatoMigracion; any other value keeps the reset values from the first two lines.
    ''' </summary>
    Public Sub CargarDatosMigracion()
        datoMigracion = ""
        migracionFin = False
        Dim reg As DataTableReader = connBD.ConsultaBD_DataTableReader("select * from Migracion")
        If reg.Read Then
            If IsDBNull(reg("EstadoMigracion")) Then
                migracionFin = False
                datoMigracion = ""
            Else
                If reg("EstadoMigracion") = "" Then
                    migracionFin = False
                    datoMigracion = ""
                End If
                If reg("EstadoMigracion") = "S" Then
                    migracionFin = True
                    datoMigracion = reg("DatoMigracion")
                End If
                If reg("EstadoMigracion") = "M" Then
                    migracionFin = True
                    datoMigracion = reg("DatoMigracion")
                End If
            End If
        End If
        reg.Close()
    End Sub

    Private Sub cmd_Salir_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click, cmd_Salir.Click, cmdCancelar2.Click
        Close()
    End Sub

    Private Sub frm_CambioPWDireccion_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        controlador = Nothing
    End Sub

    ''' <summary>
    ''' connBD must exist before PantallaInicial, whose loaders query through it; it wraps conexion
    ''' as it stands at Load.
    ''' </summary>
    Private Sub frm_CambioPWDireccion_Load(sender As Object, e As EventArgs) Handles Me.Load
        connBD = New Utilidades.ConexionBD(conexion)
        PantallaInicial()
    End Sub

    Public Sub PantallaInicial()
        CargarDatosMigracion()
        CargarDatosIniciales()
        ' The year spinner cannot pass the current year; impossible day and month combinations are
        ' caught later when cmdAceptarFin builds the Date.
        numAnyo.Maximum = Date.Now.Year
        ' Recovery mode moves Panel2 and the second title into the places of Panel1 and the first
        ' title, and hides the recover button.
        If recordando Then
            lblTitulo2.Location = lblTitulo.Location
            lblTitulo.Visible = False
            lblTitulo2.Visible = True
            cmdRecuerdaPW.Visible = False
            Panel2.Location = Panel1.Location
            Panel1.Visible = False
            Panel2.Visible = True
        End If
        ' Databases whose name contains DEMO hide Frame4.
        If idiomaTraduccion.Contains("DEMO") Then Frame4.Visible = False
    End Sub

    Public Sub CargarDatosIniciales()
        ' codigo is disco followed by proc; single quotes are doubled, e.g. a'b becomes a''b, so
        ' the value stays one SQL literal.
        Dim reg As DataTableReader = connBD.ConsultaBD_DataTableReader("select * from Configuracion_Inicial where codigo = '" & Replace(rutaImgTitulo, "'", "''") & "'")
        ' With no matching row the default from MVariables.solicitud stays.
        If reg.Read Then idTipoDocumento = reg("idTipoDocumento")
        reg.Close()
    End Sub

    Private Sub cmd_Ayuda_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Ayuda.Click
        ' The manual path is the start folder, the R_Manual resource, the title with the manual
        ' resource text removed and lower-cased, and the PDF extension; it is opened only if the
        ' file exists.
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & My.Resources.recursosGenerales.R_Manual & LCase(Replace(lblTitulo.Text, My.Resources.recursosGenerales.manual, "")) & My.Resources.sExtensionPDF) Then
            System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath & My.Resources.recursosGenerales.R_Manual & LCase(Replace(lblTitulo.Text, My.Resources.recursosGenerales.manual, "")) & My.Resources.sExtensionPDF)

        End If
    End Sub

    Private Sub Bandera_Click(sender As System.Object, e As System.EventArgs) Handles Bandera.Click
        ' Opens the regional settings form through its own Instance, passing this form's
        ' connection, paths and translation file.
        Dim frI As ConfRegional.frm_Principal = ConfRegional.frm_Principal.Instance(conexion, disco, proc, tamaño, ficheroTraduccion)
        frI.Show()
    End Sub

    Private Sub AbrirDimensiones_Pantalla()
        txtPWAnt.Text = ""
    End Sub



    'Color de la caja de texto al ganar el foco
    Private Sub Code_GotFocus(sender As Object, e As System.EventArgs) Handles txtPWAnt.GotFocus, txtPwNueva.GotFocus, txtPwConf.GotFocus, txtApellidoMadre.GotFocus
        ' sender is late-bound, so each listed TextBox gets its BackColor set without a cast.
        sender.BackColor = colores.ObtenerColor_Foco
    End Sub

    Private Sub Code_LostFocus(sender As Object, e As System.EventArgs) Handles txtPWAnt.LostFocus, txtPwNueva.LostFocus, txtPwConf.LostFocus, txtApellidoMadre.LostFocus
        sender.BackColor = colores.ObtenercolorTextBox
    End Sub


    ''' <summary>
    ''' First step: the old password must equal ObtenerPasswd() and the two new entries must match,
    ''' under Option Compare Text so Abc equals abc; only then is Panel2 shown. Nothing is saved
    ''' here; cmdAceptarFin writes the new password.
    ''' </summary>
    Private Sub CmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        If txtPWAnt.Text = ObtenerPasswd() Then
            If txtPwNueva.Text = txtPwConf.Text Then
                Panel2.Location = Panel1.Location
                Panel1.Visible = False
                Panel2.Visible = True
            Else
                Dim rslt As MsgBoxResult = MsgBox(My.Resources.recursosGenerales.cambioPasswd, MsgBoxStyle.OkOnly, My.Resources.recursosGenerales.mBCEstadoLocal)
                txtPwNueva.Text = ""
                txtPwConf.Text = ""
                txtPwNueva.Focus()
            End If
        Else
            Dim rslt As MsgBoxResult = MsgBox(My.Resources.recursosGenerales.passwdIncorrecto, MsgBoxStyle.OkOnly, My.Resources.recursosGenerales.mBCEstadoLocal)
            txtPWAnt.Text = ""
            txtPwNueva.Text = ""
            txtPwConf.Text = ""

            txtPWAnt.Focus()
        End If

    End Sub

    Private Sub cmdAceptarFin_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptarFin.Click

        'comprobamos si la fecha es correcta
        Dim fechaOK As Boolean = True
        Dim fechaNac As Date = Date.Now
        Try
            ' New Date throws on impossible combinations such as day 31 in April, which is how
            ' invalid dates reach the Catch and leave fechaOK False.
            fechaNac = New Date(Convert.ToInt32(numAnyo.Value), Convert.ToInt32(numMes.Value), Convert.ToInt32(numDia.Value))
        Catch ex As Exception
            fechaOK = False
            Dim rslt As MsgBoxResult = MsgBox(My.Resources.recursosGenerales.fechaIncorrecta, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
        End Try

        'Controlamos en FechaOK y comprobamos q se ha metido un apellido
        If fechaOK = True Then
            ' The surname must be strictly longer than MVariables.longitudMinNombre.
            If txtApellidoMadre.Text.Length > MVariables.longitudMinNombre Then
                If recordando Then
                    ' Recovery: the answers are compared with the stored ones; a match reveals the
                    ' current password on Panel4, a mismatch shows panelError next to Label9.
                    If validacionAd(Format(fechaNac, My.Resources.FormatoFechaCorto), txtApellidoMadre.Text) Then

                        Panel4.Location = Panel1.Location
                        Panel1.Visible = False
                        Panel2.Visible = False
                        Panel3.Visible = False
                        Panel4.Visible = True
                        cmdRecuerdaPW.Visible = False
                        txtPWRecordatorio.Text = ObtenerPasswd()
                    Else
                        panelError.Top = Label9.Top
                        panelError.Left = MVariables.poslabelError
                        panelError.Visible = True
                    End If
                Else
                    ' Change path: the password is written first, then the birth date and surname,
                    ' formatted with the same FormatoFechaCorto that validacionAd compares against
                    ' later.
                    CambiaPasswd()
                    InsertaDatosDireccion(Format(fechaNac, My.Resources.FormatoFechaCorto), txtApellidoMadre.Text)
                    Panel3.Location = Panel1.Location
                    Panel1.Visible = False
                    Panel2.Visible = False
                    Panel3.Visible = True
                End If
            Else
                Dim rslt As MsgBoxResult = MsgBox(My.Resources.recursosGenerales.nombreDemasiadoCorto, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    'Cambio la contraseña de acceso al programa.
    Private Sub CambiaPasswd()
        ' Any row in gri_semillas sends the new password through Update_BD_Local on semillas with
        ' an empty condition; no row inserts one semillas row instead.
        Dim sSQL As String = "select * from gri_semillas"
        Dim reg As DataTableReader
        reg = connBD.ConsultaBD_DataTableReader(sSQL)
        ' Double quotes are doubled because the value is written inside double quotes, e.g. ab"c
        ' becomes ab""c.
        Dim passwdSQL As String = Replace(txtPwNueva.Text, ChrW(34), ChrW(34) & ChrW(34))

        If reg.Read Then

            Dim sOrden As String = "update semillas set passwd =" & ChrW(34) & passwdSQL & ChrW(34)
            Dim condicion As String = ""
            connBD.Update_BD_Local(NOMBRE_TABLA_LOCAL_SEMILLAS, sOrden, "", False, condicion, MVariables.grabarEnCola, "", "", "", -1)
        Else
            'Insertamos en las tablas
            Dim resultado As Integer = connBD.GrabacionBD("insert into semillas (passwd) values (" & ChrW(34) & passwdSQL & ChrW(34) & ")")

        End If
        reg.Close()

    End Sub


    ''' <summary>
    ''' Stores the recovery answers: with a row in changePW it is updated through Update_BD_Local
    ''' with an empty condition, otherwise one row is inserted; quotes in the surname are doubled as
    ''' in CambiaPasswd.
    ''' </summary>
    Private Sub InsertaDatosDireccion(ByVal fechaNacimiento As String, ByVal apelldioMadre As String)

        Dim sSQL As String = "select * from changePW"
        Dim reg As DataTableReader
        reg = connBD.ConsultaBD_DataTableReader(sSQL)
        Dim apellidoSQL As String = Replace(apelldioMadre, ChrW(34), ChrW(34) & ChrW(34))

        If reg.Read Then

            Dim sOrden As String = "update changePW set fechaNacimiento =" & ChrW(34) & fechaNacimiento & ChrW(34)
            sOrden = sOrden & ", apellidoMadre=" & ChrW(34) & apellidoSQL & ChrW(34)

            Dim condicion As String = ""
            connBD.Update_BD_Local(NOMBRE_TABLA_LOCAL_CAMBIAPW, sOrden, "", False, condicion, MVariables.grabarEnCola, "", "", "", -1)
        Else
            'Insertamos en las tablas
            Dim resultado As Integer = connBD.GrabacionBD("insert into changepw (fechaNacimiento,apellidoMadre) values (" & ChrW(34) & fechaNacimiento & ChrW(34) & ", " & ChrW(34) & apellidoSQL & ChrW(34) & ")")

        End If
        reg.Close()
    End Sub


    Private Sub txtPWAnt_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPWAnt.TextChanged

    End Sub


    ''' <summary>
    ''' Switches to recovery mode mid-dialog, so the next cmdAceptarFin checks the answers instead
    ''' of saving them.
    ''' </summary>
    Private Sub cmdRecuerdaPW_Click(sender As System.Object, e As System.EventArgs) Handles cmdRecuerdaPW.Click
        recordando = True
        Panel2.Location = Panel1.Location
        Panel1.Visible = False
        Panel2.Visible = True
    End Sub

    ''' <summary>
    ''' Returns True only when changePW has a row whose stored date and surname match the given
    ''' ones; an empty table gives False.
    ''' </summary>
    Private Function validacionAd(ByVal fechaNacimiento As String, ByVal apelldioMadre As String) As Boolean
        Dim resultado As Boolean = False
        Dim sSQL As String = "select * from changePW"
        Dim reg As DataTableReader
        reg = connBD.ConsultaBD_DataTableReader(sSQL)
        If reg.Read Then

            'Comprobamos la fecha de nacimiento y el apellido
            If reg("fechaNacimiento") = fechaNacimiento And LCase(reg("apellidoMadre").ToString) = LCase(apelldioMadre) Then
                resultado = True
            End If
        Else
            resultado = False
        End If
        reg.Close()

        Return resultado
    End Function


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Hides the error panel so the user can retry the answers.
        panelError.Visible = False

    End Sub

End Class
