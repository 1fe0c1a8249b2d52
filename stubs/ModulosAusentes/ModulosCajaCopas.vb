' Sustituto: los módulos que abre la caja de copas (038) y que no están en el repositorio: gastos y retiradas de caja,
' conteo y cierre de caja, activar listas de precios, listados de caja y la variante Solver del correo (el historial del
' cliente es el de 030, Clientes.frmHistorial). Cada uno es la ventana de ModuloAusente con las formas de crearla que llama 038 (New e Instance); no hace el
' trabajo del módulo.
Imports System.Data.OleDb

Namespace GastosRetiradas
    Public Class frmGastos
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
            MyBase.New("Gastos")
        End Sub
    End Class

    Public Class frmRetiradas
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
            MyBase.New("Retiradas")
        End Sub
    End Class
End Namespace

Namespace ConteoCierreCaja
    Public Class frmPrincipal
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
            MyBase.New("Conteo y cierre de caja")
        End Sub
    End Class
End Namespace

Namespace Lista_Precios
    Public Class frmSelAccion
        Inherits ModuloAusente
        Public Sub New()
            MyBase.New("Activar listas de precios")
        End Sub
        Public Shared Function Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String, otro As String) As frmSelAccion
            Return New frmSelAccion()
        End Function
    End Class
End Namespace

Namespace Listados_Principal
    Public Class frmPrincipal
        Inherits ModuloAusente
        Public Sub New()
            MyBase.New("Listados")
        End Sub
        Public Shared Function Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
            Return New frmPrincipal()
        End Function
    End Class
End Namespace

Namespace ServicioCorreos
    Public Class frmPrincipalSolver
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, servidor As String)
            MyBase.New("Servicio de correos")
        End Sub
    End Class
End Namespace
