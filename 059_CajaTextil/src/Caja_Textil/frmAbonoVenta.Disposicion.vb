' La disposición de la ventana de abono: su diseñador trae posiciones y tamaños que crecen de control en control (cada
' uno dentro del anterior y fuera del panel) y no hay .resx que los ponga. Al cargarse, con el tamaño que le da la caja,
' se colocan en la forma más sencilla: el título arriba, la venta a la izquierda y el abono a la derecha, los botones
' abajo y el panel de las unidades a devolver en el centro.
Namespace Caja_Textil
Partial Public Class frmAbonoVenta

    Private Sub Disponer()
        Const margen As Integer = 10
        Dim ancho As Integer = frDescuento.ClientSize.Width, alto As Integer = frDescuento.ClientSize.Height
        Dim mitad As Integer = ancho \ 2
        Dim abajo As Integer = alto - 75
        lblTitulo.SetBounds(margen, margen, ancho - 2 * margen - 100, 40)
        LocucionVoz1.SetBounds(ancho - margen - 90, margen, 40, 40)
        BotonAyuda1.SetBounds(ancho - margen - 40, margen, 40, 40)
        fr_SeparacionH1.SetBounds(margen, 55, ancho - 2 * margen, 2)
        Label2.SetBounds(margen, 60, mitad - 2 * margen, 35)
        Label1.SetBounds(mitad + margen, 60, mitad - 2 * margen, 35)
        grid_Detalles.SetBounds(margen, 100, mitad - 2 * margen, abajo - 110)
        grid_Detalles_abono.SetBounds(mitad + margen, 100, mitad - 2 * margen, abajo - 110)
        fr_SeparacionV.SetBounds(mitad - 1, 60, 2, abajo - 70)
        fr_SeparacionH2.SetBounds(margen, abajo - 5, ancho - 2 * margen, 2)
        cmdAceptar.SetBounds(ancho - margen - 160, abajo + 5, 160, 60)
        cmdCancelar.SetBounds(ancho - 2 * margen - 320, abajo + 5, 160, 60)
        ' La moneda no acompaña a ningún importe de la ventana.
        Label3.Visible = False
        frUnidadesDevolucion.SetBounds(mitad - 200, alto \ 2 - 110, 400, 220)
        frUnidadesDevolucion.BackColor = frDescuento.BackColor
        frUnidadesDevolucion.BorderStyle = BorderStyle.FixedSingle
        Label4.SetBounds(margen, margen, 380, 45)
        txtUnidades.SetBounds(margen, 65, 380, 45)
        cmCancelarUds.SetBounds(margen, 140, 185, 65)
        cmdAceptarUds.SetBounds(205, 140, 185, 65)
        frUnidadesDevolucion.BringToFront()
        ' El código lee las unidades de la venta como UNIDADES (la rejilla del abono llama así a las suyas).
        unidades_item.Name = "UNIDADES"
    End Sub

End Class
End Namespace
