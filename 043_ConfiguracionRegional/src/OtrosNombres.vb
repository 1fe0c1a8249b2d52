' El nombre con que otras partes (034, 047, 060) abren esta ventana.

Namespace Global.ConfRegional
    ''' <summary>La configuración regional (frmPrincipal) con el nombre y los argumentos que usan las otras partes.</summary>
    Public Class frm_Principal
        Inherits Global.ConfiguracionRegional.frmPrincipal
        Private Shared _instancia As frm_Principal

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
            MyBase.New(conexion, disco, proc, idiomaTrad)
        End Sub

        Public Shared Shadows ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_Principal
            Get
                If _instancia Is Nothing OrElse _instancia.IsDisposed Then
                    _instancia = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
                Else
                    _instancia.Activate()
                End If
                Return _instancia
            End Get
        End Property
    End Class
End Namespace
