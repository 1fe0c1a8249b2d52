' Lo que el módulo compartido de la caja textil usa.

Namespace Billing
    Partial Module GlobalState

        ''' <summary>El cliente de la venta que la caja pasa al cobro: su código, nombre y apellidos y documento.</summary>
        Public Class Customer
            Public id_Txt As Long
            Public nombre_Apellidos_Txt As String = ""
            Public documentoIdentidad_Txt As String = ""
        End Class

        ''' <summary>El empleado de un botón del panel de empleados: código, nombre, apellidos, imagen, color, usuario, perfil y comisión.</summary>
        Partial Public Class PanelItem
            Public ReadOnly Property Id As String
            Public ReadOnly Property Color As String
            Public ReadOnly Property Usuario As String
            Public ReadOnly Property Perfil As String

            Public Sub New(ByVal idValue As String, ByVal nombreValue As String, ByVal apellidosValue As String, ByVal imagenValue As String, ByVal colorValue As String, ByVal usuarioValue As String, ByVal perfilValue As String, ByVal comisionValue As Double)
                Id = idValue
                _symbol = nombreValue
                _exchange = apellidosValue
                _currency = imagenValue
                Color = colorValue
                Usuario = usuarioValue
                Perfil = perfilValue
                _venue = nombreValue & " " & apellidosValue
                _price = comisionValue
            End Sub
        End Class

        Public CurrencySymbol As String = ""

        ''' <summary>Antes de buscar el cliente de la caja simple se vacían sus datos.</summary>
        Public Sub LoadCreditSettings()
            CustomerNameFound = ""
            CustomerTaxId = ""
        End Sub

        ''' <summary>Antes de leer el valor de la balanza se vacía el último leído.</summary>
        Public Sub LoadRecordSettings()
            LastQueryResult = ""
        End Sub

        ''' <summary>La moneda del terminal (Monedas): su símbolo y sus decimales; sin fila, dos decimales.</summary>
        Public Sub LoadCurrency(ByVal conexion As Utilidades.ConexionBD, ByVal terminal As String)
            DecimalPlaces = 2
            Dim lector As DataTableReader = conexion.ConsultaBD_DataTableReader("SELECT Simbolo, Decimales FROM Monedas WHERE Terminal = ?", terminal)
            If lector.Read Then
                CurrencySymbol = lector("Simbolo") & ""
                If Not IsDBNull(lector("Decimales")) Then DecimalPlaces = lector("Decimales")
            End If
            lector.Close()
        End Sub

        ''' <summary>Pone el símbolo de la moneda en las etiquetas del panel marcadas con la etiqueta "moneda".</summary>
        Public Sub PonerMonedaVario(ByVal panel As Control)
            For Each c As Control In panel.Controls
                If TypeOf c Is Label AndAlso CStr(c.Tag) = "moneda" Then c.Text = CurrencySymbol
            Next
        End Sub

        ''' <summary>Nombre y apellidos del cliente (Clientes); su documento queda en extra.</summary>
        Public Function NombreCliente(ByVal conexion As Utilidades.ConexionBD, ByVal codigo As Long, ByRef extra As String) As String
            Dim nombre As String = ""
            Dim lector As DataTableReader = conexion.ConsultaBD_DataTableReader("SELECT nombre, Apellidos, cif FROM Clientes WHERE CODIGO = ?", codigo)
            If lector.Read Then
                nombre = Trim(lector("nombre") & " " & lector("Apellidos"))
                extra = lector("cif") & ""
            End If
            lector.Close()
            Return nombre
        End Function

        ''' <summary>Cierra la conexión de informes de la caja.</summary>
        Public Sub CerrarConexion()
            If BackupConnection IsNot Nothing Then BackupConnection.Close()
        End Sub

        ''' <summary>Si el equipo tiene red (para enviar TicketBAI / VeriFactu).</summary>
        Public Function ComprobarConexion() As Boolean
            Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
        End Function

        ''' <summary>Si la referencia ya tiene línea en el tique de la venta (Factura_Temp).</summary>
        Public Function ExisteLineaTicket(ByVal referencia As String, ByVal codigoVenta As String) As Boolean
            Dim lector As DataTableReader = Connection2.ConsultaBD_DataTableReader("SELECT * FROM Factura_Temp WHERE CODIGO = ? AND CUENTA = ?", referencia, codigoVenta)
            Dim existe As Boolean = lector.Read
            lector.Close()
            Return existe
        End Function

    End Module
End Namespace
