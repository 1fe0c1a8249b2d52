' El botón de salir de las observaciones de cocina (la ventana no tiene borde) y los manejadores que la lista de eventos
' sin manejar del propietario da sin unir, como los de las observaciones de la caja de copas (038): el teclado, la carga
' de las líneas de la venta, la observación de una línea y las observaciones predefinidas (nueva, eliminar).
Imports App

Partial Public Class FrmObservacionesCocina
    Inherits Form

    Private Sub bt_salir_obs_Click(sender As Object, e As EventArgs) Handles bt_salir_obs.Click
        Me.Close()
    End Sub

    ''' <summary>Las líneas de la venta con la Venta de la caja (la de copas): su consulta es un texto oculto y se detiene ahí.</summary>
    Private Sub FrmObservacionesCocina_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblNomProducto.Text = ""
        grid_Detalles.Rows.Clear()
        LookupQueries.TotalCalculator.ObtenerDatosDetalle(LookupQueries.Connection, CLng(Val(LblNumFacturaInfo.Text)), grid_Detalles)
    End Sub

    Private Sub CajaConFoco(sender As Object, e As EventArgs) Handles txtObservaciones.GotFocus, txtNuevaObs.GotFocus, txtNuevaPos.GotFocus, txtPrecio.GotFocus
        _inputTextBox = CType(sender, TextBox)
    End Sub

    ''' <summary>
    ''' El teclado escribe al final de la caja activa: las cifras la de su nombre (bt_0 a bt_9), las letras su Tag, CE borra
    ''' la última. Las teclas con nombre (espacio, borrar) se reconocen en 038 por textos ocultos: aquí no escriben.
    ''' </summary>
    Private Sub Teclado_Click(sender As Object, e As EventArgs) Handles Button2.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click, Button18.Click, Button19.Click, Button20.Click, Button21.Click, Button22.Click, Button23.Click, Button24.Click, Button25.Click, Button26.Click, Button27.Click, Button28.Click, Button29.Click, Button30.Click, Button31.Click, Button32.Click, Button33.Click, Button34.Click, Button35.Click, Button36.Click, bt_0.Click, bt_1.Click, bt_2.Click, bt_3.Click, bt_4.Click, bt_5.Click, bt_6.Click, bt_7.Click, bt_8.Click, bt_9.Click, bt_ce.Click
        Dim caja As TextBox = If(_inputTextBox, txtObservaciones)
        If caja.ReadOnly Then Exit Sub
        Dim boton As Button = CType(sender, Button)
        If boton Is bt_ce Then
            If caja.Text.Length > 0 Then caja.Text = caja.Text.Substring(0, caja.Text.Length - 1)
            Exit Sub
        End If
        Dim tecla As String = If(boton.Name.StartsWith("bt_"), boton.Name.Substring(3), CStr(boton.Tag))
        If tecla.Length = 1 Then caja.Text &= tecla
    End Sub

    ''' <summary>La observación tecleada va a la línea elegida de las observaciones o, si no hay, a la línea elegida de la venta.</summary>
    Private Sub btnAceptarObs_Click(sender As Object, e As EventArgs) Handles btnAceptarObs.Click
        If txtObservaciones.Text.Length = 0 Then Exit Sub
        Dim fila As DataGridViewRow = gridObs.CurrentRow
        If fila Is Nothing Then
            If grid_Detalles.CurrentRow Is Nothing Then Exit Sub
            fila = gridObs.Rows(gridObs.Rows.Add())
            fila.Cells(Producto_Obs.Index).Value = grid_Detalles.CurrentRow.Cells(nombre_item.Index).Value
        End If
        fila.Cells(Observacion.Index).Value = txtObservaciones.Text
        txtObservaciones.Text = ""
    End Sub

    Private Sub btnNuevaObs_Click(sender As Object, e As EventArgs) Handles btnNuevaObs.Click
        PanelNuevaObs.Visible = True
        txtNuevaObs.Focus()
    End Sub

    ''' <summary>
    ''' La nueva observación predefinida es un botón más del panel; pulsarlo la añade a la observación (o la quita, con
    ''' Eliminar). La tabla en que 038 las guarda lleva columnas de nombre oculto: no se graban.
    ''' </summary>
    Private Sub btnGuardarObs_Click(sender As Object, e As EventArgs) Handles btnGuardarObs.Click
        If txtNuevaObs.Text.Length = 0 Then
            MsgBox("FALTA RELLENAR EL CAMPO DE OBSERVACION", MsgBoxStyle.OkOnly)
            txtNuevaObs.Focus()
            Exit Sub
        End If
        objPanel_obs = New PanelTactil2017.ObjetoPanel With {.VisibleLabel = False, .TextoBoton = txtNuevaObs.Text, .Valor = txtNuevaObs.Text, .ColorBoton = Color.PaleGoldenrod}
        AddHandler objPanel_obs.ClickBoton, AddressOf ObservacionPredefinida
        _items.Add(objPanel_obs)
        PanelTactil_observaciones.MostrarLista(_items)
        txtNuevaObs.Text = ""
        PanelNuevaObs.Visible = False
    End Sub

    Private Sub ObservacionPredefinida(sender As Object, boton As PanelTactil2017.ObjetoPanel)
        If PanelEliminarObs.Visible Then
            _items.Remove(boton)
            PanelTactil_observaciones.MostrarLista(_items)
            PanelEliminarObs.Visible = False
        Else
            txtObservaciones.Text = Trim(txtObservaciones.Text & " " & CStr(boton.Valor))
        End If
    End Sub

    Private Sub btnEliminarObs_Click(sender As Object, e As EventArgs) Handles btnEliminarObs.Click
        PanelEliminarObs.Visible = True
    End Sub

    Private Sub btnCancelarElim_Click(sender As Object, e As EventArgs) Handles btnCancelarElim.Click
        PanelEliminarObs.Visible = False
    End Sub
End Class
