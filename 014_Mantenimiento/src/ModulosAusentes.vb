' Sustituto: las ventanas de mantenimiento que frmPrincipal abre y que no están en ninguna carpeta del repositorio
' (formas de pago, bancos, tipos de cliente, países, cambio de precios, tarifas, agencia de transportes, productos con
' recargo de equivalencia y los clientes de la agencia de transportes). No se escriben esos módulos: cada nombre abre
' la ventana de stubs/ModulosAusentes (ModuloAusente), con la forma de llamada que usa frmPrincipal.

''' <summary>Los tipos de licencia que devuelve Utilidades1.ObtenerTipoLic.</summary>
Public Enum TiposLicencia
    ''' <summary>Licencia de crédito: el tipo con que las partes muestran el aviso de módulo caducado (045 lo compara con 8).</summary>
    Crédito = 8
End Enum

Namespace Global.FormasPago
    Public Class frmPrincipal
        Inherits Global.ModuloAusente
        Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1) As frmPrincipal
            Get
                Return New frmPrincipal
            End Get
        End Property
        Public Sub New()
            MyBase.New("Formas de pago")
        End Sub
    End Class
End Namespace

Namespace Global.Bancos
    Public Class frmPrincipal
        Inherits Global.ModuloAusente
        Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1) As frmPrincipal
            Get
                Return New frmPrincipal
            End Get
        End Property
        Public Sub New()
            MyBase.New("Bancos")
        End Sub
    End Class
End Namespace

Namespace Global.TipoCliente
    Public Class frmPrincipal
        Inherits Global.ModuloAusente
        Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1) As frmPrincipal
            Get
                Return New frmPrincipal
            End Get
        End Property
        Public Sub New()
            MyBase.New("Tipos de cliente")
        End Sub
    End Class
End Namespace

Namespace Global.Paises
    Public Class frmPrincipal
        Inherits Global.ModuloAusente
        Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1) As frmPrincipal
            Get
                Return New frmPrincipal
            End Get
        End Property
        Public Sub New()
            MyBase.New("Países")
        End Sub
    End Class
End Namespace

Namespace Global.ProductosRecargoEquiv
    Public Class frmPrincipal
        Inherits Global.ModuloAusente
        Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1) As frmPrincipal
            Get
                Return New frmPrincipal
            End Get
        End Property
        Public Sub New()
            MyBase.New("Productos con recargo de equivalencia")
        End Sub
    End Class
End Namespace

Namespace Global.CambioPrecios
    Public Class frmCambioPrecios
        Inherits Global.ModuloAusente
        Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1) As frmCambioPrecios
            Get
                Return New frmCambioPrecios
            End Get
        End Property
        Public Sub New()
            MyBase.New("Cambio de precios")
        End Sub
    End Class
End Namespace

Namespace Global.Tarifas
    Public Class frmPrincipal
        Inherits Global.ModuloAusente
        Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1, ByVal _empAcceso As PermisosEmpleado.PermisosEmpleado) As frmPrincipal
            Get
                Return New frmPrincipal
            End Get
        End Property
        Public Sub New()
            MyBase.New("Tarifas")
        End Sub
    End Class
End Namespace

Namespace Global.AgenciaTransportes
    Public Class frmPrincipal
        Inherits Global.ModuloAusente
        Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1, ByVal _empAcceso As PermisosEmpleado.PermisosEmpleado, ByVal _vieneCaja As Boolean) As frmPrincipal
            Get
                Return New frmPrincipal
            End Get
        End Property
        Public Sub New()
            MyBase.New("Agencia de transportes")
        End Sub
    End Class
End Namespace

Namespace Global.ClientesDR
    Public Class frmClientes
        Inherits Global.ModuloAusente
        Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1, ByVal _empAcceso As PermisosEmpleado.PermisosEmpleado, ByVal _pedTelefonico As Boolean, ByVal _busqueda As Integer, ByVal _texto As String) As frmClientes
            Get
                Return New frmClientes
            End Get
        End Property
        Public Sub New()
            MyBase.New("Clientes de la agencia de transportes")
        End Sub
    End Class
End Namespace
