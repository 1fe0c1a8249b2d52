' Sustituto: los módulos que abre la configuración general (060) y que no están en el repositorio (la configuración
' regional, la copia de seguridad, el cajetín y las impresoras son las ventanas de 043, 063, 037 y 053). Cada uno es la
' ventana de ModuloAusente con las formas de crearla que llama 060 (New e Instance); no hace el trabajo del módulo.
Imports Utilidades

Namespace Incidencias
    Public Class frm_Incidencias
        Inherits ModuloAusente
        Public Sub New()
            MyBase.New("Incidencias")
        End Sub
        ''' <summary>
        ''' Every Instance in this file ignores its arguments and returns a new window on each call,
        ''' so two calls never give the same window.
        ''' </summary>
        Public Shared Function Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String) As frm_Incidencias
            Return New frm_Incidencias()
        End Function
    End Class
End Namespace

Namespace Retiradas
    Public Class frm_Retiradas
        Inherits ModuloAusente
        Public Sub New()
            MyBase.New("Retiradas")
        End Sub
        Public Shared Function Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String) As frm_Retiradas
            Return New frm_Retiradas()
        End Function
    End Class
End Namespace

Namespace Facturas
    Public Class frm_Facturas
        Inherits ModuloAusente
        Public Sub New()
            MyBase.New("Facturas")
        End Sub
        Public Shared Function Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String) As frm_Facturas
            Return New frm_Facturas()
        End Function
    End Class

    Public Class frm_RegistroFacturas
        Inherits ModuloAusente
        Public Sub New()
            MyBase.New("Registro de facturas")
        End Sub
        Public Shared Function Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String) As frm_RegistroFacturas
            Return New frm_RegistroFacturas()
        End Function
    End Class
End Namespace

Namespace Precios
    Public Class frm_Precios
        Inherits ModuloAusente
        Public Sub New()
            MyBase.New("Precios")
        End Sub
        Public Shared Function Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String) As frm_Precios
            Return New frm_Precios()
        End Function
    End Class
End Namespace

Namespace FacturacionElectronicaPV
    Public Class frmActivarTB
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String, ubicacion As Point, tamaño As Size)
            MyBase.New("TicketBAI")
        End Sub
        ''' <summary>Sin el servicio de TicketBAI no se activa.</summary>
        Public Function ActivarTicketbai() As Boolean
            ShowDialog()
            Return False
        End Function
    End Class

    Public Class frmAvisoQuitarVF
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String, ubicacion As Point, tamaño As Size)
            MyBase.New("VeriFactu")
        End Sub
    End Class
End Namespace

Public Class frmActivarFactRect
    Inherits ModuloAusente
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String, ubicacion As Point, dimension As Size)
        MyBase.New("Facturas rectificativas")
    End Sub
End Class

Public Class frmProteccionDatos
    Inherits ModuloAusente
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String)
        MyBase.New("Protección de datos")
    End Sub
End Class

Public Class frmObservacionesFactura
    Inherits ModuloAusente
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String)
        MyBase.New("Observaciones de factura")
    End Sub
End Class

Namespace PermisosUsuarios
    Public Class frmPermisosAutocobro
        Inherits ModuloAusente
        Public Sub New()
            MyBase.New("Permisos de autocobro")
        End Sub
        Public Shared Function Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String) As frmPermisosAutocobro
            Return New frmPermisosAutocobro()
        End Function
    End Class
End Namespace
