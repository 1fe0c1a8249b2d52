' Otros nombres con que las partes llaman a estas mismas clases (UtilidadesNet.*Net, ConexionBD.ConexionBD,
' Comprobaciones.Comprobaciones). Son las clases de Utilidades: solo heredan y pasan el constructor.
Imports System.Data.OleDb

Partial Public Class ConexionBD
    ''' <summary>
    ''' ConexionBD.ConexionBD (008, 011, 014, 024, 028, 052, 066) con su propiedad conexion. Es el tipo más
    ''' completo: también es UtilidadesNet.ConexionNet, y AbrirConexion devuelve uno, así sirve a todos los nombres.
    ''' </summary>
    Public Class ConexionBD
        Inherits Global.UtilidadesNet.ConexionNet
        Public Sub New(ByVal Conexion As OleDbConnection)
            MyBase.New(Conexion)
        End Sub
        Public Property conexion As OleDbConnection
            Get
                Return _conexion
            End Get
            Set(value As OleDbConnection)
                _conexion = value
            End Set
        End Property
        ''' <summary>Filtros de cliente y tienda que lee 066; 0 es sin filtro.</summary>
        Public Property idCliente As Integer
        Public Property tienda As Integer
    End Class
End Class

Partial Public Class Comprobaciones
    ''' <summary>Comprobaciones.Comprobaciones (066).</summary>
    Public Class Comprobaciones
        Inherits Global.UtilidadesNet.ComprobacionesNet
    End Class
End Class

Namespace Global.UtilidadesNet
    Public Class ConexionNet
        Inherits Global.Utilidades.ConexionBD
        Public Sub New(ByVal Conexion As OleDbConnection)
            MyBase.New(Conexion)
        End Sub
        ''' <summary>La incidencia de los programas de facturación (065 frmDatosVF): la misma que GenerarIncidencia.</summary>
        Public Sub GenerarIncidencia_Facturacion(ByVal Tabla As String, ByVal condicion As String, ByVal cadenaValores As String, ByVal DetalleModificacion As String, ByVal codigoIncidencia As String, ByVal codEmpleado_Autor As Long, Optional ByVal textolibreincidencia As String = "")
            GenerarIncidencia(Tabla, condicion, cadenaValores, DetalleModificacion, codigoIncidencia, codEmpleado_Autor, textolibreincidencia)
        End Sub
    End Class

    Public Class ColorearNet
        Inherits Global.Utilidades.Colorear
        Public Sub New(ByVal Conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal llamador As String)
            MyBase.New(Conexion, disco, proc, llamador)
            CNet = Me
        End Sub
    End Class

    ''' <summary>CNet (022): el último ColorearNet creado, compartido.</summary>
    Public Module Compartidos
        Public Property CNet As ColorearNet
    End Module

    Public Class RedimensionarNet
        Inherits Global.Utilidades.Redimensionar
        Public Sub New(ByVal Conexion As OleDbConnection, ByVal disco As String, ByVal proc As String)
            MyBase.New(Conexion, disco, proc)
        End Sub
    End Class

    Public Class IdiomasNet
        Inherits Global.Utilidades.Idiomas
    End Class

    Public Class ComprobacionesNet
        Inherits Global.Utilidades.Comprobaciones
    End Class

    Public Class Utilidades1Net
        Inherits Global.Utilidades.Utilidades1
        Public Sub New(ByVal _bd As Global.Utilidades.ConexionBD, ByVal param1 As String, ByVal param2 As String, ByVal param3 As String, ByVal param4 As String)
            MyBase.New(_bd, param1, param2, param3, param4)
        End Sub
    End Class

    Public Class VariablesInicialesNet
        Inherits Global.Utilidades.VariablesIniciales
    End Class
End Namespace

' Métodos que 062 llama con otro nombre.
Partial Public Class Colorear
    Public Sub aplColorFormulario(ByRef form As Form)
        ColorearFormulario(form)
    End Sub
End Class

Partial Public Class ConexionBD
    Public Function Consultar(ByVal consulta As String) As DataTableReader
        Return ConsultaBD_DataTableReader(consulta)
    End Function
    ''' <summary>062 lee la primera fila sin llamar a Read: el lector se devuelve ya en ella.</summary>
    Public Function ejecutaConsulta(ByVal consulta As String) As DataTableReader
        Dim lector As DataTableReader = ConsultaBD_DataTableReader(consulta)
        lector.Read()
        Return lector
    End Function
End Class

Partial Public Class Redimensionar
    ''' <summary>Sin conexión (004): CambiarTamaño no guarda entonces el tamaño en Pantallas.</summary>
    Public Sub New()
        Me.New(Nothing, "", "")
    End Sub
    Public Sub Redimensionar(form As Form, anchoAnt As Double, altoAnt As Double, anchoNuevo As Double, altoNuevo As Double, Optional grabarNuevoTamaño As Boolean = True)
        CambiarTamaño(form, anchoAnt, altoAnt, anchoNuevo, altoNuevo, grabarNuevoTamaño)
    End Sub
End Class

''' <summary>Utilidades.IdiomasTra_Globales (050): el traductor de Idiomas que comparten las ventanas de una parte.</summary>
Public Class IdiomasTra_Globales
    Inherits Idiomas
End Class
