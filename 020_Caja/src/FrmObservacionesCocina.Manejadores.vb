' Los manejadores de las observaciones de cocina que nada unía, escritos desde su gemela de la caja de
' copas (038): las observaciones predefinidas (ObservacionesVenta) en botones, que se añaden a la observación o, con el
' panel de eliminar a la vista, se borran; una nueva observación predefinida; el teclado; y cada observación aceptada
' pasa a la rejilla gridObs, que lee quien abre la ventana.

Partial Public Class FrmObservacionesCocina

    ''' <summary>Las observaciones predefinidas, a la vista en sus botones.</summary>
    Private Sub FrmObservacionesCocina_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblNomProducto.Text = ""
        PanelobsPred.Visible = True
        cargarObsPredefinidas()
    End Sub

    Private Sub cargarObsPredefinidas()
        Dim lista As New List(Of Object)
        Dim bd As New UtilidadesNet.ConexionNet(p01_ConexionPrincipal)
        For Each fila As DataRow In bd.ConsultaBD_DataTable("SELECT descobja_observacionVta, indice_descuento_importe, indice_observacionVta FROM ObservacionesVenta ORDER BY descobja_observacionVta").Rows
            objPanel_obs = New PanelTactil2017.ObjetoPanel With {.Valor = fila, .TextoBoton = fila("descobja_observacionVta").ToString, .VisibleLabel = False,
                                                                  .ColorBoton = If(Val(fila("indice_descuento_importe") & "") > 0, MiColor.ObtenerColor_Foco, Color.PaleGoldenrod)}
            AddHandler objPanel_obs.ClickBoton, AddressOf objPanel_obs_Click
            lista.Add(objPanel_obs)
        Next
        PanelTactil_observaciones.MostrarLista(lista)
    End Sub

    ''' <summary>La observación pulsada se añade a la que se escribe; con el panel de eliminar a la vista, se borra.</summary>
    Private Sub objPanel_obs_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel)
        Dim observacion As DataRow = contenedor.Valor
        If PanelEliminarObs.Visible Then
            Call New UtilidadesNet.ConexionNet(p01_ConexionPrincipal).GrabacionBD("DELETE FROM ObservacionesVenta WHERE indice_observacionVta = ?", observacion("indice_observacionVta"))
            PanelEliminarObs.Visible = False
            cargarObsPredefinidas()
        Else
            txtObservaciones.Text = Trim(txtObservaciones.Text & " " & observacion("descobja_observacionVta").ToString)
        End If
    End Sub

    Private Sub Teclado_Click(sender As Object, e As EventArgs) Handles Button23.Click, bt_8.Click, Button24.Click, bt_9.Click, Button25.Click, bt_6.Click, Button26.Click, bt_5.Click, Button27.Click, bt_4.Click, Button28.Click, bt_1.Click, Button29.Click, bt_2.Click, Button30.Click, bt_3.Click, Button31.Click, bt_7.Click, Button32.Click, bt_0.Click, Button33.Click, bt_ce.Click, Button12.Click, Button11.Click, Button13.Click, Button10.Click, Button14.Click, Button9.Click, Button15.Click, Button8.Click, Button16.Click, Button7.Click, Button17.Click, Button6.Click, Button18.Click, Button5.Click, Button19.Click, Button2.Click, Button20.Click, Button21.Click, Button22.Click, Button34.Click, Button35.Click, Button36.Click
        Teclado.Escribir(If(cajaTextoActiva, If(PanelNuevaObs.Visible, txtNuevaObs, txtObservaciones)), sender)
    End Sub

    Private Sub btnNuevaObs_Click(sender As Object, e As EventArgs) Handles btnNuevaObs.Click
        PanelNuevaObs.Visible = True
        txtNuevaObs.Focus()
    End Sub

    ''' <summary>Graba la nueva observación predefinida (con su importe, si lo lleva) y la pone entre los botones.</summary>
    Private Sub btnGuardarObs_Click(sender As Object, e As EventArgs) Handles btnGuardarObs.Click
        If txtNuevaObs.Text.Length = 0 Then
            MsgBox("FALTA RELLENAR EL CAMPO DE OBSERVACION", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim bd As New UtilidadesNet.ConexionNet(p01_ConexionPrincipal)
        Dim ultimo As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT MAX(indice_observacionVta) FROM ObservacionesVenta")
        Dim indice As Long = If(ultimo.Read AndAlso Not IsDBNull(ultimo(0)), CLng(ultimo(0)), 0) + 1
        ultimo.Close()
        bd.GrabacionBD("INSERT INTO ObservacionesVenta (indice_observacionVta, descobja_observacionVta, indice_descuento_importe) VALUES (?, ?, ?)",
                       indice, txtNuevaObs.Text, If(IsNumeric(txtPrecio.Text), CDbl(txtPrecio.Text), 0))
        txtNuevaObs.Text = ""
        PanelNuevaObs.Visible = False
        cargarObsPredefinidas()
    End Sub

    Private Sub btnEliminarObs_Click(sender As Object, e As EventArgs) Handles btnEliminarObs.Click
        PanelEliminarObs.Visible = True
    End Sub

    Private Sub btnCancelarElim_Click(sender As Object, e As EventArgs) Handles btnCancelarElim.Click
        PanelEliminarObs.Visible = False
    End Sub

    ''' <summary>La observación escrita pasa a la rejilla, con el producto elegido.</summary>
    Private Sub btnAceptarObs_Click(sender As Object, e As EventArgs) Handles btnAceptarObs.Click
        If txtObservaciones.Text.Length = 0 Then Exit Sub
        Dim fila As Integer = gridObs.Rows.Add()
        gridObs.Rows(fila).Cells(Producto_Obs.Index).Value = lblNomProducto.Text
        gridObs.Rows(fila).Cells(Observacion.Index).Value = txtObservaciones.Text
        txtObservaciones.Text = ""
    End Sub

    ''' <summary>Sale: con observaciones en la rejilla, con OK para quien abrió la ventana.</summary>
    Private Sub bt_salir_obs_Click(sender As Object, e As EventArgs) Handles bt_salir_obs.Click
        DialogResult = If(gridObs.Rows.Count > 0, DialogResult.OK, DialogResult.Cancel)
        Close()
    End Sub
End Class
