' Sustituto: el módulo de listados (Listados_Principal) que abre el menú de Stock no está en ninguna carpeta del
' repositorio. No se escribe: su ventana de orden es la de ModuloAusente (stubs/ModulosAusentes), que dice que el módulo
' no está y se cierra sin listado.

Namespace Global.Listados_Principal
    Public Class frmOrdenListado
        Inherits ModuloAusente
        Public orden As String = ""

        Public Sub New(titulo As String, conexion As Object, servidor As Object, baseDatos As Object, configuracion As Object)
            MyBase.New("Listados")
        End Sub
    End Class

    Public Class Generales
        Public Sub New(conexion As Object, conexionAux As Object, colores As Object, configuracion As Object, clave As Object, perfil As Object, opcion As Boolean)
        End Sub

        Public Sub CrearListadoProductos_DesdeStock(filtro As String, titulo As String, subtitulo As String, tipo As Integer, condicion As String, opcion As Boolean, orden As String)
            Throw New NotSupportedException("El módulo de listados no está instalado.")
        End Sub
    End Class
End Namespace
