' Manejadores de ventanas de la caja que nada unía: el teclado y la carga de la búsqueda de clientes, la
' carga de la lupa, la carga del consumo de internación y la carga de la caja de restaurante.

Partial Public Class frmBuscarCliente
    ''' <summary>Cada búsqueda empieza sin cliente ni grupo de venta elegidos.</summary>
    Private Sub frmBuscarCliente_Load(sender As Object, e As EventArgs) Handles Me.Load
        IdClienteSeleccionado = -1
        IdVentaGrupoSeleccionado = -1
    End Sub

    ''' <summary>El teclado escribe en la caja de texto activa de la ventana.</summary>
    Private Sub Teclado_Click(sender As Object, e As EventArgs) Handles Button23.Click, bt_8.Click, Button24.Click, bt_9.Click, Button25.Click, bt_6.Click, Button26.Click, bt_5.Click, Button27.Click, bt_4.Click, Button28.Click, bt_1.Click, Button29.Click, bt_2.Click, Button30.Click, bt_3.Click, Button31.Click, bt_7.Click, Button32.Click, bt_0.Click, Button33.Click, bt_ce.Click, Button12.Click, Button11.Click, Button13.Click, Button10.Click, Button14.Click, Button9.Click, Button15.Click, Button8.Click, Button16.Click, Button7.Click, Button17.Click, Button6.Click, Button18.Click, Button5.Click, Button19.Click, Button2.Click
        Teclado.Escribir(TryCast(ActiveControl, TextBox), sender)
    End Sub
End Class

Partial Public Class frmLupa
    ''' <summary>Los datos de la línea (producto, cantidad, precio y total) se resaltan, como en la lupa de la caja de copas.</summary>
    Private Sub frmLupa_Load(sender As Object, e As EventArgs) Handles Me.Load
        For Each etiqueta As Label In {lblCantidad, lblNomProducto, lblPrecioUnit, lblTotal}
            etiqueta.BackColor = colorear.ObtenerColor_Resalto
        Next
        ' CERRAR (o Escape) cierra la lupa y la caja sigue.
        CancelButton = bt_salir_lupa
    End Sub
End Class

Partial Public Class frmInfoConsumos
    ''' <summary>A la vista la ventana, se cargan los consumos de la internación.</summary>
    Private Sub frmInfoConsumos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ConsumoInFac()
    End Sub
End Class

Partial Public Class frmCajaTpv
    Private Sub frmCajaTpv_Load(sender As Object, e As EventArgs) Handles Me.Load
        Text = cabeceraVentana
    End Sub

    ''' <summary>Cargada la caja, queda lista para leer códigos de barras.</summary>
    Private Sub frmCajaTpv_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        primeraCarga = False
        txtCodBarras.Focus()
    End Sub
End Class
