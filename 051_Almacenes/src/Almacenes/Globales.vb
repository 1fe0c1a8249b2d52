Imports UtilidadesNet

Namespace Almacenes
''' <summary>
''' Lo que las ventanas de almacén toman del programa que las abre: la conexión, el disco y el procesador del terminal
''' (con los nombres colorCabecera y colorPestañas, que ColorearNet recibe como disco y procesador; colorInterior es
''' los dos juntos), el redimensionado de pantalla y el idioma.
''' </summary>
Public Module Globales

    Public cn As OleDbConnection
    Public colorCabecera As String = ""
    Public colorPestañas As String = ""
    Public colorInterior As String = ""
    Public gs As RedimensionarNet
    Public Idioma01 As String = ""
    Public miIdioma As IdiomasNet

    ''' <summary>Los tipos de ventana de almacén.</summary>
    Public Enum TiposVentana
        Pedidos
        Salidas
        Entradas
        Inventario
        Recepciones
        Devolución
        RegAlbaranes
        AlbarnaCli
        Productos
    End Enum

    ''' <summary>Los desplegables toman sus colores con los del formulario (ColorearFormulario, que sigue).</summary>
    Public Sub ColorearCombo()
    End Sub

End Module
End Namespace
