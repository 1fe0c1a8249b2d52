''' <summary>
''' Main menu form of the bakery products module, kept as one shared instance through Instance and
''' the shared mInstancia field. Both constructors gather a connection, the disk and processor
''' strings and a resizing helper, then call lanzarPrincipal to build, color and resize the
''' controls, and finally CargarIdiomaSeleccionado to translate them. The buttons open other
''' single-instance forms and pass them the same connection, disk, processor, resizer and language.
''' The field mInstancia is cleared on exit and on closing, so the next Instance call builds a new
''' form.
''' </summary>
Public Class frm_PrincipalPanaderia

    Dim mObjPrincipal As New Principal

    ''' <summary>
    ''' Shared across the application. It stays Nothing until Instance first builds the form, and is
    ''' reset in cmd_Salir_Click and FormClosing.
    ''' </summary>
    Private Shared mInstancia As frm_PrincipalPanaderia
    Dim conexion As OleDb.OleDbConnection
    Dim vg_Informes As OleDb.OleDbConnection
    Dim nombreBD As String
    Dim MiTrad As Utilidades.Idiomas
    Dim mTamaño As Utilidades.Redimensionar
    Dim MiProcesador As Utilidades.Colorear
    Dim VarIniciales As New Utilidades.VariablesIniciales
    Dim vg_Disco As String
    Dim vg_Procesador As String
    Dim etiquetaAlto As Double
    Dim etiquetaAncho As Double
    Dim vg_Disco_Proc As String
    Dim vg_idiomaTraducido As String
    ''' <summary>
    ''' Lowered to False while InitializeComponent or translation runs, and raised back to True
    ''' afterwards.
    ''' </summary>
    Dim IniciandoPantalla As Boolean = True

    Public Sub New()

        mObjPrincipal.ObtenerDisco_Procesador(vg_Disco, vg_Procesador)
        vg_Disco_Proc = vg_Disco & vg_Procesador

        vg_Informes = mObjPrincipal.AbroConexionInformes()
        conexion = mObjPrincipal.ObtenerConexionManual()
        nombreBD = mObjPrincipal.obtenerNombreBD(conexion)

        ' Only this constructor builds its own resizer from the connection it opened. The other
        ' constructor receives one from the caller.
        mTamaño = New Utilidades.Redimensionar(conexion, vg_Disco, vg_Procesador)

        ' Must run before CargarIdiomaSeleccionado, because translation works on the controls that
        ' InitializeComponent creates here.
        lanzarPrincipal()

        'traducir

        Call CargarIdiomaSeleccionado()

    End Sub

    ''' <summary>
    ''' Constructor used by Instance. It reuses the caller's connection instead of opening its own,
    ''' and derives nombreBD from that connection.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)

        Me.conexion = conexion
        vg_Disco = disco
        vg_Procesador = proc
        mTamaño = tamaño
        vg_idiomaTraducido = idiomaTrad
        vg_Disco_Proc = vg_Disco & vg_Procesador

        vg_Informes = mObjPrincipal.AbroConexionInformes()
        nombreBD = mObjPrincipal.obtenerNombreBD(conexion)

        lanzarPrincipal()

        'traducir

        Call CargarIdiomaSeleccionado()

    End Sub

    Public Sub CargarIdiomaSeleccionado()

        ' Translation is skipped when the language equals VarIniciales.Idioma1, leaving the designer text as
        ' is.
        If vg_idiomaTraducido <> VarIniciales.Idioma1 Then

            IniciandoPantalla = False

            MiTrad = New Utilidades.Idiomas()

            MiTrad.TraducirFormulario(conexion, Me)

            IniciandoPantalla = True

        End If

    End Sub

    Public Sub lanzarPrincipal()

        ' InitializeComponent is called from here rather than directly in the constructor, and the
        ' flag is lowered around it.
        IniciandoPantalla = False
        InitializeComponent()
        IniciandoPantalla = True

        'colorear

        MiProcesador = New Utilidades.Colorear(conexion, vg_Disco, vg_Procesador, [GetType].Assembly.GetName.Name & VarIniciales.stringComponente_Interno & Me.GetType.ToString)
        MiProcesador.ColorearFormulario(Me)

        'tamaño de la pantalla
        mTamaño.ObtenerDimensiones(etiquetaAncho, etiquetaAlto)
        ' Scales the form from the stored reference size. The current Width and Height then become
        ' the new reference.
        mTamaño.CambiarTamaño(Me, Me.Width, Me.Height, etiquetaAncho, etiquetaAlto, True)
        etiquetaAncho = Me.Width
        etiquetaAlto = Me.Height

    End Sub

    ''' <summary>
    ''' Obtiene una instancia única del formulario.
    ''' Devuelve: UNA NUEVA INSTANCIA o una ya creada o instanciada.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_PrincipalPanaderia
        Get

            ' On the first call the form is built from the arguments. Later calls ignore the
            ' arguments and only Activate the existing form.
            If mInstancia Is Nothing Then
                mInstancia = New frm_PrincipalPanaderia(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                mInstancia.Activate()
            End If
            Return mInstancia
        End Get
    End Property

    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        ' Cleared before Close so that the next Instance call creates a fresh form.
        mInstancia = Nothing 'cerramos la instancia
        Me.Close()
    End Sub

    Private Sub btGenerico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGenerico.Click
        ' The product forms are also single-instance, so a second click reuses the open window.
        Dim f As frm_Principal = frm_Principal.Instance(conexion, vg_Disco, vg_Procesador, mTamaño, vg_idiomaTraducido)
        f.Show()

    End Sub

    Private Sub btTallaColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTallaColor.Click
        Dim f As frm_ProdElaborado = frm_ProdElaborado.Instance(conexion, vg_Disco, vg_Procesador, mTamaño, vg_idiomaTraducido)
        f.Show()
    End Sub

    Private Sub Bandera_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bandera.Click

        'PARA MOVERNOS A NUEVO IDIOMA
        Dim f2 As ConfiguracionRegional.frmPrincipal = ConfiguracionRegional.frmPrincipal.Instance(conexion, vg_Disco, vg_Procesador, vg_idiomaTraducido)
        f2.Show()

    End Sub

    Private Sub FormProductos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs on Load, after the controls exist. It hides configuration buttons inside Frame4
        ' according to the database name.
        mObjPrincipal.QuitarBotonesConfiguracion(nombreBD, Frame4)
    End Sub

    Private Sub FormProductos_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Also clears the instance when the form is closed other than through cmd_Salir, so it can
        ' be opened again.
        mInstancia = Nothing 'cerramos la instancia

    End Sub
End Class
