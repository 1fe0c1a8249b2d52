Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports Servicios.ConexionBD
Imports Servicios.Utilidades
Imports Servicios.PermisosEmpleado

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Aquí irá todo el código del Tab de Configuración del TPV, que lo heredamos de frmPrincupal.vb y lo que tenemos que añadir son los atributos privados necesarios para reflejar 
    'el estado de los elementos en el panel de configuración.
    Private _seHanCargadoLosDatos As Boolean
    Private Shared _instance As frmPrincipal

    ''' <summary>
    ''' Returns the one shared window. When it already exists, the arguments are ignored and the
    ''' window is only reactivated.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1, ByVal _vieneCaja As Boolean) As frmPrincipal
        Get
            If _instance Is Nothing Then
                _instance = New frmPrincipal(_bd, _ut, _vieneCaja)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property

    '-------------------------------
    'TAB DE CONFIGURACIÓN DEL TPV
    '-------------------------------
    Private Sub chkActivo_CheckedChanged(sender As Object, e As EventArgs) Handles chkActivo.CheckedChanged
        ' Loading data also raises this event. The flag keeps those changes from counting as
        ' unsaved edits.
        If (_seHanCargadoLosDatos) Then
            marcarCambiosTPV(True)
        End If
    End Sub

    Private Sub cmdColor_Click(sender As Object, e As EventArgs) Handles cmdQuitarColor.Click
        If (_seHanCargadoLosDatos) Then
            picColorTPV.BackColor = Drawing.Color.FromArgb(&HC0C0FF)
            ' The empty Tag records that no colour is set. The back colour is only a placeholder.
            picColorTPV.Tag = ""
            marcarCambiosTPV(True)
        End If
    End Sub

    Private Sub cmdQuitarImagen_Click(sender As Object, e As EventArgs) Handles cmdQuitarImagen.Click
        If (_seHanCargadoLosDatos) Then
            picImagenTPV.Image = My.Resources.TPV_pequeno
            ' The default image is only for display. The empty Tag records the clearing.
            picImagenTPV.Tag = ""
            marcarCambiosTPV(True)
        End If
    End Sub
End Class

''' <summary>
''' frm_Principal: el nombre y los argumentos con que 035_PrincipalMantenimiento abre esta ventana (la conexión,
''' disco y procesador de los que se hacen ConexionBD y Utilidades1, como en el arranque). Es frmPrincipal.
''' </summary>
Public Class frm_Principal
    Inherits frmPrincipal
    Private Shared _abierta As frm_Principal

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Global.Utilidades.Redimensionar, ByVal idiomaTrad As String)
        MyBase.New(New Global.Utilidades.ConexionBD.ConexionBD(conexion), New Global.Utilidades.Utilidades1(conexion, disco, proc, "", Application.StartupPath), False)
    End Sub

    Public Shared Shadows ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Global.Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_Principal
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
