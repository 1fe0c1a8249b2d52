''' <summary>
''' La plantilla del correo de reservas: una plantilla nueva en el editor de plantillas.
''' </summary>
Public Class frmPlantillaReserva
    Inherits frmPlantillas

    Public Sub New(conexion As OleDbConnection, ancho As Double, alto As Double, disco As String, proc As String)
        MyBase.New(conexion, ancho, alto, disco, proc)
    End Sub
End Class
