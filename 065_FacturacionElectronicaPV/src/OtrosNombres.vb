' Los nombres con que las cajas y los mantenimientos llaman a los ayudantes de 012 a través de esta biblioteca
' (FacturacionElectronicaPV.ConexionNet, ColorearNet, RedimensionarNet): son las clases de UtilidadesNet. Van dentro
' de un módulo para que un fichero que importa a la vez UtilidadesNet y FacturacionElectronicaPV siga viendo un
' solo ColorearNet (el de UtilidadesNet) sin ambigüedad.

Public Module OtrosNombres
    Public Class ConexionNet
        Inherits Global.UtilidadesNet.ConexionNet
        Public Sub New(ByVal conexion As OleDbConnection)
            MyBase.New(conexion)
        End Sub
    End Class

    Public Class ColorearNet
        Inherits Global.UtilidadesNet.ColorearNet
        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal llamador As String)
            MyBase.New(conexion, disco, proc, llamador)
        End Sub
    End Class

    Public Class RedimensionarNet
        Inherits Global.UtilidadesNet.RedimensionarNet
        Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String)
            MyBase.New(conexion, disco, proc)
        End Sub
    End Class
End Module
