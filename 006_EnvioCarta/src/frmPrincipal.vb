' Main window of the mail-credit module, built either from a caller's open OleDb connection and
' licence values or, with no arguments, from disk and processor values in Licencia.mdb and the
' helper's default connection. Both constructors set up the shared helpers, derive the upper-cased
' database name and then call lanzarPrincipal, which builds the controls and needs colorear and
' redimensionar already set. On Load, PantallaInicial reads Configuracion through CargarDatos; a
' row there sets licencia and enables the feature buttons, each opening another form with the same
' connection, size and licence values. The shared instancia with the Instance property lets
' callers reuse one window, and btnActualizar refreshes the credit count from a web service into
' Configuracion.
Imports EnvioCarta.ServicioCorreosWCF
Imports LineaHorizontal
Imports System.Data.OleDb
Imports System.IO
Imports System.ServiceModel

Public Class frmPrincipal

    'Licencia
    Private licencia As Boolean = False
    'Base de datos
    Dim objConexion As UtilidadesNet.ConexionNet 'Abrir
    ''' <summary>
    ''' Connection handed to every child form opened here; obtenerNombreBD reads its DataSource and
    ''' ConnectionString, so it must be assigned before that call.
    ''' </summary>
    Dim miConexion As OleDb.OleDbConnection  'consultas
    ''' <summary>
    ''' Built by AbroConexionInformes but not opened there; its Data Source is the relative path
    ''' Informes.mdb.
    ''' </summary>
    Dim conexionInformes As OleDbConnection
    Dim redimensionar As UtilidadesNet.RedimensionarNet
    Dim colorear As UtilidadesNet.ColorearNet

    ''' <summary>
    ''' Licence values passed to every helper and child form; the parameterless constructor fills
    ''' them from Licencia.mdb.
    ''' </summary>
    Private miDisco As String, miProcesador As String
    ''' <summary>
    ''' Set in lanzarPrincipal, first from redimensionar and then overwritten with the form's final
    ''' width and height, which is what child forms receive.
    ''' </summary>
    Private ancho As Double, alto As Double
    'Traducir el formulario
    Dim idiomaTraducir As String
    'Disco y procesador
    Dim discoProcesador As String
    Dim nombreBD As String
    'Objeto para traducir
    Dim traductor As UtilidadesNet.IdiomasNet

    Dim colorFondo As Drawing.Color
    Dim colorLetra As Drawing.Color

#Region "Declaraciones"
    ''' <summary>
    ''' Window cached by Instance; the exit button and FormClosing set it back to Nothing so the
    ''' next Instance call builds a new form instead of activating a closed one.
    ''' </summary>
    Private Shared instancia As frmPrincipal

    ''' <summary>
    ''' Order matters: ColorearNet and RedimensionarNet take miDisco and miProcesador, so those are
    ''' assigned first, and both helpers must exist before lanzarPrincipal uses them.
    ''' </summary>
    Public Sub New(conexion As OleDb.OleDbConnection, disco As String, proc As String, idiomaTrad As String)
        miConexion = conexion
        objConexion = New UtilidadesNet.ConexionNet(miConexion)
        miDisco = disco
        miProcesador = proc
        ' The last argument is the assembly name, a dot, and this form's full type name.
        colorear = New UtilidadesNet.ColorearNet(miConexion, miDisco, miProcesador, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + "." + Me.GetType.ToString)
        redimensionar = New UtilidadesNet.RedimensionarNet(miConexion, miDisco, miProcesador)
        idiomaTraducir = idiomaTrad
        discoProcesador = miDisco + miProcesador

        AbroConexionInformes()

        ' Needs miConexion set first. Takes the data source file name up to its first dot,
        ' upper-cased, so "C:\Datos\Melvivel_PDA.mdb" gives "MELVIVEL_PDA". With SQL Server
        ' providers the catalog name is used instead.
        nombreBD = obtenerNombreBD()

        'Lanzamos
        lanzarPrincipal()
    End Sub

    Public Sub New()
        ' ByRef fills miDisco and miProcesador before the helpers below receive them; if
        ' Licencia.mdb cannot be opened the exception leaves the constructor.
        ObtenerDisco_Procesador(miDisco, miProcesador)
        ' The connection comes from the helper's shared opener, and its _conexion field becomes
        ' miConexion for the rest of the form.
        objConexion = UtilidadesNet.ConexionNet.AbrirConexion()
        miConexion = objConexion._conexion
        redimensionar = New UtilidadesNet.RedimensionarNet(miConexion, miDisco, miProcesador)
        colorear = New UtilidadesNet.ColorearNet(miConexion, miDisco, miProcesador, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + "." + Me.GetType.ToString)
        discoProcesador = miDisco + miProcesador

        AbroConexionInformes()
        nombreBD = obtenerNombreBD()

        'Traducir el Formulario
        idiomaTraducir = "Español"

        ' Only row 1 of Configuracion holds the language; with no row the default Spanish set just
        ' above stays.
        Dim lector As DataTableReader = objConexion.ConsultaBD_DataTableReader("select tradFormularios From Configuracion where ID_Configuracion=1")

        If lector.Read Then
            ' A null column also keeps Spanish, which makes Traducir skip translation.
            idiomaTraducir = IIf(IsDBNull(lector("tradFormularios")), "Español", lector("tradFormularios"))
        End If
        'Lanzamos
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Builds a fresh objConexion over miConexion, replacing the constructor's one, before the
    ''' screen is filled.
    ''' </summary>
    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        objConexion = New UtilidadesNet.ConexionNet(miConexion)
        PantallaInicial()
        ' Runs after PantallaInicial so the line takes the bar colour from colorear.
        LineaHorizontal1.ColorLinea = colorear.ObtenerColor_Barras
    End Sub

#End Region


    ''' <summary>
    ''' Called on Load and again after a successful signup; licencia only becomes True inside
    ''' CargarDatos, so AltaServicio_Click resets it before calling here.
    ''' </summary>
    Public Sub PantallaInicial()
        ' For this database name the generic panel is moved to the per-client panel's position and
        ' replaces it, and the display name goes to lblNomComercialGS instead of Label1.
        If nombreBD.Contains("MELSAREX") Then
            'Si es Melsarex No aparecerá el Cliente Concreto
            PanelMelsaRex.Location = PanelTPV.Location
            PanelTPV.Visible = False
            PanelMelsaRex.Visible = True
            lblNomComercialGS.Text = ObtenerDisco()
        Else
            'Segun el nombre de la Base de datos
            Label1.Text = ObtenerDisco()
        End If
        'Datos del Cliente
        CargarDatos()

        'Si Tiene contratado los servicios
        If licencia = True Then
            ' A Configuracion row was found, so the feature buttons and their labels are enabled
            ' and the method returns before the disabling block.
            btnEnvioPuntual.Enabled = True
            Me.lblEnvioPuntual.Enabled = True
            btnEstadisticas.Enabled = True
            Me.lblEstadisticas.Enabled = True
            btnPlantillas.Enabled = True
            Me.lblPlantilas.Enabled = True
            btnEnvioPromocion.Enabled = True
            Me.lblEnvioPromocion.Enabled = True
            btnCorreosEnviados.Enabled = True
            Me.lblCorreosEnviados.Enabled = True
            btnGrafico.Enabled = True
            Me.lblGrafico.Enabled = True
            btnEnvioPuntual.Enabled = True
            Me.lblEnvioPuntual.Enabled = True
            Return
        End If

        ' No row was found: the same buttons and labels are disabled.
        btnEnvioPuntual.Enabled = False
        Me.lblEnvioPuntual.Enabled = False
        btnEstadisticas.Enabled = False
        Me.lblEstadisticas.Enabled = False
        btnPlantillas.Enabled = False
        Me.lblPlantilas.Enabled = False
        btnEnvioPromocion.Enabled = False
        Me.lblEnvioPromocion.Enabled = False
        btnCorreosEnviados.Enabled = False
        Me.lblCorreosEnviados.Enabled = False
        btnGrafico.Enabled = False
        Me.lblGrafico.Enabled = False
        btnEnvioPuntual.Enabled = False
        Me.lblEnvioPuntual.Enabled = False
    End Sub
    ''' <summary>
    ''' Maps known upper-cased database names to display text with spaces or accents; any other name
    ''' is returned unchanged, so a new database needs a Case only when its display text should
    ''' differ.
    ''' </summary>
    Friend Function ObtenerDisco() As String

        Select Case nombreBD

            Case "GRUPO_TELMEVIK"
                Return "GRUPO TELMEVIK"
            Case "MELVIVEL_PDA"
                Return "MELVIVEL"
            Case "SPEED_CLEAN_PDA"
                Return "SPEED CLEAN"
            Case "DORDARIO_PDA"
                Return "DORDARIO"
            Case "BUZON_CENTRO"
                Return "BUZÓN CENTRO"
            Case "PRENDAS_NOVIAS"
                Return "PRENDAS NOVIAS"
            Case Else
                Return nombreBD

        End Select
    End Function

    ''' <summary>
    ''' Only the first Configuracion row is read; with no row the labels stay hidden and licencia
    ''' keeps its value. A null ID leaves lblID empty, and btnActualizar sends lblID's text to the
    ''' service.
    ''' </summary>
    Public Sub CargarDatos()
        'Cargamos los datos
        Dim lector As DataTableReader
        Dim consulta As String


        consulta = "select * from Configuracion"
        lector = objConexion.ConsultaBD_DataTableReader(consulta)

        If lector.Read Then
            lblID.Text = IIf(IsDBNull(lector("ID_Configuracion")), "", lector("ID_Configuracion"))
            lblDisponibles.Text = IIf(IsDBNull(lector("CorreosDisponibles")), "No tiene Correos Disponibles.", lector("CorreosDisponibles"))
            lblEnviados.Text = IIf(IsDBNull(lector("CorreosEnviados")), "No tiene Correos Disponibles.", lector("CorreosEnviados"))

            lblID.Visible = True

            lblDisponibles.Visible = True
            lblEnviados.Visible = True
            Label5.Visible = True
            Label7.Visible = True
            Label9.Visible = True
            Label5.Visible = True
            btnActualizar.Visible = True

            ' The mere presence of a row counts as licensed; the credit values are not checked.
            licencia = True
        End If
        lector.Close()
    End Sub

    ''' <summary>
    ''' After the signup dialog returns OK, licencia is cleared and the screen rebuilt, so the
    ''' enabled state follows the new Configuracion contents.
    ''' </summary>
    Private Sub AltaServicio_Click(sender As Object, e As EventArgs) Handles bt_Alta.Click, lblAlta.Click
        Dim frmAlta As New FrmAltaServicio(miConexion, ancho, alto, miDisco, miProcesador)
        Dim resultado As DialogResult = frmAlta.ShowDialog


        If resultado = Windows.Forms.DialogResult.OK Then
            licencia = False
            PantallaInicial()
        End If
    End Sub

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        frmPrincipal.instancia = Nothing
        Me.Close()
    End Sub

#Region "Funcionalidades"
    ''' <summary>
    ''' Child forms open non-modally, so several can be open at once alongside this window.
    ''' </summary>
    Private Sub btnEnvioPuntual_Click(sender As Object, e As EventArgs) Handles btnEnvioPuntual.Click, lblEnvioPuntual.Click

        Dim frmEnvio As FrmEnvioCorreo
        frmEnvio = New FrmEnvioCorreo(miConexion, ancho, alto, miDisco, miProcesador)

        frmEnvio.Show()

    End Sub

    Private Sub btnEstadisticas_Click(sender As Object, e As EventArgs) Handles btnEstadisticas.Click, lblEstadisticas.Click
        Dim frmOpciones As New FrmOpcionesEstadisticas(miConexion, ancho, alto, miDisco, miProcesador)
        frmOpciones.Show()
    End Sub

    Private Sub btnPlantillas_Click(sender As Object, e As EventArgs) Handles btnPlantillas.Click, lblPlantilas.Click
        Dim frmPlantilla As New FrmAltaPlantilla(miConexion, ancho, alto, miDisco, miProcesador)
        frmPlantilla.Show()
    End Sub

    Private Sub btnEnvioPromocion_Click(sender As Object, e As EventArgs)
        Dim frmReserva As New frmPlantillaReserva(miConexion, alto, alto, miDisco, miProcesador)
        frmReserva.Show()
    End Sub

    ''' <summary>
    ''' Handles both the promotion button and its label; this is the only child form here that also
    ''' receives idiomaTraducir.
    ''' </summary>
    Private Sub lblEnvioPromocion_Click(sender As Object, e As EventArgs) Handles btnEnvioPromocion.Click, lblEnvioPromocion.Click
        Dim frmSeleccion As New FrmSelPlantilla(miConexion, ancho, alto, miDisco, miProcesador, idiomaTraducir)
        frmSeleccion.Show()
    End Sub

    ''' <summary>
    ''' Statistics open only when the date dialog returns OK; FechaInicio and FechaFin are read from
    ''' it after it closes.
    ''' </summary>
    Private Sub btnCorreosEnviados_Click(sender As Object, e As EventArgs) Handles btnCorreosEnviados.Click, lblCorreosEnviados.Click
        Dim fechas As FrmFechas
        Dim resultado As DialogResult
        fechas = New FrmFechas(miConexion, ancho, alto, miDisco, miProcesador)
        resultado = fechas.ShowDialog()
        If resultado = Windows.Forms.DialogResult.OK Then
            ' FrmEstadisticas y FrmGrafico son de 044_ServicioCorreos, que usa EnviarCorreo de esta parte: se crean por su nombre.
            Dim estadisticas As Object = Activator.CreateInstance(Type.GetType("ServicioCorreos.FrmEstadisticas, ServicioCorreos", True), miConexion, ancho, alto, miDisco, miProcesador, fechas.FechaInicio, fechas.FechaFin)
            ' Show is a late-bound call on Object, resolved at run time.
            estadisticas.Show()
        End If
    End Sub

    Private Sub btnGrafico_Click(sender As Object, e As EventArgs) Handles btnGrafico.Click, lblGrafico.Click
        ' Same late-bound creation as the statistics form, without a date range.
        Dim grafico As Object = Activator.CreateInstance(Type.GetType("ServicioCorreos.FrmGrafico, ServicioCorreos", True), miConexion, ancho, alto, miDisco, miProcesador)
        grafico.Show()
    End Sub

    Private Sub btnComprar_Click(sender As Object, e As EventArgs) Handles btnComprar.Click, lblComprar.Click
        Dim url As String = "https://www.melsarex.es/carta.html"
        ' A database name containing this text gets its own purchase page.
        If nombreBD.Contains("MELSAREX") Then
            url = "https://www.melsarex.es/carta-melsarex.html"
        End If
        ' Mono no abre una dirección con Process.Start(url): fuera de Windows la abre xdg-open.
        Dim p As System.Diagnostics.Process = If(Environment.OSVersion.Platform = PlatformID.Unix, System.Diagnostics.Process.Start("xdg-open", """" & url & """"), System.Diagnostics.Process.Start(url))
    End Sub
#End Region

    Private Sub Label23_Paint(sender As Object, e As PaintEventArgs) Handles PanelFondo.Paint

    End Sub

    Private Sub FormClosing_Click(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frmPrincipal.instancia = Nothing
    End Sub

    ''' <summary>
    ''' Builds a one-off BasicHttpBinding client at the ServicioCreditosCorreo setting and, only if
    ''' the service reports itself active, stores the credit count for lblID's value.
    ''' </summary>
    Private Sub btnActualizar_Click(sender As Object, e As EventArgs) Handles btnActualizar.Click
        Dim fabrica As ChannelFactory(Of IService1) = Nothing
        Try
            Dim enlace As New BasicHttpBinding
            Dim direccion As New EndpointAddress(My.Settings.ServicioCreditosCorreo)
            fabrica = New ChannelFactory(Of IService1)(enlace, direccion)
            Dim servicio As IService1 = fabrica.CreateChannel

            If servicio.EstaActivo = True Then
                Dim disponibles As Integer
                disponibles = servicio.CorreosDisponibles(lblID.Text)

                'Actualizamos
                Dim consulta As String
                ' With 250 credits this gives "UPDATE Configuracion SET [CorreosDisponibles] = 250
                ' WHERE ((ID_Configuracion)=1)"; the row is always 1, not the value in lblID.
                consulta = "UPDATE Configuracion SET [CorreosDisponibles] = " & disponibles & " WHERE ((ID_Configuracion)=1)"
                objConexion.Update_BD_Local("Configuracion", consulta, "", False, "", False, "", "", "", -1)
                ' The label shows the new count only after the local update call returns.
                lblDisponibles.Text = disponibles


                CType(servicio, IClientChannel).Close()
            End If

        Catch ex As Exception
            ' Any failure, including an unreachable service, ends here with a generic message and
            ' leaves the stored count as it was.
            MsgBox("Se produjo un error recuperando los datos. Inténtelo de nuevo en unos instantes.", vbInformation, "Melsarex")
        Finally
            ' Runs on every path, including after the channel was closed normally, releasing the
            ' factory without a graceful close.
            If fabrica IsNot Nothing Then fabrica.Abort()
        End Try
    End Sub

    ''' <summary>
    ''' Creates the window only when none is cached; otherwise the existing one is activated and the
    ''' new arguments are ignored.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As OleDb.OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
        Get
            If instancia Is Nothing Then
                instancia = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else
                instancia.Activate()
            End If
            Return instancia
        End Get
    End Property

    ''' <summary>
    ''' The constructors call this for the controls, so they exist only after it runs; colorear and
    ''' redimensionar must be set beforehand.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        colorear.ColorearFormulario(Me)
        ' ByRef fills ancho and alto with the stored dimensions that CambiarTamaño then applies to
        ' this form.
        redimensionar.ObtenerDimensiones(ancho, alto)
        redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        ' From here ancho and alto hold the form's own size after resizing, replacing the values
        ' read above.
        ancho = Me.Width
        alto = Me.Height
        Traducir()
        colorLetra = colorear.Obtenercolorletra
    End Sub

    Private Sub Traducir()
        ' Translation runs only for a language other than Spanish, and the translator is given
        ' miConexion and this form.
        If idiomaTraducir <> "Español" Then
            traductor = New UtilidadesNet.IdiomasNet()
            traductor.TraducirFormulario(miConexion, Me)
        End If
    End Sub

    Public Sub AbroConexionInformes()
        ' The connection is not opened here.
        Dim cadena As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=Informes.mdb"
        conexionInformes = New OleDbConnection(cadena)
    End Sub

    ''' <summary>
    ''' Replaces miConexion with a Jet connection to the chosen file; FilterIndex 2 starts the
    ''' dialog on All files.
    ''' </summary>
    Private Sub SeleccionarBaseDatos()
        Dim dialogo As New OpenFileDialog()
        dialogo.Title = "Seleccione la base de datos"
        dialogo.InitialDirectory = "C:\"
        dialogo.Filter = "Archivos de Access (*.mdb)|*.mdb|Todos los archivos (*.*)|*.*"
        dialogo.FilterIndex = 2
        dialogo.RestoreDirectory = True
        If dialogo.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim archivo As String = dialogo.FileName
                If archivo.Length > 0 Then
                    Dim cadena As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & archivo
                    miConexion = New OleDbConnection(cadena)
                    Try
                        miConexion.Open()
                    Catch exApertura As Exception
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show("No se pudo abrir la base de datos: " & ex.Message)
            End Try
        End If
    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""
        ' A file name without a dot gives the whole name; an empty data source gives an empty
        ' name.
        nombre = Split(Path.GetFileName(miConexion.DataSource), ".")(0)
        ' The provider test looks for sqloledb or sqlncli anywhere in the lower-cased connection
        ' string.
        If LCase(miConexion.ConnectionString).Contains("sqloledb") Or LCase(miConexion.ConnectionString).Contains("sqlncli") Then nombre = miConexion.Database
        Return UCase(nombre)
    End Function

    ''' <summary>
    ''' Both outputs start empty, so a missing Licencia row leaves them as empty strings. Open sits
    ''' outside the Try, so a failed open throws without reaching the Finally, and CStr on a null
    ''' column throws.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        ' Licencia.mdb is looked up in the executable's folder, not the working directory.
        Dim cadena As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Licencia.mdb"
        Dim con As New OleDbConnection(cadena)
        con.Open()
        Try
            Dim consultas As New UtilidadesNet.ConexionNet(con)
            Dim lector As DataTableReader = consultas.ConsultaBD_DataTableReader("select Disco, Procesador from Licencia")
            If lector.Read Then
                disco = CStr(lector("Disco"))
                procesador = CStr(lector("Procesador"))
            End If
        Finally
            con.Close()
        End Try
    End Sub

    Private Sub frmPrincipal_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin

    End Sub

    Private Sub frmPrincipal_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub frmPrincipal_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub

    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        ' The timer switches itself off on its first tick, so it fires at most once per enabling.
        tmrIdiomas.Enabled = False
    End Sub
End Class
