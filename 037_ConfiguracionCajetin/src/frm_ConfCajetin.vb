' El nombre con que la configuración general (060) abre esta ventana.

Namespace Global.Ticket
    ''' <summary>La configuración del cajetín (frmPrincipal) con el nombre y los argumentos que usa 060.</summary>
    Public Class frm_ConfCajetin
        Inherits Global.ConfiguracionCajetin.frmPrincipal
        Private Shared _instancia As frm_ConfCajetin

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
            MyBase.New(conexion, disco, proc, idiomaTrad)
        End Sub

        Public Shared Shadows ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_ConfCajetin
            Get
                If _instancia Is Nothing OrElse _instancia.IsDisposed Then
                    _instancia = New frm_ConfCajetin(conexion, disco, proc, idiomaTrad)
                Else
                    _instancia.Activate()
                End If
                Return _instancia
            End Get
        End Property
    End Class
End Namespace
