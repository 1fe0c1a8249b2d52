' Los manejadores de la caja textil que la lista de eventos sin manejar del propietario da sin unir, escritos desde lo
' que hace el resto de la ventana: el teclado numérico, los paneles de deuda, filtros, promoción e imagen, el ticket y
' la tarjeta regalo, el presupuesto, el aviso de TicketBAI, el asistente y el cambio de tamaño al maximizar. El código
' tecleado se busca también con Enter.
Namespace Caja_Textil
Partial Public Class frm_Caja

    Private _cajaTeclado As TextBox
    Private _anchoAnterior As Integer
    Private _altoAnterior As Integer
    Private _redimensionando As Boolean

    ''' <summary>Enter en la caja del código busca el producto tecleado y lo vende, como la lupa que tiene al lado.</summary>
    Private Sub txtCod_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCod.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            pulsadoBTNbuscarProducto(cmdBuscarProducto, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>El teclado escribe en la última caja de la venta que tuvo el foco.</summary>
    Private Sub CajaTecladoConFoco(sender As Object, e As EventArgs) Handles txtCod.GotFocus, txtCodBarras.GotFocus, txtCantidad.GotFocus, txtnomCliente.GotFocus
        _cajaTeclado = CType(sender, TextBox)
    End Sub

    ''' <summary>Cada tecla del teclado numérico escribe su Tag (cifra, punto o asterisco) al final de la caja.</summary>
    Private Sub Teclado_Click(sender As Object, e As EventArgs) Handles Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button15.Click, Button16.Click, Button17.Click, Button18.Click
        Dim caja As TextBox = If(_cajaTeclado, txtCod)
        caja.Text &= CStr(CType(sender, Button).Tag)
        caja.SelectionStart = caja.Text.Length
        caja.Focus()
    End Sub

    Private Sub CerrarDeuda(sender As Object, e As EventArgs) Handles Button2.Click
        frDeuda.Visible = False
    End Sub

    ''' <summary>El botón del panel táctil muestra u oculta sus filtros (secciones, proveedores, arreglos).</summary>
    Private Sub MostrarFiltros(sender As Object, e As EventArgs) Handles Button3.Click
        frFiltros.Visible = Not frFiltros.Visible
    End Sub

    ''' <summary>Cada filtro muestra su panel (el de arreglos, ninguno) y pone su nombre sobre los productos.</summary>
    Private Sub ElegirFiltro(sender As Object, e As EventArgs) Handles cmdFiltroSecciones.Click, cmdFiltroProveedores.Click, cmdArreglos.Click
        panelSecciones.Visible = sender Is cmdFiltroSecciones
        panelProveedores.Visible = sender Is cmdFiltroProveedores
        lblTitFiltro.Text = CType(sender, Button).Text
    End Sub

    ''' <summary>
    ''' El aviso de la promoción se cierra; comprarla es un servicio de pago del fabricante que aquí no está: como un
    ''' cobro sin pagar, no se compra nada.
    ''' </summary>
    Private Sub CerrarPromocion(sender As Object, e As EventArgs) Handles Label33.Click, cmdComprarPromo.Click
        frPromoAzure.Visible = False
    End Sub

    ''' <summary>La lupa del código de barras lo busca como Enter en su caja.</summary>
    Private Sub BuscarCodigoBarras(sender As Object, e As EventArgs) Handles PictureBox1.Click
        OnBarcodeKeyPress(txtCodBarras, New KeyPressEventArgs(ChrW(Keys.Enter)))
    End Sub

    ''' <summary>La imagen del producto se amplía al pulsarla; la ampliada se cierra al pulsarla.</summary>
    Private Sub AmpliarImagen(sender As Object, e As EventArgs) Handles picImagen.Click
        imgProdZoom.Image = picImagen.Image
        frImagen.Visible = True
        frImagen.BringToFront()
    End Sub

    Private Sub CerrarImagen(sender As Object, e As EventArgs) Handles imgProdZoom.Click
        frImagen.Visible = False
    End Sub

    ''' <summary>El ticket regalo de la última venta, como en la ventana de la última venta.</summary>
    Private Sub cmdImpTicketRegalo_Click(sender As Object, e As EventArgs) Handles cmdImpTicketRegalo.Click
        Using regalo As New frmTicketRegalo(Billing.GlobalState.Connection, Billing.GlobalState.DocumentSeries, Billing.GlobalState.DocumentNumber,
                                            fr_Hijo.Size, New Point(fr_Hijo.Left, fr_Hijo.Top), Billing.GlobalState.ReceiptType, CLng(Val(lblUltimaFactura.Text)), True, False)
            regalo.ShowDialog()
        End Using
    End Sub

    ''' <summary>El texto del pie del ticket regalo.</summary>
    Private Sub btnObsPieTRegalo_Click(sender As Object, e As EventArgs) Handles btnObsPieTRegalo.Click
        Billing.GlobalState.ReportFooter = InputBox(btnObsPieTRegalo.Text, agencia, Billing.GlobalState.ReportFooter)
    End Sub

    ''' <summary>Vende una tarjeta regalo del importe tecleado: una línea de la venta con el nombre del botón.</summary>
    Private Sub cmdTarjetaRegalo_Click(sender As Object, e As EventArgs) Handles cmdTarjetaRegalo.Click
        Dim importe As Double = Val(Replace(InputBox(cmdTarjetaRegalo.Text, agencia), ",", "."))
        If importe <= 0 Then Exit Sub
        Venta(New Billing.GlobalState.Product("0", cmdTarjetaRegalo.Text, "", "", "", importe, 0, 0, 0, False, "", "", "", importe, 0), 1, "", "TarjetaRegalo", False)
    End Sub

    ''' <summary>La venta en curso queda como presupuesto (sus líneas de Factura_Temp) y la caja empieza otra.</summary>
    Private Sub cmdGenPresupuesto_Click(sender As Object, e As EventArgs) Handles cmdGenPresupuesto.Click
        If grid_Detalles.Rows.Count = 0 Then Exit Sub
        Billing.GlobalState.Connection2.GrabacionBD("UPDATE Factura_Temp SET TIPO_DOC = 'PRESUPUESTO' WHERE FACTURA = ?", Billing.GlobalState.MaxRecords)
        pulsadoBTNnuevaVenta(cmdNuevaVenta, EventArgs.Empty)
    End Sub

    ''' <summary>El aviso de los datos de TicketBAI, el mismo que muestra la caja al cargarse.</summary>
    Private Sub picInfoTB_Click(sender As Object, e As EventArgs) Handles picInfoTB.Click
        Using aviso As New frmAvisoTicketbai(New Point(fr_Hijo.Left, fr_Hijo.Top), fr_Hijo.Size)
            aviso.ShowDialog()
        End Using
    End Sub

    ''' <summary>El asistente (AsistenteIA.exe junto al programa), si está, como en la configuración general.</summary>
    Private Sub cmdAsistenteIA_Click(sender As Object, e As EventArgs) Handles cmdAsistenteIA.Click
        Dim ruta As String = IO.Path.Combine(Application.StartupPath, "AsistenteIA.exe")
        If IO.File.Exists(ruta) Then Process.Start(ruta)
    End Sub

    ''' <summary>Al maximizar, los controles se escalan del tamaño anterior al nuevo, como en la caja de estética.</summary>
    Private Sub frm_Caja_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If _redimensionando Then Exit Sub
        If WindowState = FormWindowState.Maximized AndAlso _anchoAnterior > 0 AndAlso Billing.GlobalState.Resizer IsNot Nothing Then
            _redimensionando = True
            Dim ancho As Integer = Width, alto As Integer = Height
            Width = _anchoAnterior : Height = _altoAnterior
            Billing.GlobalState.Resizer.CambiarTamaño(Me, _anchoAnterior, _altoAnterior, ancho, alto, False)
            _redimensionando = False
        End If
        _anchoAnterior = Width : _altoAnterior = Height
    End Sub

End Class
End Namespace
