' Lo que las partes de frmPrincipal (la ficha de productos de restaurante) usan: los campos del
' constructor (frmPrincipal.Inicio), los nombres con que frmPrincipal.Ficha y frmPrincipal.Campos llaman a la
' conexión y a las utilidades (se unen aquí a los que crea el constructor), VariablesGlobales, el límite de
' productos y Instance, con la que la abre 014_Mantenimiento.
Imports UtilidadesNet

Partial Public Class frmPrincipal

    Private _conexion As OleDbConnection
    Private _cnn As ConexionNet
    Private _cfg As ColorearNet
    Private _red As RedimensionarNet
    Private _util As Utilidades1Net
    Private _disco As String = ""
    Private _procesador As String = ""
    Private _coremp As String = ""
    Private _CR_BD As String = ""
    Private _idTraduccion As String = ""
    Private _numdecimales As Integer = 2
    Private conexion_InformesContables As OleDbConnection
    Private CodigoDato As Long = 0
    Private CodigoSeleccionado As String = ""
    Private TipoVenta As Integer
    Private cajareg As Boolean
    Private ObjProveedor As String
    ' Lo que la ficha muestra en un campo vacío.
    Private defprov As String = ""
    Private colorproducto As String
    Private imagenproducto As String
    Private conClientes As Object
    Private PasoActual As String

    ''' <summary>La ventana abierta, o una nueva. empAcceso (permisos del empleado), elegido y elaborado no los mira.</summary>
    Public Shared ReadOnly Property Instance(ByVal bd As Utilidades.ConexionBD, ByVal ut As Utilidades.Utilidades1, ByVal empAcceso As Object, ByVal elegido As Boolean, ByVal elaborado As Boolean) As frmPrincipal
        Get
            If siguienteFormulario Is Nothing OrElse siguienteFormulario.IsDisposed Then
                siguienteFormulario = New frmPrincipal(bd._conexion, ut.disco_num, ut.proc, "ES")
            Else
                siguienteFormulario.Activate()
            End If
            Return siguienteFormulario
        End Get
    End Property

    ''' <summary>La conexión con el nombre con que la llaman frmPrincipal.Ficha y frmPrincipal.Campos.</summary>
    Private ReadOnly Property Fachada As ConexionNet
        Get
            Return _cnn
        End Get
    End Property

    ''' <summary>El límite de la versión (Utilidades1.ComprobarLimiteItems), con el nombre con que lo llama frmPrincipal.Ficha.vb.</summary>
    Private ReadOnly Property ControlLimite As Utilidades1Net
        Get
            Return _util
        End Get
    End Property

    ''' <summary>Los datos de facturación electrónica de Costa Rica se leen cuando la configuración lo dice (estaEnCR).</summary>
    Private ReadOnly Property ServicioExternoFactElec As Boolean
        Get
            Return isCR
        End Get
    End Property

    ''' <summary>La consulta del último producto de la tabla.</summary>
    Private Function Fachadaultimoiditem(ByVal tabla As String) As String
        Return "SELECT MAX(ID) AS ID FROM " & tabla
    End Function

    ''' <summary>Crea los controles, toma los colores del programa y une los nombres de cada parte.</summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        _cfg.ColorearFormulario(Me)
        color_padre = _cfg.ObtenerColorPadre
        color_hijo = _cfg.ObtenercolorHijo
        color_resalto = _cfg.ObtenerColor_Resalto
        color_boton = _cfg.ObtenercolorFondoBoton
        color_marcoboton = _cfg.ObtenerColor_MarcoBoton
        color_letra = _cfg.Obtenercolorletra
        color_cajatexto = _cfg.ObtenercolorTextBox
        color_foco = _cfg.ObtenerColor_Foco
        color_barra = _cfg.ObtenerColor_Barras
        Conexion_Externa = _cnn
        bd = _conexion
        objRedimensionarNet = _red
        objColorear = _cfg
        objComprobaciones = cornada
    End Sub

    ''' <summary>La conexión con la base de informes, junto al programa; se crea, no se abre.</summary>
    Public Sub AbroConexionInformes()
        conexion_InformesContables = New OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Datos_Informes.mdb")
    End Sub

    ''' <summary>El nombre del fichero de la base, en mayúsculas.</summary>
    Public Function obtenerNombreBD() As String
        Return UCase(IO.Path.GetFileName(_conexion.DataSource))
    End Function

    ''' <summary>Disco y procesador de la tabla conexiones de la base de informes (constructor sin argumentos).</summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim conn As New OleDbConnection("PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Datos_Informes.mdb")
        conn.Open()
        Try
            Dim lector As DataTableReader = New ConexionNet(conn).ConsultaBD_DataTableReader("select * from conexiones")
            If lector.Read Then
                disco = lector.Item("pc_datos")
                procesador = lector.Item("Procesador")
            End If
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>El teclado de pantalla escribe en la caja con el foco (o en la de buscar); CE la vacía.</summary>
    Private Sub EscribirTeclado(ByVal sender As Object)
        Dim caja As TextBox = If(txt_actual, txt_buscanombre)
        If sender Is bt_ce Then caja.Text = "" Else caja.Text &= sender.Text
    End Sub

    ' Los iconos PictureBox2, PictureBox4 y PictureBox13 del diseño están ocultos y nada los muestra ni dice qué hacen:
    ' pulsarlos no hace nada, como los iconos ocultos de la ficha de menús de 039 (PictureBox3_Click, PictureBox5_Click).
    Private Sub IconoOculto_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click, PictureBox4.Click, PictureBox13.Click
    End Sub
End Class

''' <summary>Los modos de la ficha y la consulta del último producto (ObtenerCodigoProducto).</summary>
Public Module VariablesGlobales
    Public Const AGREGAR As String = "AGREGAR"
    Public Const MODIFICAR As String = "MODIFICAR"
    Public Const NUMEROREFERENCIA As String = "NUMEROREFERENCIA"
    Public Const CampoProductoId As String = "ID"
    Public Const CampoCodigoProducto As String = "ID"

    Public Function ConsultaUltimoProducto() As String
        Return "SELECT TOP 1 ID FROM " & AS_LIMITEPRODUCTOS & " ORDER BY ID DESC"
    End Function
End Module

''' <summary>La tabla de productos cuyo número limita la licencia (ComprobarLimiteItems) y de la que sale el último.</summary>
Public Module Limites
    Public Const AS_LIMITEPRODUCTOS As String = "T_PRODUCTOS"
End Module
