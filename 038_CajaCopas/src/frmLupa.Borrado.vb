' Deletes the selected sale line from this lookup form after a permission check, choosing one of
' three paths from flag cells in the row. One path passes the row to gFactura.EliminarMenu. A
' second compares three values from GetSequenceValue and, when allowed, logs an incident, removes
' the row and rewrites a line through RecalculateLineTaxes. The third updates local records,
' prints kitchen tickets first when obtenerIndiceEnvioCocina finds an earlier value, logs an
' incident and removes the row. Each query goes through Connection2, and each reader is closed
' after one pass.
Imports App
Imports App.CashDeskHelpers

Partial Public Class frmLupa
    Inherits Form

    ''' <summary>
    ''' Shared by the button and the image; if PedirClave_Permiso returns False the sub exits
    ''' without closing the form.
    ''' </summary>
    Private Sub BorrarLinea(sender As Object, e As EventArgs) Handles btnBorrar.Click, imgborrar.Click

        If PedirClave_Permiso() = False Then Exit Sub

        ' This flag is tested first, so a row with it set never reaches the other two branches.
        If SelectedRow.Cells(StringTable.GetText(1118)).Value = True Then

            gFactura.EliminarMenu(Connection2, CurrentSaleNumber, SelectedRow, SearchTextBox)

        ElseIf SelectedRow.Cells(StringTable.GetText(35577)).Value = True And SelectedRow.Cells(StringTable.GetText(1577)).Value = 1 Then

            ' Reached only when the second flag is True and the cell read through 1577 equals 1;
            ' otherwise the third branch runs.
            Dim indiceEnvio, numUnidades, indiceActual As Integer
            Dim IDLineaModificada As Integer

            ' The send index and unit count are copied out before the row is removed at the
            ' deletion call, because both are still needed afterwards.
            indiceEnvio = CInt(SelectedRow.Cells(StringTable.GetText(73150)).Value)
            numUnidades = CInt(SelectedRow.Cells(StringTable.GetText(26477)).Value)

            ' The same send index and sale are read with tipo 1, 2 and 3 to get three values for
            ' comparison.
            indiceActual = GetSequenceValue(1, CInt(SelectedRow.Cells(StringTable.GetText(73150)).Value), CurrentSaleNumber)
            IDLineaModificada = GetSequenceValue(2, CInt(SelectedRow.Cells(StringTable.GetText(73150)).Value), CurrentSaleNumber)
            Dim IDLineaFinal As Integer = GetSequenceValue(3, CInt(SelectedRow.Cells(StringTable.GetText(73150)).Value), CurrentSaleNumber)

            ' Deletion proceeds only when indiceActual is strictly greater than both other values;
            ' for example 5 against 3 and 7 is refused because 5 <= 7, while 5 against 3 and 4
            ' goes ahead.
            If (indiceActual <= IDLineaModificada Or indiceActual <= IDLineaFinal) Then
                MsgBox(StringTable.GetText(73175), MsgBoxStyle.OkOnly, Nothing)

            Else

                ' Incident code 125 is logged when this cell is above zero and 126 for zero or
                ' below; the third branch uses the same rule.
                If SelectedRow.Cells(StringTable.GetText(1269)).Value > 0 Then
                    Connection2.GenerarIncidencia(StringTable.GetText(4666), "", "", "", CStr(125), OperatorId, StringTable.GetText(73264) & CurrentSaleNumber & StringTable.GetText(73321) & SelectedRow.Cells(StringTable.GetText(616)).Value)
                Else
                    Connection2.GenerarIncidencia(StringTable.GetText(4666), "", "", "", CStr(126), OperatorId, StringTable.GetText(73264) & CurrentSaleNumber & StringTable.GetText(73382) & SelectedRow.Cells(StringTable.GetText(616)).Value)
                End If

                gFactura.EliminarFilaVenta(Connection2, CurrentSaleNumber, SelectedRow, SearchTextBox)

                ' Re-read after the row is removed so the recalculation gets the post-deletion
                ' value, which becomes the quantity in RecalculateLineTaxes.
                indiceActual = GetSequenceValue(1, indiceEnvio, CurrentSaleNumber)

                ' numUnidades is passed as the unidadesFacturacion value that is built into the
                ' lookup query.
                RecalculateLineTaxes(indiceEnvio, CurrentSaleNumber, numUnidades, indiceActual)

            End If

        Else

            ' obtenerIndiceEnvioCocina returns 1 when nothing is stored, so a value above 1 means
            ' an earlier value exists.
            Dim indiceActual As Long = obtenerIndiceEnvioCocina(CurrentSaleNumber)
            Dim consultaLineas As String

            If indiceActual > 1 Then

                Dim consultaCadena As String = ""
                consultaCadena = consultaCadena & StringTable.GetText(73407)

                ' The update runs before PrintKitchenTickets, and GrabacionBD runs only after
                ' printing.
                Dim numRegistrosActualizados As Integer = Connection2.Update_BD_Local(StringTable.GetText(4666), consultaCadena, "", False, StringTable.GetText(73430) & CurrentSaleNumber & StringTable.GetText(43991) & SelectedRow.Cells(StringTable.GetText(576)).Value & StringTable.GetText(73455) & SelectedRow.Cells(StringTable.GetText(1554)).Value, False, "", "", "", -1)

                PrintKitchenTickets()

                Dim numGrabados As Integer = Connection2.GrabacionBD(StringTable.GetText(73482) & CurrentSaleNumber & StringTable.GetText(73616) & SelectedRow.Cells(StringTable.GetText(576)).Value)

            End If

            ' Uses the same filter text as the other two updates in this branch: sale number plus
            ' the two row cells.
            Connection2.Update_BD_Local(StringTable.GetText(4666), StringTable.GetText(43945) & SelectedRow.Cells(StringTable.GetText(1269)).Value & StringTable.GetText(4143), "", False, StringTable.GetText(73430) & CurrentSaleNumber & StringTable.GetText(43991) & SelectedRow.Cells(StringTable.GetText(576)).Value & StringTable.GetText(73455) & SelectedRow.Cells(StringTable.GetText(1554)).Value, False, "", "", "", -1)

            If SelectedRow.Cells(StringTable.GetText(1269)).Value > 0 Then
                Connection2.GenerarIncidencia(StringTable.GetText(4666), "", "", "", CStr(125), OperatorId, StringTable.GetText(73264) & CurrentSaleNumber & StringTable.GetText(73321) & SelectedRow.Cells(StringTable.GetText(616)).Value)
            Else
                Connection2.GenerarIncidencia(StringTable.GetText(4666), "", "", "", CStr(126), OperatorId, StringTable.GetText(73264) & CurrentSaleNumber & StringTable.GetText(73382) & SelectedRow.Cells(StringTable.GetText(616)).Value)
            End If

            consultaLineas = ""
            consultaLineas = consultaLineas & StringTable.GetText(67031) & SelectedRow.Cells(StringTable.GetText(536)).Value & StringTable.GetText(4143)

            Dim numLineasActualizadas As Integer = Connection2.Update_BD_Local(StringTable.GetText(4666), consultaLineas, "", False, StringTable.GetText(73430) & CurrentSaleNumber & StringTable.GetText(43991) & SelectedRow.Cells(StringTable.GetText(576)).Value & StringTable.GetText(73455) & SelectedRow.Cells(StringTable.GetText(1554)).Value, False, "", "", "", -1)

            ' The row is removed last, so every earlier step can still read its cells from
            ' SelectedRow.
            gFactura.EliminarFilaVenta(Connection2, CurrentSaleNumber, SelectedRow, SearchTextBox)

        End If

        ' Every branch reaches here, including the refused one that only shows a message.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()

    End Sub


    ''' <summary>
    ''' Returns one more than the column value in the first returned row; for example a stored 3
    ''' gives 4. With no row or a DBNull value it returns 1.
    ''' </summary>
    Public Function obtenerIndiceEnvioCocina(numpedido As Long) As Integer

        Dim indice As Integer = 1
        Dim consulta As String = StringTable.GetText(44586) & numpedido

        Dim peticiones As DataTableReader = Connection2.ConsultaBD_DataTableReader(consulta)

        If peticiones.Read Then
            If Not IsDBNull(peticiones(StringTable.GetText(8331))) Then
                indice = peticiones(StringTable.GetText(8331)) + 1
            End If
        End If

        ' The reader is closed before returning.
        peticiones.Close()

        Return indice

    End Function

    ''' <summary>
    ''' Each row whose two checked columns are both non-null gets a new Imprimir and one
    ''' imprimirEnvioCocina call; rows with either one null are skipped.
    ''' </summary>
    Private Sub PrintKitchenTickets()

        Dim cad As String = StringTable.GetText(42372) & ClientAddress & StringTable.GetText(13245)
        Dim dt As DataTableReader = Connection2.ConsultaBD_DataTableReader(cad)

        While dt.Read
            If Not IsDBNull(dt.Item(StringTable.GetText(43130))) And Not IsDBNull(dt.Item(StringTable.GetText(43149))) Then

                Dim idDescripcion As Long = -1
                ' Both ids start at -1 before their lookup calls, and the lookups are repeated for
                ' every printed row with the same sale number.
                Dim descripcion As String = FindDescriptionAndId(CurrentSaleNumber, idDescripcion)
                Dim numeroCopia As Long = CurrentSaleNumber
                Dim nombre As String
                Dim impresion As DisenoTicket.Imprimir
                Dim idNombre As Long = -1
                nombre = FindNameAndId(numeroCopia, idNombre)
                impresion = New DisenoTicket.Imprimir(Connection2, BranchCode & LicenseSerial, RoundingDigits, -1, 1, False)

                Dim resultado As String = impresion.imprimirEnvioCocina(KitchenPrinter, CurrentSaleNumber, RoundingDigits, CStr(dt.Item(StringTable.GetText(43130))), CLng(dt.Item(StringTable.GetText(43149))), CStr(dt.Item(StringTable.GetText(43164))), idDescripcion, descripcion, nombre, CStr(SelectedRow.Cells(StringTable.GetText(816)).Value), False, -1, -1)

            End If
        End While

        ' Called once after the loop, even when no row was printed, and before the reader is
        ' closed.
        UpdateKitchenOrder(CStr(CurrentSaleNumber))
        dt.Close()

    End Sub

    ''' <summary>
    ''' tipo picks which of the three values BorrarLinea compares (1, 2 or 3); the result is 0 when
    ''' no row comes back or the column is DBNull.
    ''' </summary>
    Private Function GetSequenceValue(tipo As Integer, indiceEnvio As Integer, numeroPedido As Long) As Integer

        Dim consulta As String = StringTable.GetText(73651) & tipo & StringTable.GetText(73791) & indiceEnvio & StringTable.GetText(73870) & numeroPedido
        Dim lector As DataTableReader = Connection2.ConsultaBD_DataTableReader(consulta)
        Dim valor As Integer = 0

        If lector.Read Then
            valor = CInt(IIf(IsDBNull(lector(StringTable.GetText(13726))), 0, lector(StringTable.GetText(13726))))
        End If

        lector.Close()

        Return valor

    End Function

    ''' <summary>
    ''' Only the first matching row is rewritten; if there is none, nothing is updated and the
    ''' header totals are not recomputed.
    ''' </summary>
    Private Sub RecalculateLineTaxes(indiceEnvio As Integer, numeroPedido As Long, unidadesFacturacion As Long, Optional unidades As Integer = 0)

        Dim consulta As String = StringTable.GetText(73907) & indiceEnvio & StringTable.GetText(73870) & numeroPedido & StringTable.GetText(74037) & unidadesFacturacion & StringTable.GetText(44894)
        Dim lector As DataTableReader = Connection2.ConsultaBD_DataTableReader(consulta)

        If lector.Read Then

            Dim precio As Double = CDbl(lector(StringTable.GetText(639)))
            Dim numLinea As Long = CLng(lector(StringTable.GetText(171)))
            Dim importe As Double = CDbl(lector(StringTable.GetText(1208)))
            Dim porcentajeImpuesto As Double = CDbl(lector(StringTable.GetText(74070)))
            ' The new quantity comes from the unidades argument (default 0), not from the row; for
            ' example price 2.5 with unidades 4 gives an amount of 10, and the tax is computed
            ' from that 10.
            Dim cantidad As Double = unidades
            Dim impuesto As Double = gFactura.ObtenerValorImpuesto(TaxRegime, precio * cantidad, porcentajeImpuesto)

            Dim consultaSet As String = StringTable.GetText(67031) & cantidad & StringTable.GetText(4143)
            ' InvariantCulture keeps a period as the decimal separator in the built text whatever
            ' the machine locale.
            consultaSet = consultaSet & StringTable.GetText(74095) & (cantidad * precio).ToString(System.Globalization.CultureInfo.InvariantCulture) & StringTable.GetText(4143)
            consultaSet = consultaSet & StringTable.GetText(66333) & impuesto.ToString(System.Globalization.CultureInfo.InvariantCulture) & StringTable.GetText(4143)

            Dim numRegistros As Integer = Connection2.Update_BD_Local(StringTable.GetText(4666), consultaSet, "", False, StringTable.GetText(74110) & indiceEnvio & StringTable.GetText(73870) & numeroPedido & StringTable.GetText(74157) & numLinea, False, "", "", "", -1)

            ' Header totals are recomputed only after the line update, so they include the new
            ' amount and tax.
            gFactura.ModificarTotalesCabeceraFactura(Connection2, numeroPedido, SearchTextBox)

        End If

    End Sub

End Class
