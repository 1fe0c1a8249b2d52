Imports UtilidadesNet

''' <summary>
''' Lo que los otros ficheros de frmPrincipal usan y ninguno declara: el estado que comparten, el arranque
''' (lanzarPrincipal, que los dos constructores llaman al final) y las entradas desde las partes que abren la
''' ventana (058_Configuracion con la conexión, el disco, el procesador y el idioma; 014_Mantenimiento con su
''' conexión y sus utilidades).
''' </summary>
Partial Public Class frmPrincipal

    Private cnNet As ConexionNet
    Private Disco As String
    Private InstallDir As String
    Private marcaColores As ColorearNet
    Private marcasRedimensionar As RedimensionarNet
    Private idiomaTraduccion As String
    Private RutaBotones As String
    Private RutaFotosPorDefecto As String
    Private RutaFotos As String
    Private cadenaconexion As String
    Private nombreempleado As String
    Private colorempleado As String
    Private vallanarcellchanged As String
    Private modonuevoonosearching_paciente As String
    Private parametrocajalistatag As String
    Private Msg_solo_ok As String = ""
    Private ReadOnly cr As String = vbCrLf

    ''' <summary>
    ''' Los textos del formulario, en frmPrincipal.resx. Una clave que no está allí da Nothing.
    ''' </summary>
    Private ReadOnly rm As New Resources.ResourceManager(GetType(frmPrincipal))

    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
        Get
            ' Con la ventana ya abierta se activa esa; bt_salir deja el hueco libre al cerrarla.
            If _Instance Is Nothing Then
                _Instance = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else
                _Instance.Activate()
            End If
            Return _Instance
        End Get
    End Property

    Public Shared ReadOnly Property Instance(bd As Utilidades.ConexionBD, ut As Utilidades.Utilidades1, vieneCaja As Boolean) As frmPrincipal
        Get
            Return Instance(bd._conexion, ut.disco_num, ut.proc, "Spanish")
        End Get
    End Property

    ''' <summary>
    ''' Crea los controles, los colorea y los ajusta a la pantalla guardada, y los traduce si el idioma no es
    ''' el de por defecto.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        marcaColores.ColorearFormulario(Me)
        color_padre = marcaColores.ObtenerColorPadre
        color_hijo = marcaColores.ObtenercolorHijo
        color_resalto = marcaColores.ObtenerColor_Resalto
        color_boton = marcaColores.ObtenercolorFondoBoton
        color_marcoboton = marcaColores.ObtenerColor_MarcoBoton
        color_letra = marcaColores.ObtenerColor_Letra_Boton
        color_cajatexto = marcaColores.ObtenercolorTextBox
        color_foco = marcaColores.ObtenerColor_Foco
        color_barra = marcaColores.ObtenerColor_Barras
        ' Sin tamaño guardado para este disco las medidas se quedan como están.
        Dim ancho As Integer = Me.Width, alto As Integer = Me.Height
        marcasRedimensionar.ObtenerDimensiones(ancho, alto)
        marcasRedimensionar.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        If idiomaTraduccion <> "Spanish" Then
            LM = New IdiomasNet
            LM.TraducirFormulario(cn, Me)
        End If
    End Sub

    ''' <summary>
    ''' Deja preparada (sin abrir) la conexión a la base de informes de la carpeta del programa.
    ''' </summary>
    Public Sub AbroConexionInformes()
        cn1 = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & IO.Path.Combine(Application.StartupPath, "Informes.mdb"))
    End Sub

    ''' <summary>
    ''' El nombre del fichero de la base hasta el primer punto, en mayúsculas: "C:\datos\Tpv.mdb" da "TPV".
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Return UCase(Split(IO.Path.GetFileName(cn.DataSource), ".")(0))
    End Function

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        Dim variables As New Utilidades.VariablesIniciales
        Dim valorAzure As String = ""
        disco = variables.Codis()
        procesador = variables.localizarProcesador(valorAzure)
    End Sub

    ''' <summary>
    ''' PantallaInicial resalta el nombre antes de que la ventana se vea; el foco sólo se puede dar ya visible.
    ''' </summary>
    Private Sub frmPrincipal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txt_nombre.Focus()
    End Sub

End Class

''' <summary>
''' frm_Principal: el nombre y los argumentos (con el Redimensionar) con que 035_PrincipalMantenimiento abre esta
''' ventana. Es frmPrincipal; Instance activa la que ya está abierta.
''' </summary>
Public Class frm_Principal
    Inherits frmPrincipal
    Private Shared _abierta As frm_Principal

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
        MyBase.New(conexion, disco, proc, idiomaTrad)
    End Sub

    Public Shared Shadows ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_Principal
        Get
            If _abierta Is Nothing OrElse _abierta.IsDisposed Then
                _abierta = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _abierta.Activate()
            End If
            Return _abierta
        End Get
    End Property
End Class
