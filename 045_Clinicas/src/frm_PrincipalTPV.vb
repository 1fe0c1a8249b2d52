' Main menu window for the clinic module: one click handler per button opens a feature form
' (employees, cycles, body and facial analysis, treatments, diagnoses, client history, photo
' tracking, templates, documents, regional settings). Connection, drive, folder, sizing, language
' and current client are kept on A, which both constructors fill before lanzarPrincipal builds,
' colours, resizes and translates the controls. Most feature buttons first pass through
' ComprobarFechas, which decides from the licence type whether the form may open. Client-dependent
' buttons reuse A.codcliente or ask the user to pick a client, and store the choice there for
' later clicks.
Imports System.IO
Imports System.Data.OleDb
Imports Utilidades
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports HistorialClinico
Imports System.Reflection
Imports ConfRegional
Imports Clientes

Public Class frm_PrincipalTPV
    ''' <summary>
    ''' Used by lanzarPrincipal as the target size for CambiarTamaño, then overwritten with the
    ''' form's own Width and Height.
    ''' </summary>
    Dim alto, ancho As Double
    Dim Colorear As Colorear

    'variable de clase
    Private Shared _a As frm_PrincipalTPV

    'Conexion Bd
    Private cnn As ConexionBD

    ''' <summary>
    ''' Instancia de la ventana
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, idiomaTrad As String, Optional ByVal _codcliente As Long = -1) As frm_PrincipalTPV
        Get
            ' The parameters only matter on the first call; while a window exists, later calls
            ' just bring it to the front and ignore them. _a is cleared on closing so the next
            ' call builds a fresh window.
            If _a Is Nothing Then
                _a = New frm_PrincipalTPV(conexion, disco, proc, tamaño, idiomaTrad, _codcliente)
            Else
                _a.Activate()
            End If
            Return _a
        End Get
    End Property

    ''' <summary>
    ''' Used when a host application already has an open connection: every value comes from the
    ''' caller instead of being looked up.
    ''' </summary>
    Public Sub New(conexion As System.Data.OleDb.OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String, Optional ByVal _codcliente As Long = -1)
        MyBase.New()

        A.Conexion = conexion
        cnn = New Utilidades.ConexionBD(A.Conexion)
        A.Disco = disco
        A.Carpeta = proc
        A.Tamaño = tamaño
        A.Idioma = idiomaTrad
        A.codcliente = _codcliente
        A.Path = A.Disco & A.Carpeta

        A.UsuarioLog = A.DevuelveUsuarioActual()

        'Coger idioma y establecerlo--
        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' Standalone start: the connection and mapping must be set up before ConexionBD and
    ''' Redimensionar are built from A.Conexion.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        A.JuntarDiscoCarpeta(A.Disco, A.Carpeta)
        'se llama al metodo Conectar()
        A.Conectar()

        cnn = New Utilidades.ConexionBD(A.Conexion)

        A.CargarMapeoDiscos()

        A.Tamaño = New Utilidades.Redimensionar(A.Conexion, A.Disco, A.Carpeta)
        A.UsuarioLog = A.DevuelveUsuarioActual()
        A.Idioma = frm_Inicio.CogerIdioma(1716)
        A.Path = A.Disco & A.Carpeta

        Dim r = cnn.ConsultaBD_DataTableReader(frm_Inicio.CogerIdioma(1737))
        If r.Read Then
            ' The language first gets a default, then the queried row overrides it unless that
            ' column is DBNull; with no row, the default stays.
            A.Idioma = IIf(IsDBNull(r(frm_Inicio.CogerIdioma(1792))), frm_Inicio.CogerIdioma(1716), r(frm_Inicio.CogerIdioma(1792)))
        End If

        lanzarPrincipal()

    End Sub



    Public Sub lanzarPrincipal()


        ' InitializeComponent must come first because colouring, resizing and translating walk
        ' controls that only exist afterwards.
        Call InitializeComponent()
        ' The colour scheme is keyed by assembly name plus form type name, so each form can carry
        ' its own colours.
        Colorear = New Utilidades.Colorear(A.Conexion, A.Disco, A.Carpeta, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & " " & Me.GetType.ToString)
        Colorear.ColorearFormulario(Me)

        Me.lblTitulo.ForeColor = Colorear.ObtenerColorPadre

        A.Tamaño.ObtenerDimensiones(alto, ancho)
        A.Tamaño.CambiarTamaño(Me, Me.Width, Me.Height, alto, ancho, True)
        alto = Me.Width
        ancho = Me.Height

        A.CambiarIdioma(Me)

    End Sub

    Private Sub frm_PrincipalTPV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        A.cargarEmpresa(cnn)

        ' Contains is case-sensitive and matches anywhere in the name, so any user name holding a
        ' lowercase "a" gets the administration panel and title.
        If A.UsuarioLog.Contains("a") Then
            ' The designer leaves PanelPellarix at (258,85), mostly outside its 308x243 parent, so it
            ' is moved onto Panel3's spot before being shown.
            Me.PanelPellarix.Location = Me.Panel3.Location
            Me.Panel3.Visible = False
            Me.PanelPellarix.Visible = True
            Me.Text = "ADMINISTRACION"
        End If

        ' Set after the panel swap, overriding the back colour ColorearFormulario applied during
        ' construction.
        Me.BackColor = Colorear.ObtenerColor_Barras

    End Sub

    Private Sub frm_PrincipalTPV_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the shared instance here covers every way of closing, including the title-bar
        ' button, so Instance will not return a disposed form.
        _a = Nothing

    End Sub

    Private Sub CreacionFicha_Click(sender As System.Object, e As System.EventArgs) Handles cmdCreacionFicha.Click

        Dim f As New frmEmpleados(True)
        f.ShowDialog()

    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        _a = Nothing
        Me.Close()

    End Sub

    Private Sub cmdCiclos_Click(sender As Object, e As EventArgs) Handles cmdCiclos.Click
        If ComprobarFechas() = True Then
            Dim frm As New frmCiclos
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Returning True lets the calling button open its form; on False the expiry notice is shown
    ''' and this menu closes, so the caller opens nothing.
    ''' </summary>
    Private Function ComprobarFechas() As Boolean
        Dim caducado As Boolean
        caducado = True
        Dim U1 As New Utilidades.Utilidades1(cnn, A.Disco, A.Carpeta, A.UsuarioLog, Application.StartupPath)
        Dim tipoLic As String = U1.ObtenerTipoLic
        ' tipoLic is a String compared with numbers, so VB converts it for the comparison; type 3
        ' leaves caducado at True, and any type other than 3 or 8 asks U1.ComprobarFechas.
        If tipoLic = 8 Then
            caducado = False
        ElseIf tipoLic = 3 Then
            'opcion sin caducidad
        Else
            caducado = U1.ComprobarFechas(tipoLic)
        End If

        If caducado = False Then
            Dim UpdateModal As New Avisos.frmModCaducado(A.Conexion, A.Disco, A.Carpeta, A.Tamaño, A.Idioma)
            Dim r As DialogResult = UpdateModal.ShowDialog
            Me.Close()
        End If

        Return caducado
    End Function

    Private Sub cmdAECorporal_Click(sender As Object, e As EventArgs) Handles cmdAECorporal.Click

        If ComprobarFechas() = True Then
            Dim frm As New frmAnalisisECorporal
            Dim respuesta As DialogResult = frm.ShowDialog()
        End If
    End Sub

    Private Sub cmdAEFacial_Click(sender As Object, e As EventArgs) Handles cmdAEFacial.Click
        If ComprobarFechas() = True Then
            Dim frm As New frmAnalisisFacial
            Dim respuesta As DialogResult = frm.ShowDialog()
        End If
    End Sub

    Private Sub cmdTratamientoFacial_Click(sender As Object, e As EventArgs) Handles cmdTratamientoFacial.Click
        If ComprobarFechas() = True Then
            Dim Frm As New frmTratamiento("Facial", Me.cmdTratamientoFacial.Text)
            Dim respuesta As DialogResult = Frm.ShowDialog
        End If
    End Sub

    Private Sub cmdTratamientoCorporal_Click(sender As Object, e As EventArgs) Handles cmdTratamientoCorporal.Click
        If ComprobarFechas() = True Then
            Dim frm As New frmTratamiento("Corporal", Me.cmdTratamientoCorporal.Text)
            Dim respuesta As DialogResult = frm.ShowDialog
        End If
    End Sub

    Private Sub cmdDiagnosticos_Click(sender As Object, e As EventArgs) Handles cmdDiagnosticos.Click
        If ComprobarFechas() = True Then
            Dim frm As New frmDiagnosticos
            frm.ShowDialog()
        End If
    End Sub

    Private Sub cmdObs_Click(sender As Object, e As EventArgs) Handles cmdObs.Click

        If ComprobarFechas() = True Then
            ' A client already stored (from the host or a previous search) skips the search
            ' dialog.
            If A.codcliente > -1 Then

                Dim frm As New frmHistorial(A.Conexion, A.Disco, A.Carpeta, A.Tamaño, A.Idioma, A.Usuario, A.empresa, -1, A.codcliente)
                frm.Show()
            Else

                Dim b As New Buscar.Clientes
                Dim cli As String = b.Buscar(A.Conexion)
                If cli <> "" Then
                    ' The search result is expected as "code-name"; for "125-text", par(0) is
                    ' "125" and becomes A.codcliente 125. An empty result means nothing was chosen
                    ' and no form opens.
                    Dim par() As String = Split(cli, "-")
                    A.codcliente = par(0)
                    Dim name As String = par(1)

                    Dim f As New frmHistorial(A.Conexion, A.Disco, A.Carpeta, A.Tamaño, A.Idioma, A.Usuario, A.empresa, -1, A.codcliente)
                    f.Show()
                End If
            End If
        End If
    End Sub

    Private Sub cmdHistClinica_Click(sender As Object, e As EventArgs) Handles cmdHistClinica.Click
        If ComprobarFechas() = True Then
            If A.codcliente > -1 Then
                ' Unlike the history form in cmdObs, which opens non-modally, this one blocks the
                ' menu until closed.
                Dim Frm As New HistorialClinico.frmPrincipal(A.Conexion, A.Disco, A.Carpeta, A.Tamaño, A.Idioma, A.codcliente)
                Frm.ShowDialog()
            Else

                Dim b As New Buscar.Clientes
                Dim cli As String = b.Buscar(A.Conexion)
                If cli <> "" Then
                    Dim par() As String = Split(cli, "-")
                    A.codcliente = par(0)
                    Dim name As String = par(1)

                    Dim frm As New HistorialClinico.frmPrincipal(A.Conexion, A.Disco, A.Carpeta, A.Tamaño, A.Idioma, A.codcliente)
                    Dim r As DialogResult = frm.ShowDialog
                End If
            End If
        End If
    End Sub

    Private Sub cmdSeguimientoFotografico_Click(sender As Object, e As EventArgs) Handles cmdSeguimientoFotografico.Click
        If ComprobarFechas() = True Then
            Dim frm As New frmSeguimientoFotografico
            Dim r As DialogResult = frm.ShowDialog()
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If ComprobarFechas() = True Then
            Dim frm As New frmPlantillasTPV
            Dim r As DialogResult = frm.ShowDialog()
        End If
    End Sub

    Private Sub cmdDocumentos_Click(sender As Object, e As EventArgs) Handles cmdDocumentos.Click
        If ComprobarFechas() = True Then
            ' frmDocumentos is built without arguments; the client chosen here is only stored on
            ' A.codcliente before the form opens.
            If A.codcliente > -1 Then
                Dim frm As New frmDocumentos
                Dim r As DialogResult = frm.ShowDialog
            Else

                Dim b As New Buscar.Clientes
                Dim cli As String = b.Buscar(A.Conexion)
                If cli <> "" Then
                    Dim par() As String = Split(cli, "-")
                    A.codcliente = par(0)
                    Dim name As String = par(1)

                    Dim frm As New frmDocumentos
                    Dim r As DialogResult = frm.ShowDialog
                End If
            End If
        End If
    End Sub

    Private Sub ConfiguracionLocal_Click(sender As Object, e As EventArgs) Handles lblTitulo.Click

        ' Clicking the title reveals the running assembly's name in a normally hidden label.
        lblDll.Text = [Assembly].GetExecutingAssembly.GetName.Name
        lblDll.Visible = True

    End Sub

    Private Sub Bandera_Click(sender As Object, e As EventArgs) Handles Bandera.Click
        Dim frm As New ConfRegional.frm_Principal(A.Conexion, A.Disco, A.Carpeta, A.Tamaño, A.Idioma)
        frm.Show()
    End Sub

    Private Sub btnManualPDF_Click(sender As Object, e As EventArgs)
        ' Opens the manual from the application's startup folder through the shell, so the viewer
        ' is whatever is associated with PDF files.
        Dim proceso As Process = Process.Start(Application.StartupPath & "\" & "ManuTactil.pdf")
    End Sub


End Class
