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
