' El nombre con que la configuración general (060) abre esta ventana.

Namespace Global.CopiaSeguridad
    ''' <summary>La copia de seguridad (frmPrincipal) con el nombre y los argumentos que usa 060.</summary>
    Public Class frm_copiaSeguridad
        Inherits frmPrincipal

        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
            MyBase.New(conexion, disco, proc, idiomaTrad)
        End Sub
    End Class
End Namespace
