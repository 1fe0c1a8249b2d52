''' <summary>
''' El nombre Redimensionar.Redimensionar que usan 014, 052 y 066: es el Redimensionar de Utilidades,
''' creado sin conexión (CambiarTamaño no guarda entonces el tamaño en Pantallas).
''' </summary>
Public Class Redimensionar
    Inherits Global.Utilidades.Redimensionar
    Public Sub New()
        MyBase.New(Nothing, "", "")
    End Sub
End Class
