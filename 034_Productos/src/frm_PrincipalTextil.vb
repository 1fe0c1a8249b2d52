' Main menu form for textile products: it opens the generic, size/colour and book product forms,
' recolours itself and keeps its controls scaled as the window changes size. Both constructors
' gather a connection, the disco and proc values and a Redimensionar, then run lanzarPrincipal
' before CargarIdiomaSeleccionado, so translation works on controls that already exist. The shared
' PadreInstance keeps a single open copy, cleared on exit or on closing. X and Y carry the last
' settled size between the resize handlers, and the same connection, Redimensionar and language
' are passed to each form opened from here.
Imports ConfRegional
Imports Utilidades
Public Class frm_PrincipalTextil
    Inherits Form

    ''' <summary>
    ''' Helper object that supplies the connections, the database name and the configuration-button
    ''' removal used by this form.
    ''' </summary>
    Dim Principal As New Principal
    Private conexion As OleDb.OleDbConnection
    Dim ConexionConta As OleDb.OleDbConnection
    Private NombreBD As String
    Private idiomas As Idiomas
    Private Extras As Redimensionar
    Private Color As Colorear
    Private vi As New VariablesIniciales
    Private disco As String
    Private proc As String
    ''' <summary>
    ''' X and Y hold the form's last settled width and height, the baseline each resize handler
    ''' scales from.
    ''' </summary>
    Private X As Double
    Private Y As Double
    Private Discoproc As String
    'Constructor para cuando lleva parent el formulario
    Sub New()

        Principal.ObtenerDisco_Procesador(disco, proc)
        ' Joins the disco and proc values as they stand after the previous call.
        Discoproc = disco + proc

        ConexionConta = Principal.AbroConexionInformes()
        ' Only this constructor opens its own connection; NombreBD comes from it and later decides
        ' which buttons Load shows.
        conexion = Principal.ObtenerConexionManual
        NombreBD = Principal.obtenerNombreBD(conexion)

        Extras = New Utilidades.Redimensionar(conexion, disco, proc)

        lanzarPrincipal()
        CargarIdiomaSeleccionado()
    End Sub

    'Constructor para cuando NO lleva parent el formulario
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String)

        Me.conexion = conexion
        Me.disco = disco
        Me.proc = proc
        Extras = tamaño
        Me.idiomaTrad = idiomaTrad

        Discoproc = disco + proc

        ConexionConta = Principal.AbroConexionInformes()
        NombreBD = Principal.obtenerNombreBD(conexion)

        lanzarPrincipal()
        CargarIdiomaSeleccionado()
    End Sub
    'Variables Formulario Padre o Formulario Hijo
    Private Shared PadreInstance As frm_PrincipalTextil
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String) As frm_PrincipalTextil
        Get
            ' The arguments are used only when the form is first created; later calls ignore them
            ' and bring the existing form to the front.
            If PadreInstance Is Nothing Then
                PadreInstance = New frm_PrincipalTextil(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                PadreInstance.Activate()
            End If
            Return PadreInstance
        End Get
    End Property
    'Variables para lengua
    Private idiomaTrad As String
    Private traduciendo As Boolean = True

    Sub CargarIdiomaSeleccionado()
        ' Translation runs only when the chosen language differs from vi.Idioma1, and traduciendo
        ' is held False while it runs.
        If idiomaTrad <> vi.Idioma1 Then
            traduciendo = False
            'Declaro el objeto idiomas para traducir formularios
            idiomas = New Utilidades.Idiomas
            idiomas.TraducirFormulario(conexion, Me)
            traduciendo = True
        End If
    End Sub

    'Lanzar la pantalla principal
    Sub lanzarPrincipal()
        traduciendo = False
        InitializeComponent()
        traduciendo = True

        ' The colour settings are keyed by assembly name, vi.stringComponente_Interno and the
        ' form's type name, so each form can keep its own scheme.
        Color = New Utilidades.Colorear(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + vi.stringComponente_Interno + Me.GetType.ToString)
        Color.ColorearFormulario(Me)

        ' Scales the form from its designed size to the dimensions Extras reports, then stores the
        ' result as the baseline in X and Y.
        Extras.ObtenerDimensiones(X, Y)
        'obtenemos el tamaño actual de pantalla
        Extras.CambiarTamaño(Me, Me.Width, Me.Height, X, Y)
        'obtenemos de nuevo las dimensiones
        Me.X = Me.Width
        Me.Y = Me.Height

    End Sub


    Private Sub frm_PrincipalTextil_ResizeBegin(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ResizeBegin
        ' Records the size before a drag so ResizeEnd knows where it started.
        X = Width
        Y = Height
    End Sub

    Private Sub frm_PrincipalTextil_ResizeEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ResizeEnd
        ' AltAnterior holds the new width and AnchAnterior the new height after the drag.
        Dim AltAnterior As Double = Width
        Dim AnchAnterior As Double = Height
        'establecemos el tamaño a maximizar
        Width = X
        Height = Y
        'cambiamos de tamaño
        Extras.CambiarTamaño(Me, X, Y, AltAnterior, AnchAnterior)
        'obtenemos de nuevo las dimensiones
        X = Width
        Y = Height
    End Sub

    Private _estabaMaximizada As Boolean

    Private Sub frm_PrincipalTextil_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' Only maximizing and restoring from it are handled here; dragged resizes go through ResizeEnd.
        If WindowState = FormWindowState.Maximized Or (WindowState = FormWindowState.Normal And _estabaMaximizada) Then
            ' The flag is set on maximizing and cleared on the next restore, so each restore is
            ' handled once. Example: maximize sets it True and scales up; restoring to Normal with
            ' the flag True clears it and scales back; later Normal events with the flag False are
            ' skipped.
            _estabaMaximizada = (WindowState = FormWindowState.Maximized)
            Dim AltAnterior As Double = Width
            Dim AnchAnterior As Double = Height
            'establecemos el tamaño a maximizar
            Width = X
            Height = Y
            'cambiamos de tamaño
            Extras.CambiarTamaño(Me, X, Y, AltAnterior, AnchAnterior)
            'obtenemos de nuevo las dimensiones
            X = Width
            Y = Height
        End If
    End Sub
    Private Sub fr_Zoom1_Click(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        Extras.ReducirResolucion(Me)
    End Sub
    Private Sub fr_Zoom1_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub
    Private Sub fr_Zoom1_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub
    Private Sub fr_Zoom2_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub
    Private Sub fr_Zoom2_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub
    Private Sub fr_Zoom3_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub
    Private Sub fr_Zoom3_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub
    Private Sub fr_Zoom4_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub
    Private Sub fr_Zoom4_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub
    Private Sub fr_Zoom4_Click(sender As Object, e As EventArgs) Handles fr_Zoom4.Click

    End Sub
    Private Sub Bandera_MouseMove(sender As Object, e As MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub
    Private Sub Bandera_MouseLeave(sender As Object, e As EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub
    ''' <summary>
    ''' Although named for Bandera, this is bound to fr_Zoom2: it moves to the next colour index and
    ''' repaints the form.
    ''' </summary>
    Private Sub Bandera_Click(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        Color.AumentarIndicecol()
        Color.ColorearFormulario(Me)
    End Sub
    Private Sub cmd_cambio_Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        ' Clearing the shared instance lets the next Instance call build a fresh form. FormClosing
        ' clears it as well, which covers closing by any other route.
        PadreInstance = Nothing
        Me.Close()

    End Sub

    Private Sub btGenerico_Click(sender As Object, e As EventArgs) Handles btGenerico.Click
        Dim frm As frm_ProductoTexGenerico
        ' Each product form is opened through its own Instance property and shares this form's
        ' connection, Redimensionar and language.
        frm = frm_ProductoTexGenerico.Instance(conexion, disco, proc, Extras, idiomaTrad)
        frm.Show()
    End Sub


    Private Sub btTallaColor_Click(sender As Object, e As EventArgs) Handles btTallaColor.Click
        Dim frm As frm_ProductoTexTallaColor
        frm = frm_ProductoTexTallaColor.Instance(conexion, disco, proc, Extras, idiomaTrad)
        frm.Show()
    End Sub

    Private Sub Bandera_Click_1(sender As Object, e As EventArgs) Handles Bandera.Click
        ' Bandera opens the general main menu form with the same settings.
        Dim frm = frm_Principal.Instance(conexion, disco, proc, Extras, idiomaTrad)
        frm.Show()
    End Sub

    Private Sub frm_PrincipalTextil_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Principal.QuitarBotonesConfiguracion(NombreBD, Frame4)

        ' Matching is case-insensitive, so a database name such as "LibrosNorte" becomes
        ' "LIBROSNORTE", which shows the books button and relabels the size/colour button.
        If UCase(NombreBD).Contains("LIBRO") Then
            btLibros.Visible = True
            btTallaColor.Text = "TALLA/ VOL"
        End If


    End Sub

    Private Sub btLibros_Click(sender As Object, e As EventArgs) Handles btLibros.Click
        Dim frm As frm_ProductoLibro
        frm = frm_ProductoLibro.Instance(conexion, disco, proc, Extras, idiomaTrad)
        frm.Show()
    End Sub

    Private Sub frm_PrincipalTextil_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        PadreInstance = Nothing
    End Sub
End Class
