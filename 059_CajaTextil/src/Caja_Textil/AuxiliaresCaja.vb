' Clases y valores que la caja textil usa: el cajón de monedas del tique, el ticket
' regalo, los textos de los avisos, los formatos de fecha e importe, la versión de Windows del menú de administración,
' las formas de llamar a ConexionBD que sus ficheros usan y el sonido de código no encontrado. El buscador de clientes
' (Buscar.Clientes) es el de 041 (compilado en Controles).

Namespace Caja_Textil

    ''' <summary>Idioma que no se traduce.</summary>
    Friend NotInheritable Class Constantes
        Public Const IdiomaES As String = "ES"
    End Class

    ''' <summary>Fecha de Access para el SQL (#mes/día/año hora#).</summary>
    Friend NotInheritable Class General
        Public Shared Function Fecha(ByVal dia As Date) As String
            Return "#" & dia.ToString("MM\/dd\/yyyy HH:mm:ss") & "#"
        End Function
    End Class

    Friend Module Module1
        Public Function ImporteFormateado(ByVal importe As Double) As String
            Return FormatNumber(importe, Billing.GlobalState.DecimalPlaces)
        End Function
    End Module

    ''' <summary>Textos de los avisos por su clave: no están en el repositorio, cada clave devuelve "".</summary>
    Friend Class TextosAvisos
        Public Function TraerTextoLCID(ByVal clave As String, Optional ByVal idioma As String = "") As String
            Return ""
        End Function
    End Class

    ''' <summary>El menú de administración: la versión de Windows y si la base es la de pruebas.</summary>
    Friend NotInheritable Class frmMenuAdmin
        Public Shared ReadOnly Version_de_Windows As String = Environment.OSVersion.VersionString
        Public Shared ConTest As Boolean = False
    End Class

    Friend Module Globales
        Friend usu As New TextosAvisos
        ''' <summary>Contar las ventas activas de todas las tiendas, no sólo las de este usuario y terminal.</summary>
        Public GLOBAL_INI_AnalizarVentasTodasTiendas As Boolean = False
        Public usuario As String = ""
        Public Desarrollo As String = ""
    End Module

    ''' <summary>Las formas en que la venta llama a la conexión de 012.</summary>
    Friend Module LlamadasConexion
        ''' <summary>Ejecuta la sentencia entera; la versión de Windows y la base de pruebas no cambian lo que se graba.</summary>
        <System.Runtime.CompilerServices.Extension>
        Public Function Update_BD_Local(ByVal bd As Utilidades.ConexionBD, ByVal sentencia As String, ByVal versionWindows As String, ByVal pruebas As Boolean) As Integer
            Return bd.GrabacionBD(sentencia)
        End Function

        ''' <summary>Incidencia con la operación y el empleado que la hace.</summary>
        <System.Runtime.CompilerServices.Extension>
        Public Sub GenerarIncidencia(ByVal bd As Utilidades.ConexionBD, ByVal tipo As String, ByVal detalle As String, Optional ByVal operacion As String = "", Optional ByVal codEmpleado As Long = -1)
            bd.GenerarIncidencia("Factura_Temp", detalle, "", "", tipo, codEmpleado, operacion)
        End Sub
    End Module

End Namespace

Namespace Global.Utilidades
    ''' <summary>El empleado y el cliente de la venta en curso (los pone la caja).</summary>
    Public NotInheritable Class Utilidades
        Public Shared Property NumeroUsuario As Long
        Public Shared Property NumeroCliente As Long
    End Class
End Namespace

Namespace Ticket
    ''' <summary>
    ''' El cajón de monedas de la caja: con impresora, los códigos de apertura (tipo, separados por "|") van a la
    ''' impresora por el cajón de 053 (Impresoras.CajonMonedas); con puerto serie, se escriben en ese puerto.
    ''' </summary>
    Public Class CajonMonedas
        Public Sub Abrir(ByVal tipo As String, ByVal puerto As String, ByVal impresora As String, ByVal puertoCom As String, ByVal baudios As String, ByVal paridad As String, ByVal bitsDeParada As String)
            If puertoCom.Length = 0 Then
                Call New Impresoras.CajonMonedas().Abrir(impresora, tipo, puerto)
            Else
                Using serie As New IO.Ports.SerialPort(puertoCom, CInt(Val(baudios)), CType([Enum].Parse(GetType(IO.Ports.Parity), If(paridad = "", "None", paridad), True), IO.Ports.Parity), 8, CType(Val(If(bitsDeParada = "", "1", bitsDeParada)), IO.Ports.StopBits))
                    serie.Open()
                    For Each codigo As String In Split(tipo, "|")
                        serie.Write(ChrW(CInt(Val(codigo))).ToString)
                    Next
                End Using
            End If
        End Sub
    End Class
End Namespace
