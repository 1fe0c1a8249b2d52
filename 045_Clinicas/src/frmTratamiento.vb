Imports Utilidades


Partial Public Class frmTratamiento

    Dim cod_idioma As String
    Dim objColor As Colorear
    ''' <summary>
    ''' Constructor del formulario de tratamiento
    ''' </summary>
    ''' <param name="idioma">Codigo de idioma con el que cargará el formulario</param>
    ''' <param name="titulo_form">Titulo del formulario que aparece en el formulario dónde se lanza</param>
    ''' <remarks></remarks>
    Friend Sub New(ByVal idioma As String, ByVal titulo_form As String)

        ' Must be set before lanzarPrincipal, which reads it.
        cod_idioma = idioma
        comServidor = New ConexionBD(gPathAnexoServidor)
        AccionLanzarDesdePrograma()
        ' InitializeComponent runs inside lanzarPrincipal, so the title label exists only after
        ' this call.
        lanzarPrincipal()
        Me.lblTituloFormulario.Text = titulo_form
        Me.Text = titulo_form

    End Sub ' New


    Dim indiceFila As Integer = -1
    Dim com As Utilidades.ConexionBD
    Dim comServidor As Utilidades.ConexionBD
    Dim bNuevoTratamiento As Boolean
    Dim numTratamientoActual As Long
    Dim bNuevaSesion As Boolean
    Dim strConsulta As String = ""

    Public Sub lanzarPrincipal()

        InitializeComponent()

        ' The colour key uses this form's full type name, so renaming the class or namespace
        ' changes which colours apply.
        objColor = New Colorear(gPathAnexoServidor, gCodProvincia, gPantalla, System.Reflection.Assembly.GetExecutingAssembly().GetName.Name & gSeparador & Me.GetType.ToString) '---------COLOR--------------

        objColor.ColorearFormulario(Me)

        gRedimensionar.ObtenerDimensiones(gAnchoPantalla, gAltoPantalla)
        gRedimensionar.CambiarTamaño(Me, Me.Width, Me.Height, gAnchoPantalla, gAltoPantalla, True)
        ' From here on, the shared gAnchoPantalla and gAltoPantalla hold this form's resized size,
        ' not the screen's.
        gAnchoPantalla = Me.Width
        gAltoPantalla = Me.Height
        PosicionarFormulario(Me)

        gColorLetra = objColor.Obtenercolorletra
        gColorFrameBorde = cmdCancelar1.FlatAppearance.BorderColor

        If cod_idioma = "Panel5" Then

        End If

    End Sub 'Inicializar

End Class ' frmTratamiento
