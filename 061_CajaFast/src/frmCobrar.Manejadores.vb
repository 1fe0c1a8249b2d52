' Los manejadores del cobro de la caja rápida que la lista de eventos sin manejar del propietario da sin unir, como los
' del cobro de la caja de copas (038), que hace lo mismo: el teclado numérico, la vista del ticket, la búsqueda del
' cliente, el correo y el total en otra moneda.
Imports App

Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    Private _cajaTeclado As TextBox

    Private Sub CajaTecladoConFoco(sender As Object, e As EventArgs) Handles txtEntrega.GotFocus, txtMixtoEfectivo.GotFocus, txtMixtoTarjeta.GotFocus, txtDescuento.GotFocus
        _cajaTeclado = CType(sender, TextBox)
    End Sub

    ''' <summary>
    ''' El teclado escribe en la última caja de importe que tuvo el foco (la entrega si ninguna): cada cifra la de su nombre
    ''' (bt_0 a bt_9), la tecla junto al 0 el separador decimal y CE borra la última.
    ''' </summary>
    Private Sub Teclado_Click(sender As Object, e As EventArgs) Handles Button3.Click, Key0.Click, Key1.Click, Key2.Click, Key3.Click, Key4.Click, Key5.Click, Key6.Click, Key7.Click, Key8.Click, Key9.Click, KeyClearEntry.Click
        Dim caja As TextBox = If(_cajaTeclado, txtEntrega)
        If caja.ReadOnly Then Exit Sub
        If sender Is KeyClearEntry Then
            If caja.Text.Length > 0 Then caja.Text = caja.Text.Substring(0, caja.Text.Length - 1)
            Exit Sub
        End If
        If caja.SelectionLength > 0 AndAlso caja.SelectionLength = caja.Text.Length Then caja.Text = ""
        caja.SelectionStart = caja.Text.Length
        Dim tecla As Char = If(sender Is Button3, "."c, CType(sender, Button).Name.Last())
        Dim letra As Char = New ComprobacionesNet().textoNumerico(tecla, caja, LookupQueries.NumberFormat)
        If letra <> Nothing Then caja.Text &= letra
    End Sub

    ''' <summary>La vista del ticket (base, impuesto, recargo y descuento) junto al teclado; el panel de abajo la acompaña.</summary>
    Private Sub btnVerTicket_Click(sender As Object, e As EventArgs) Handles btnVerTicket.Click
        Dim importeBase As Double = If(LookupQueries.TaxIncluded, CDbl(txtTotalIvaIncluido.Text), CDbl(txtSubTotal.Text))
        Dim importeIVA As Double = If(LookupQueries.TaxIncluded, 0, CDbl(txtImpuesto.Text))
        Panel3.Visible = True
        Dim posicion As New Point(Panel4.Left + Panel4.Width - 2, fr_Teclado.Top)
        Dim tamaño As New Size(fr_Teclado.Width + 2, fr_Teclado.Height + cmdEuro.Height * 2)
        Using ticket As New frmVerTicket(posicion, tamaño, Panel4.Left + fr_Teclado.Left - 4, fr_Teclado.Top, importeBase, importeIVA, CDbl(txtRecargoValor.Text), Math.Abs(CDbl(txtDescuentoValor.Text)))
            ticket.ShowDialog()
        End Using
        Panel3.Visible = False
    End Sub

    ''' <summary>
    ''' El cliente de la venta por su código (la búsqueda de clientes de la caja de copas, 038, lee el estado de esa caja,
    ''' que no es visible desde aquí): el que existe se muestra y su historial se puede ver.
    ''' </summary>
    Private Sub btnBuscarCliente_Click(sender As Object, e As EventArgs) Handles btnBuscarCliente.Click
        Dim codigo As Long = CLng(Val(InputBox(btnBuscarCliente.Text, Text)))
        If codigo <= 0 Then Exit Sub
        Dim nombre As String = LookupQueries.obtenerClienteXTicket(LookupQueries.Connection, codigo)
        If nombre.Length = 0 Then Exit Sub
        _saleId = codigo
        lblCliente.Text = nombre
        lblCliente.Visible = True
    End Sub

    ''' <summary>El correo del ticket: la ventana del servicio de correos (044).</summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Using correos As New ServicioCorreos.frmPrincipal(LookupQueries.Connection2, LookupQueries.Session, LookupQueries.ColorScheme, LookupQueries.Language)
            correos.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' El total en dólares, euros u otra moneda con su cambio, que se lee de la configuración de la caja con SQL oculto
    ''' (como en la caja de copas): sin cambio no se convierte; con él, la entrega pasa a ser ese total.
    ''' </summary>
    Private Sub TotalEnMoneda(sender As Object, e As EventArgs) Handles cmdDolar.Click, cmdEuro.Click, cmdOtro.Click
        Dim cambio As Double = If(sender Is cmdDolar, LookupQueries.CambioDolar, If(sender Is cmdEuro, LookupQueries.CambioEuro, LookupQueries.CambioOtro))
        If cambio <= 0 Then Exit Sub
        txtTotalVenta.Text = FormatNumber(CDbl(txtTotalVenta.Tag) / cambio, LookupQueries.NumberFormat)
        txtEntrega.Text = txtTotalVenta.Text
    End Sub

End Class
