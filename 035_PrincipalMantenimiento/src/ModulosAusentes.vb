' Ventanas de mantenimiento que abre este menú y que no están en el repositorio (ninguna carpeta las tiene;
' Temporadas en 016 sólo tiene la clase Temporada). No se escriben aquí: cada nombre es la ventana de ModuloAusente
' (stubs/ModulosAusentes) con el nombre del módulo y la forma de abrirla que llama el menú (Instance), para que el menú
' compile y sus botones respondan. El README los nombra.
Imports System.Data.OleDb

Public Class VentanaAusente(Of T As {VentanaAusente(Of T), New})
    Inherits ModuloAusente
    Private Shared _abierta As T

    Public Sub New()
        MyBase.New(GetType(T).Namespace)
    End Sub

    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As T
        Get
            If _abierta Is Nothing OrElse _abierta.IsDisposed Then _abierta = New T Else _abierta.Activate()
            Return _abierta
        End Get
    End Property
End Class

Namespace Global.PackServicios
    Public Class frm_Principal : Inherits PrincipalMantenimiento.VentanaAusente(Of frm_Principal) : End Class
End Namespace
Namespace Global.PackSPA
    Public Class frm_Principal : Inherits PrincipalMantenimiento.VentanaAusente(Of frm_Principal) : End Class
End Namespace
Namespace Global.Marcas
    Public Class frm_Principal : Inherits PrincipalMantenimiento.VentanaAusente(Of frm_Principal) : End Class
End Namespace
Namespace Global.Talleres
    Public Class frm_Principal : Inherits PrincipalMantenimiento.VentanaAusente(Of frm_Principal) : End Class
End Namespace
Namespace Global.Tallas
    Public Class frm_Principal : Inherits PrincipalMantenimiento.VentanaAusente(Of frm_Principal) : End Class
End Namespace
Namespace Global.Colores
    Public Class frm_Principal : Inherits PrincipalMantenimiento.VentanaAusente(Of frm_Principal) : End Class
End Namespace
Namespace Global.FormasPago
    Public Class frm_Principal : Inherits PrincipalMantenimiento.VentanaAusente(Of frm_Principal) : End Class
End Namespace
Namespace Global.Temporadas
    Public Class frm_Principal : Inherits PrincipalMantenimiento.VentanaAusente(Of frm_Principal) : End Class
End Namespace
Namespace Global.Autor
    Public Class frmPrincipal : Inherits PrincipalMantenimiento.VentanaAusente(Of frmPrincipal) : End Class
End Namespace
Namespace Global.Editorial
    Public Class frmPrincipal : Inherits PrincipalMantenimiento.VentanaAusente(Of frmPrincipal) : End Class
End Namespace
Namespace Global.Lengua
    Public Class frmPrincipal : Inherits PrincipalMantenimiento.VentanaAusente(Of frmPrincipal) : End Class
End Namespace
Namespace Global.Razas
    Public Class frm_Principal : Inherits PrincipalMantenimiento.VentanaAusente(Of frm_Principal) : End Class
End Namespace
