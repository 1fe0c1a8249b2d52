''' <summary>
''' Productos.frmPrincipal: el nombre con que 014_Mantenimiento abre la ventana de productos (Instance, con la conexión
''' y las utilidades de 012). Es frm_Principal; con ella ya abierta, Instance activa esa.
''' </summary>
Public Class frmPrincipal
    Inherits frm_Principal

    Private Shared abierta As frmPrincipal

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
        MyBase.New(conexion, disco, proc, tamaño, idiomaTrad)
    End Sub

    ''' <param name="empAcceso">Los permisos del empleado (PermisosEmpleado); la ventana no los mira.</param>
    ''' <param name="elegido">Se llega desde el selector de tipo de producto de Mantenimiento.</param>
    ''' <param name="elaborado">Producto elaborado; esta ventana no distingue el tipo.</param>
    Public Shared Shadows ReadOnly Property Instance(ByVal bd As Utilidades.ConexionBD, ByVal ut As Utilidades.Utilidades1, ByVal empAcceso As Object, ByVal elegido As Boolean, ByVal elaborado As Boolean) As frmPrincipal
        Get
            If abierta Is Nothing OrElse abierta.IsDisposed Then
                abierta = New frmPrincipal(bd._conexion, ut.disco_num, ut.proc, New Utilidades.Redimensionar(bd._conexion, ut.disco_num, ut.proc), "Spanish")
            Else
                abierta.Activate()
            End If
            Return abierta
        End Get
    End Property
End Class
