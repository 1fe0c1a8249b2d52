' Sustituto: los módulos de ajustes que abre el menú de configuración (058) y que no están en el repositorio, o cuya
' parte aún no compila (frmPermisosAutocobro de Permisos).
' Cada uno es una ventana sencilla con el nombre del módulo y un botón para cerrarla, con las formas de crearla que
' llaman 058 (New e Instance); no hace el trabajo del módulo.

''' <summary>Ventana en lugar de un módulo que no está en el repositorio: dice cuál es y se cierra.</summary>
Public Class ModuloAusente
    Inherits Form

    Public Sub New(ByVal modulo As String)
        Text = modulo
        Size = New Size(480, 200)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(New Label With {.Text = "El módulo " & modulo & " no está en este programa.", .Dock = DockStyle.Top, .Height = 80, .TextAlign = ContentAlignment.MiddleCenter})
        Dim cerrar As New Button With {.Text = "Cerrar", .Dock = DockStyle.Bottom, .Height = 40, .DialogResult = DialogResult.Cancel}
        AddHandler cerrar.Click, Sub() Close()
        Controls.Add(cerrar)
        CancelButton = cerrar
    End Sub
End Class

Namespace Horario
    Public Class frmPrincipal
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
            MyBase.New("Horario")
        End Sub
        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
            Get
                Return New frmPrincipal(conexion, disco, proc, idiomaTrad)
            End Get
        End Property
    End Class
End Namespace

Namespace AumentoPrecio
    Public Class frmPrincipal
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
            MyBase.New("Aumento de precio")
        End Sub
        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
            Get
                Return New frmPrincipal(conexion, disco, proc, idiomaTrad)
            End Get
        End Property
    End Class
End Namespace

Namespace DatosdelaEmpresa
    Public Class frmPrincipal
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
            MyBase.New("Datos de la empresa")
        End Sub
        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
            Get
                Return New frmPrincipal(conexion, disco, proc, idiomaTrad)
            End Get
        End Property
    End Class

    Public Class FrmEliminarDatos
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
            MyBase.New("Eliminar datos de prueba")
        End Sub
    End Class
End Namespace

Namespace CambioIdiomas
    Public Class frm_Idiomas
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As UtilidadesNet.RedimensionarNet, idiomaTrad As String)
            MyBase.New("Idiomas")
        End Sub
        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As UtilidadesNet.RedimensionarNet, idiomaTrad As String) As frm_Idiomas
            Get
                Return New frm_Idiomas(conexion, disco, proc, tamaño, idiomaTrad)
            End Get
        End Property
    End Class
End Namespace

Namespace PermisosUsuarios
    Public Class frmPrincipal
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As UtilidadesNet.RedimensionarNet, idiomaTrad As String)
            MyBase.New("Permisos de usuarios")
        End Sub
        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As UtilidadesNet.RedimensionarNet, idiomaTrad As String) As frmPrincipal
            Get
                Return New frmPrincipal(conexion, disco, proc, tamaño, idiomaTrad)
            End Get
        End Property
    End Class
End Namespace

Namespace Permisos
    Public Class frmPermisosAutocobro
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
            MyBase.New("Permisos de autocobro")
        End Sub
        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPermisosAutocobro
            Get
                Return New frmPermisosAutocobro(conexion, disco, proc, idiomaTrad)
            End Get
        End Property
    End Class
End Namespace

Namespace CodigoQR
    Public Class frmPrincipal
        Inherits ModuloAusente
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
            MyBase.New("Código QR")
        End Sub
        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
            Get
                Return New frmPrincipal(conexion, disco, proc, idiomaTrad)
            End Get
        End Property
    End Class
End Namespace
