' Attaches kitchen observations to the lines of the current sale and keeps the sale in step when
' an observation carries a price. A click on a detail line in grid_Detalles opens a new row in
' gridObs and stores that row's index in lblNomProducto.Tag. A later click on a predefined
' observation panel reads that index to find both the gridObs row and the linked detail line. A
' priced observation either raises a single-unit line or splits one unit off into a new line. The
' confirm button saves the observations and returns OK only when a line was changed.
Imports PanelTactil2017

Partial Public Class FrmObservacionesCocina
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The panel's Valor holds a CountedItem: Id identifies the predefined observation, Title is
    ''' its text and Score is its price.
    ''' </summary>
    Public Sub objPanel_obs_Click(sender As Object, contenedor As ObjetoPanel)
        Dim ListadoPanel As New ObjetoPanel
        ListadoPanel = contenedor
        If ListadoPanel.Valor Is Nothing Then Exit Sub
        Dim Obs As App.CashDeskHelpers.CountedItem
        Obs = CType(ListadoPanel.Valor, App.CashDeskHelpers.CountedItem)
        ' While the delete panel is visible, a click removes the predefined observation instead of
        ' adding it, and the delete mode ends after one removal.
        If PanelEliminarObs.Visible Then
            eliminarObsPred(Obs.Id)
            Me.PanelEliminarObs.Visible = False
        Else
            ' The Tag was set by gridDetalles_CellClick to the gridObs row added for the clicked
            ' line, so a line must have been clicked first.
            Dim indice As Integer = CInt(Me.lblNomProducto.Tag)
            Dim obs1 As String = IIf(gridObs.Rows(indice).Cells("Observaciones").Value Is Nothing, "", gridObs.Rows(indice).Cells("Observaciones").Value)

            'SI TRAE PRECIO
            If Obs.Score > 0 Then
                ' The current row is the fallback; the loop replaces it with the detail line whose
                ' regnumFactDetallado matches the fila_obs stored in the observation row.
                Dim filaSelect As Integer = Me.grid_Detalles.CurrentRow.Index
                For Each filaDet As DataGridViewRow In Me.grid_Detalles.Rows
                    If Object.Equals(filaDet.Cells("regnumFactDetallado").Value, gridObs.Rows(indice).Cells("fila_obs").Value) Then
                        filaSelect = filaDet.Index
                        Exit For
                    End If
                Next
                If filaSelect > -1 Then
                    ' With one unit the price is added to that line directly; with more units one
                    ' unit is split into its own line so that only that unit pays for the
                    ' observation.
                    If (Me.grid_Detalles.Rows(filaSelect).Cells("UNIDADES").Value = 1) Then
                        Dim totalLinea As Double = Me.grid_Detalles.Rows(filaSelect).Cells("TOTAL").Value
                        Me.grid_Detalles.Rows(filaSelect).Cells("TOTAL").Value = totalLinea + Obs.Score
                        Me.grid_Detalles.Rows(filaSelect).Cells("TotalEtiqueta").Value = CDbl(Me.grid_Detalles.Rows(filaSelect).Cells("TotalEtiqueta").Value) + Obs.Score
                        ' LINEA DE PAGO is only raised when the cell already holds a value.
                        If (Me.grid_Detalles.Rows(filaSelect).Cells("LINEA DE PAGO").Value IsNot Nothing) Then
                            Me.grid_Detalles.Rows(filaSelect).Cells("LINEA DE PAGO").Value += Obs.Score
                        End If

                        'REALZAMOS CALCULO DE LA FILA DETALLE
                        Dim IvaT As Double = App.CashDeskHelpers.gFactura.ObtenerValorImpuesto(App.CashDeskHelpers.cfg_impuesProd, Me.grid_Detalles.Rows(filaSelect).Cells("TOTAL").Value - Me.grid_Detalles.Rows(filaSelect).Cells("PVPPROD").Value, Me.grid_Detalles.Rows(filaSelect).Cells("IVAPROD").Value)
                        ' The tax in ivacalc is recomputed by gFactura.ObtenerValorImpuesto on
                        ' TOTAL minus PVPPROD at the IVAPROD rate, after the price was added.
                        Me.grid_Detalles.Rows(filaSelect).Cells("ivacalc").Value = IvaT

                        App.CashDeskHelpers.gFactura.ModificarFilaVenta(App.CashDeskHelpers.Connection2, App.CashDeskHelpers.CurrentSaleNumber, Me.grid_Detalles.Rows(filaSelect), _detailRows, _cashTotalsBox)

                        ' A changed sale makes the confirm button close the form with OK.
                        _changesMade = True
                    Else
                        ' Example: 3 units with TotalEtiqueta 2.50 and a price of 0.50 give a new
                        ' line of 1 unit totalling 3.00, and the original line becomes 2 units
                        ' with TOTAL 5.00.
                        Dim total As Double = (CDbl(Me.grid_Detalles.Rows(filaSelect).Cells("TotalEtiqueta").Value) + Obs.Score)
                        Dim IvaIntr As Double = App.CashDeskHelpers.gFactura.ObtenerValorImpuesto(App.CashDeskHelpers.cfg_impuesProd, total, Me.grid_Detalles.Rows(filaSelect).Cells("IVAPROD").Value)
                        InsertDetailLog(total, total, 1, IvaIntr)
                        ' The header totals are refreshed right after the new line is written,
                        ' before the original line is reduced.
                        App.CashDeskHelpers.gFactura.ModificarTotalesCabeceraFactura(App.CashDeskHelpers.Connection2, App.CashDeskHelpers.CurrentSaleNumber, _cashTotalsBox)

                        Me.grid_Detalles.Rows(filaSelect).Cells("UNIDADES").Value = CDbl(Me.grid_Detalles.Rows(filaSelect).Cells("UNIDADES").Value) - 1
                        ' TOTAL is rebuilt as unit price times the remaining units rather than by
                        ' subtracting, so it matches TotalEtiqueta exactly.
                        Me.grid_Detalles.Rows(filaSelect).Cells("TOTAL").Value = Me.grid_Detalles.Rows(filaSelect).Cells("TotalEtiqueta").Value * CDbl(Me.grid_Detalles.Rows(filaSelect).Cells("UNIDADES").Value)

                        'REALZAMOS CALCULO DE LA FILA DETALLE
                        IvaIntr = App.CashDeskHelpers.gFactura.ObtenerValorImpuesto(App.CashDeskHelpers.cfg_impuesProd, Me.grid_Detalles.Rows(filaSelect).Cells("TOTAL").Value - Me.grid_Detalles.Rows(filaSelect).Cells("PVPPROD").Value, Me.grid_Detalles.Rows(filaSelect).Cells("IVAPROD").Value)
                        Me.grid_Detalles.Rows(filaSelect).Cells("ivacalc").Value = IvaIntr

                        App.CashDeskHelpers.gFactura.ModificarFilaVenta(App.CashDeskHelpers.Connection2, App.CashDeskHelpers.CurrentSaleNumber, Me.grid_Detalles.Rows(filaSelect), _detailRows, _cashTotalsBox)

                        ' The grid is emptied and reloaded from the sale so it shows the newly
                        ' inserted line.
                        While Me.grid_Detalles.Rows.Count > 0
                            Me.grid_Detalles.Rows.RemoveAt(0)
                        End While
                        App.CashDeskHelpers.gFactura.ObtenerDatosDetalle(App.CashDeskHelpers.Connection2, App.CashDeskHelpers.CurrentSaleNumber, Me.grid_Detalles)
                        If Not IsNothing(Me.lblNomProducto.Tag) Then
                            Dim indice11 As Integer = CInt(Me.lblNomProducto.Tag)
                            ' The observation is relinked to the last row of the reloaded grid, so
                            ' its fila_obs now points at the split-off line.
                            Me.gridObs.Rows(indice11).Cells("fila_obs").Value = Me.grid_Detalles.Rows(Me.grid_Detalles.Rows.Count - 1).Cells("regnumFactDetallado").Value

                        End If

                        _changesMade = True

                    End If
                End If
            End If
            ' Observations for the same line are joined with three spaces.
            If obs1.Length > 0 Then
                Me.gridObs.Rows(indice).Cells("Observaciones").Value = obs1 & "   " & Obs.Title
            Else
                Me.gridObs.Rows(indice).Cells("Observaciones").Value = Obs.Title
            End If
        End If

    End Sub



    ''' <summary>
    ''' Builds the insert text piece by piece from grid_Detalles.CurrentRow and the given totals,
    ''' units and tax, then writes it into reg_vent.
    ''' </summary>
    Private Sub InsertDetailLog(TOTAL2 As Double, TOTAL As Double, UNIDADES As Double, IVA As Double)

        Dim sqlUpdate As String = ""
        sqlUpdate = App.StringTable.GetText(4118) & App.CashDeskHelpers.CurrentSaleNumber & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4146) & grid_Detalles.CurrentRow.Cells("idFamTpv").Value & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4161) & grid_Detalles.CurrentRow.Cells("PRODUCTO").Value & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(52988) & UNIDADES & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4201) & grid_Detalles.CurrentRow.Cells(App.StringTable.GetText(984)).Value & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(53007) & TOTAL & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4252) & grid_Detalles.CurrentRow.Cells("PVPPROD").Value & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(53022) & TOTAL2 & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4300) & IVA & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4319) & grid_Detalles.CurrentRow.Cells("IVAPROD").Value & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4346) & grid_Detalles.CurrentRow.Cells("PMANG").Value & App.StringTable.GetText(4143)
        ' When PMANG is -1, an empty quoted text is written in place of the PROMOCION value.
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4371) & IIf(grid_Detalles.CurrentRow.Cells("PMANG").Value = -1, "''", grid_Detalles.CurrentRow.Cells("PROMOCION").Value) & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4402) & 99999 & App.StringTable.GetText(4143)
        sqlUpdate &= App.StringTable.GetText(4417)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4444) & grid_Detalles.CurrentRow.Cells(App.StringTable.GetText(35577)).Value & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4508) & grid_Detalles.CurrentRow.Cells(App.StringTable.GetText(73112)).Value & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4542) & grid_Detalles.CurrentRow.Cells("CodArticulo").Value & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4571) & grid_Detalles.CurrentRow.Cells(App.StringTable.GetText(1577)).Value & App.StringTable.GetText(4143)
        sqlUpdate = sqlUpdate & App.StringTable.GetText(4584) & grid_Detalles.CurrentRow.Cells(App.StringTable.GetText(73150)).Value & App.StringTable.GetText(4143)
        sqlUpdate &= App.StringTable.GetText(53047)
        sqlUpdate &= App.StringTable.GetText(53068)

        App.CashDeskHelpers.Connection2.Insert_BD_Local("reg_vent", sqlUpdate, "", False, "")


        ' Called after every insert, so the detail indices of the sale are rebuilt each time a
        ' line is added.
        App.CashDeskHelpers.gFactura.RestaurarIndices(App.CashDeskHelpers.Connection2, App.CashDeskHelpers.CurrentSaleNumber)
    End Sub

    Public Sub eliminarObsPred(ByVal codigo As Integer)

        ' The code is an Integer, so the WHERE clause can only hold a number.
        App.CashDeskHelpers.Connection2.Delete_BD_Local("obs", "", False, " WHERE codigo = " & codigo)
        cargarObsPredefinidas()

    End Sub


    Private Sub ConfirmButton_Click(sender As Object, e As EventArgs) Handles bt_salir_obs.Click

        Me.SaveObservationsToDatabase(App.CashDeskHelpers.CurrentSaleNumber)
        ' The observations are saved first, whatever the outcome; only the dialog result depends
        ' on whether a priced observation changed the sale.
        If _changesMade Then Me.DialogResult = System.Windows.Forms.DialogResult.OK Else Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub GuardarObservaciones(numventa As String, textoObs As String)


        Dim r As DataTableReader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(App.StringTable.GetText(79097) & numventa)

        ' The text is only written when the lookup for the sale returns a row; otherwise nothing
        ' is saved.
        If r.Read = True Then
            ' Single quotes are doubled so the text stays inside one quoted SQL literal, and
            ' surrounding spaces are trimmed.
            Dim afected As Integer = App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(79200) & Trim(textoObs).Replace("'", "''") & App.StringTable.GetText(13071))

        End If

        r.Close()

    End Sub

    Private Sub gridDetalles_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Detalles.CellClick
        ' A row index of -1 means the header was clicked, so no observation row is started.
        If e.RowIndex > -1 Then
            Dim idComensal As Integer = obtenercomensal(grid_Detalles.Rows(e.RowIndex).Cells("idFamTpv").Value, grid_Detalles.Rows(e.RowIndex).Cells("regnumFactDetallado").Value)
            Me.PanelobsPred.Visible = True
            Me.lblNomProducto.Text = grid_Detalles.Rows(e.RowIndex).Cells("PRODUCTO").Value

            Dim filaSelect As Integer = Me.grid_Detalles.CurrentRow.Index
            Dim FilaActiva As Integer = -1
            ' Each click adds a new observation row, even for a line that already has one.
            Me.gridObs.Rows.Add()
            FilaActiva = Me.gridObs.Rows.Count - 1
            ' This index is what objPanel_obs_Click later reads to know which observation row to
            ' fill.
            Me.lblNomProducto.Tag = FilaActiva
            Me.gridObs.Rows(FilaActiva).Cells("Art_Principal").Value = Me.grid_Detalles.Rows(e.RowIndex).Cells("PRODUCTO").Value
            Me.gridObs.Rows(FilaActiva).Cells("num_op").Value = Me.grid_Detalles.Rows(e.RowIndex).Cells("CodArticulo").Value
            Me.gridObs.Rows(FilaActiva).Cells("familia").Value = Me.grid_Detalles.Rows(e.RowIndex).Cells("idFamTpv").Value
            Me.gridObs.Rows(FilaActiva).Cells("idFamilia").Value = idComensal
            ' The new row starts with price 0 and Tipo_Obs -1 until an observation is chosen.
            Me.gridObs.Rows(FilaActiva).Cells("precio").Value = 0
            Me.gridObs.Rows(FilaActiva).Cells("Tipo_Obs").Value = -1
            ' fila_obs links the observation to its detail line by regnumFactDetallado, the key
            ' objPanel_obs_Click searches for.
            Me.gridObs.Rows(FilaActiva).Cells("fila_obs").Value = Me.grid_Detalles.Rows(e.RowIndex).Cells("regnumFactDetallado").Value

            ' The first observation row is left unselected and every later one is selected.
            If FilaActiva = 0 Then
                Me.gridObs.Rows(FilaActiva).Selected = False
            Else
                Me.gridObs.Rows(FilaActiva).Selected = True
            End If
        End If

    End Sub

End Class
