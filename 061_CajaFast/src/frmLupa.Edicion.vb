' El método de frmLupa que su constructor llama, su botón de salir y los manejadores que
' la lista de eventos sin manejar del propietario da sin unir, como los de la lupa de la caja de copas (038): el
' teclado, los paneles de cambio, la carga, aceptar los cambios en la línea y borrarla.
Partial Public Class frmLupa
    Inherits Form

    ''' <summary>Pasa a las cajas de la ventana la línea de venta elegida en la rejilla de la caja (nombre, unidades, descuento, importe).</summary>
    Private Sub pasarValoresDatagriviewAtextbox(ByVal filaGrid As DataGridViewRow)
        _selectedRow = filaGrid
        txtNomProducto.Text = ValorCelda(filaGrid, "nombre_item")
        txtCantidad.Text = ValorCelda(filaGrid, "unidades_item")
        txtDescuento.Text = ValorCelda(filaGrid, "descuento_item")
        txtTotal.Text = ValorCelda(filaGrid, "precio")
        _quantityCount = CInt(Val(txtCantidad.Text))
    End Sub

    Private Sub bt_salir_lupa_Click(sender As Object, e As EventArgs) Handles bt_salir_lupa.Click
        Me.Close()
    End Sub

    ''' <summary>La línea elegida en las etiquetas de arriba, resaltadas, con su total (cantidad por precio menos el descuento).</summary>
    Private Sub frmLupa_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each etiqueta In {lblNomProducto, lblCantidad, lblPrecioUnit, lblDescuento, lblTotal}
            etiqueta.BackColor = _colorHelper.ObtenerColor_Resalto
        Next
        lblNomProducto.Text = txtNomProducto.Text
        lblCantidad.Text = txtCantidad.Text
        lblPrecioUnit.Text = txtTotal.Text
        lblDescuento.Text = txtDescuento.Text
        lblTotal.Text = FormatNumber(Val(txtCantidad.Text.Replace(",", ".")) * Val(txtTotal.Text.Replace(",", ".")) * (1 - Val(txtDescuento.Text.Replace(",", ".")) / 100), App.LookupQueries.NumberFormat)
    End Sub

    Private Sub CajaConFoco(sender As Object, e As EventArgs) Handles txtCantidad.GotFocus, txtDescuento.GotFocus, txtNomProducto.GotFocus, txtTotal.GotFocus, txtCantPrecio.GotFocus, txtCantDesc.GotFocus
        _tempTextBox = CType(sender, TextBox)
        _tempTextBox.SelectAll()
    End Sub

    ''' <summary>
    ''' El teclado escribe en la caja activa: las cifras la de su nombre (bt_0 a bt_9), las letras su Tag (en el nombre del
    ''' producto), CE borra la última; en las cajas de números pasa por el filtro numérico.
    ''' </summary>
    Private Sub Teclado_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click, Button18.Click, Button19.Click, Button20.Click, Button21.Click, Button22.Click, Button23.Click, Button24.Click, Button25.Click, Button26.Click, Button27.Click, Button28.Click, Button29.Click, Button30.Click, Button31.Click, Button32.Click, Button33.Click, ZeroButton.Click, OneButton.Click, TwoButton.Click, ThreeButton.Click, FourButton.Click, FiveButton.Click, SixButton.Click, SevenButton.Click, EightButton.Click, NineButton.Click, ClearEntryButton.Click
        Dim caja As TextBox = _tempTextBox
        If caja Is Nothing OrElse caja.ReadOnly Then Exit Sub
        Dim boton As Button = CType(sender, Button)
        If boton Is ClearEntryButton Then
            If caja.Text.Length > 0 Then caja.Text = caja.Text.Substring(0, caja.Text.Length - 1)
            Exit Sub
        End If
        Dim tecla As String = If(boton.Name.StartsWith("bt_"), boton.Name.Substring(3), CStr(boton.Tag))
        If tecla.Length <> 1 Then Exit Sub
        If caja.SelectionLength > 0 AndAlso caja.SelectionLength = caja.Text.Length Then caja.Text = ""
        caja.SelectionStart = caja.Text.Length
        If caja Is txtNomProducto Then
            caja.Text &= tecla
        Else
            Dim letra As Char = _checks.textoNumerico(CChar(tecla), caja, App.LookupQueries.NumberFormat)
            If letra <> Nothing Then caja.Text &= letra
        End If
    End Sub

    Private Sub TeclaNumerica(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress, txtDescuento.KeyPress, txtTotal.KeyPress, txtCantPrecio.KeyPress, txtCantDesc.KeyPress
        e.KeyChar = _checks.textoNumerico(e.KeyChar, sender, App.LookupQueries.NumberFormat)
    End Sub

    ''' <summary>Cada botón Cambiar (o su imagen) muestra su panel y Aceptar, y pone el foco en su caja.</summary>
    Private Sub MostrarPanelCambio(sender As Object, e As EventArgs) Handles btnCambiarCantidad.Click, imgCambiarCantidad.Click, btnCambiarPrecio.Click, imgCambiarPrecio.Click, btnCambiarDescuento.Click, imgCambiarDescuento.Click, btnCambiarTexto.Click, imgCambiarTexto.Click
        PanelCantidad.Visible = sender Is btnCambiarCantidad OrElse sender Is imgCambiarCantidad
        PanelPrecio.Visible = sender Is btnCambiarPrecio OrElse sender Is imgCambiarPrecio
        PanelDescuento.Visible = sender Is btnCambiarDescuento OrElse sender Is imgCambiarDescuento
        PanelTexto.Visible = sender Is btnCambiarTexto OrElse sender Is imgCambiarTexto
        btnAceptarCambios.Visible = True
        If PanelCantidad.Visible Then txtCantidad.Focus()
        If PanelPrecio.Visible Then txtTotal.Focus()
        If PanelDescuento.Visible Then txtDescuento.Focus()
        If PanelTexto.Visible Then txtNomProducto.Focus()
    End Sub

    ''' <summary>La mitad elegida del producto queda marcada.</summary>
    Private Sub MarcarMitad(sender As Object, e As EventArgs) Handles btnMitad1.Click, btnMitad2.Click
        lblMitadMarcada.Text = CType(sender, Button).Text
        lblMitadMarcada.Visible = True
    End Sub

    ''' <summary>Nombre, cantidad y precio son necesarios; los cambios pasan a la línea de la caja.</summary>
    Private Sub btnAceptarCambios_Click(sender As Object, e As EventArgs) Handles btnAceptarCambios.Click
        For Each caja In {txtNomProducto, txtCantidad, txtTotal}
            If caja.Text.Trim.Length = 0 Then
                caja.Focus()
                Exit Sub
            End If
        Next
        PonerCelda("nombre_item", txtNomProducto.Text)
        PonerCelda("unidades_item", txtCantidad.Text)
        PonerCelda("descuento_item", txtDescuento.Text)
        PonerCelda("precio", txtTotal.Text)
        DialogResult = DialogResult.OK
        Close()
    End Sub

    ''' <summary>La línea se quita de la venta de la caja.</summary>
    Private Sub BorrarLinea(sender As Object, e As EventArgs) Handles btnBorrar.Click, imgborrar.Click
        If _selectedRow IsNot Nothing AndAlso _selectedRow.DataGridView IsNot Nothing Then _selectedRow.DataGridView.Rows.Remove(_selectedRow)
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub PonerCelda(ByVal columna As String, ByVal valor As String)
        If _selectedRow IsNot Nothing AndAlso _selectedRow.DataGridView IsNot Nothing AndAlso _selectedRow.DataGridView.Columns.Contains(columna) Then _selectedRow.Cells(columna).Value = valor
    End Sub

    Private Shared Function ValorCelda(ByVal fila As DataGridViewRow, ByVal columna As String) As String
        If fila Is Nothing OrElse fila.DataGridView Is Nothing OrElse Not fila.DataGridView.Columns.Contains(columna) Then Return ""
        Return CStr(If(fila.Cells(columna).Value, ""))
    End Function
End Class
