' Los módulos de contexto que leen las ventanas de la parte, cada familia con su nombre (Config, Varios, Apli,
' MDIPrincipal, mclsVariables, Comunes.Globales, frm_Inicio). Ninguno está en el repositorio: todos leen el contexto
' único que rellena frm_PrincipalTPV (el módulo A).

''' <summary>Contexto de frmPlantillasTPV.</summary>
Public Module Config
    Public gDimensionesAncho As Integer
    Public gDimensionesAlto As Integer
    Public gColorLetra As Color
    Public gColorBordeBoton As Color

    Public ReadOnly Property gMyRedimensionar As Utilidades.Redimensionar
        Get
            Return A.Tamaño
        End Get
    End Property

    Public ReadOnly Property gString_ConexionAccess As OleDbConnection
        Get
            Return A.Conexion
        End Get
    End Property

    Public ReadOnly Property gUsuarioActual As String
        Get
            Return A.UsuarioLog
        End Get
    End Property

    ''' <summary>CambiarTamaño ya escala letras y paneles: no queda nada más que cambiar.</summary>
    Public Sub TamañoLetra(formulario As Form)
    End Sub
End Module

''' <summary>Contexto de frmAnalisisECorporal.</summary>
Public Module MDIPrincipal
    Public ReadOnly Property acceso_BD As OleDbConnection
        Get
            Return A.Conexion
        End Get
    End Property

    Public ReadOnly Property acceso_BDDatos As OleDbConnection
        Get
            Return A.Conexion
        End Get
    End Property
End Module

''' <summary>Contexto de frmSeguimientoFotografico.</summary>
Public Module Apli
    Public IdUsuario As Object
    Public NombreUsuario As Object
    Public IdEmpresa As Object
    Public PathEscrituraFotosCam As String = ""

    Public ReadOnly Property StrConex As OleDbConnection
        Get
            Return A.Conexion
        End Get
    End Property

    Public ReadOnly Property StrConexLocal As OleDbConnection
        Get
            Return A.Conexion
        End Get
    End Property

    Public ReadOnly Property Idioma As String
        Get
            Return A.Idioma
        End Get
    End Property
End Module

''' <summary>Contexto de frmAnalisisFacial2.</summary>
Public Module mclsVariables
    Public PASS_ADMINISTRADOR As Object
    Public FechaIngreso As Object
    Public Recetas As Object
    Public Usuario As Object

    Public ReadOnly Property BaseDeDato As OleDbConnection
        Get
            Return A.Conexion
        End Get
    End Property

    Public ReadOnly Property BaseDeDatos As OleDbConnection
        Get
            Return A.Conexion
        End Get
    End Property

    ''' <summary>Vacía los campos de un panel: textos, casillas y listas.</summary>
    Public Sub LimpiarControles(contenedor As Control)
        For Each c As Control In contenedor.Controls
            If TypeOf c Is TextBox Then c.Text = ""
            If TypeOf c Is CheckBox Then CType(c, CheckBox).Checked = False
            If TypeOf c Is ComboBox Then CType(c, ComboBox).SelectedIndex = -1
            If c.HasChildren Then LimpiarControles(c)
        Next
    End Sub

    ''' <summary>La configuración de la ficha: el usuario que trabaja es el que ha entrado en el menú.</summary>
    Public Sub CargarConfiguracion(cnn As Utilidades.ConexionBD)
        Usuario = A.UsuarioLog
    End Sub

    ''' <summary>El nombre del cliente IdCli (tabla Cliente); la tabla no guarda foto, que queda vacía.</summary>
    Public Sub CargarDatosCliente(cnn As Utilidades.ConexionBD, foto As PictureBox, nombre As Label)
        Dim r = cnn.ConsultaBD_DataTableReader("SELECT Nombre, ApellidoPaterno FROM Cliente WHERE codigo = ?", IdCli)
        If r.Read Then nombre.Text = Trim(r("Nombre") & " " & r("ApellidoPaterno"))
        r.Close()
        foto.Image = Nothing
    End Sub

    Public Property IdCli As Long
        Get
            Return A.codcliente
        End Get
        Set(value As Long)
            A.codcliente = value
        End Set
    End Property
End Module

''' <summary>Textos de la ventana de inicio: ocultos, no están en el repositorio; devuelve "".</summary>
Public Class frm_Inicio
    Public Shared Function CogerIdioma(n As Integer) As String
        Return ""
    End Function
End Class

Namespace Comunes
    ''' <summary>Contexto de frmCiclos: el tamaño de la ventana antes de arrastrarla.</summary>
    Public Module Globales
        Public AnchoForm As Double
        Public AltoForm As Double

        Public ReadOnly Property Resolucion As Utilidades.Redimensionar
            Get
                Return A.Tamaño
            End Get
        End Property
    End Module
End Namespace

Namespace Global.ConfLib
    ''' <summary>Contexto de frmAnalisisFacial.</summary>
    Public Module Varios
        Public Ancho As Integer
        Public Alto As Integer
        Public CapetaPlantillas As String = ""
        Public ArchivoImgLogo As String = ""
        Public Separador As String = " "
        Public COLOR_LETRA As Color
        Public COLOR_FORMULARIO As Color

        ''' <summary>Los idiomas los traduce Utilidades.Idiomas (A.CambiarIdioma) al abrir cada ventana: nada que preparar.</summary>
        Public Sub inicializarIdiomas()
        End Sub

        ''' <summary>CambiarTamaño ya escala letras y paneles: no queda nada más que cambiar.</summary>
        Public Sub ActualizarTamaño_Inicializar(formulario As Form)
        End Sub

        Public ReadOnly Property conexionAccess As OleDbConnection
            Get
                Return Global.Clinicas.A.Conexion
            End Get
        End Property
    End Module
End Namespace

''' <summary>Textos ocultos de InformesDataSet: no están en el repositorio; devuelve "".</summary>
Public Class EncodedStrings
    Public Shared Function GetString(n As Integer) As String
        Return ""
    End Function
End Class

Namespace StringProtection
    ''' <summary>Textos ocultos de InformesDataSet: no están en el repositorio; devuelve "".</summary>
    Public Class Decoder
        Public Shared Function GetString(n As Integer) As String
            Return ""
        End Function
    End Class
End Namespace

''' <summary>Una foto del seguimiento fotográfico de un cliente (una fila de clientes_fotos).</summary>
Public Class Class_DatosFoto
    Public Codigo As Long
    Public RutaFoto As String
    Public Descripcion As String
    Public Fecha As Date

    Public Sub New(codigo As Long, rutaFoto As String, descripcion As String, fecha As Date)
        Me.Codigo = codigo
        Me.RutaFoto = rutaFoto
        Me.Descripcion = descripcion
        Me.Fecha = fecha
    End Sub
End Class

''' <summary>La cabecera de tabla que declara frmSeguimientoFotografico (su campo nunca se rellena).</summary>
Public Class TablaCabecera
End Class

''' <summary>La ficha de empleados que abre el menú: la ventana de empleados de 054 sobre el contexto de la parte.</summary>
Public Class frmEmpleados
    Inherits Empleados.frmPrincipal

    Public Sub New(tactil As Boolean)
        MyBase.New(A.Conexion, A.Disco, A.Carpeta, A.Idioma)
    End Sub
End Class

''' <summary>Las ventanas que abren el menú (documentos del cliente) y el análisis facial (diagnóstico de piel) no están en
''' el repositorio ni en otra parte: cada una es la ventana de módulo ausente de stubs/ModulosAusentes.</summary>
Public Class frmDocumentos
    Inherits Global.ModuloAusente

    Public Sub New()
        MyBase.New("Documentos")
    End Sub
End Class

Public Class frmDiagnosticoPiel
    Inherits Global.ModuloAusente

    Public Sub New()
        MyBase.New("Diagnóstico de piel")
    End Sub
End Class

''' <summary>
''' Los datos de la clínica que lee la ventana de ciclos (cHC): la conexión con que trabaja y el correo y la cédula
''' de la clínica, de la configuración (Config).
''' </summary>
Public Class DatosClinica
    Private bd As Utilidades.ConexionBD

    Public Sub AbrirConexion(cnn As Utilidades.ConexionBD)
        bd = cnn
    End Sub

    Public Sub CargaDatosClinica(cnn As Utilidades.ConexionBD, ByRef correo As Object, ByRef cedula As Object)
        Dim r = cnn.ConsultaBD_DataTableReader("SELECT CorreoClinica, CedulaClinica FROM Config")
        If r.Read Then
            correo = If(IsDBNull(r(0)), "", r(0))
            cedula = If(IsDBNull(r(1)), "", r(1))
        End If
        r.Close()
    End Sub
End Class
