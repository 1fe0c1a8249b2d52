' Writes one line of a partial-payment sale into a local table. The statement text is built by
' joining string-table fragments with the current sale number and cell values from a grid row. Two
' variants read the same fields, in the same order, from rows whose columns carry different names.
' The nuevo flag picks between inserting a new line and updating the line matched by sale number
' and one row cell.
Partial Public Class frmCobroParcial
    Inherits Form


#Region "Inserts BD"


    ''' <summary>
    ''' Builds one column-value text that both branches share. The insert branch appends two more
    ''' fragments. The update branch sends the shared text unchanged, with a filter on the sale
    ''' number and the row cell named by text 1554. Each cell value is joined in its default string
    ''' form, so a Nothing cell adds an empty piece.
    ''' </summary>
    Public Sub GrabarDetalleFacturaTemp(ByVal filaGrid As DataGridViewRow, ByVal nuevo As Boolean)
        Dim sql As String = ""

        ' Each field is written as a fragment, then the value, then the fragment from text 4143.
        ' The sale number comes from the shared helpers, not from the row.
        sql = App.StringTable.GetText(4118) & App.CashDeskHelpers.CurrentSaleNumber & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4146) & filaGrid.Cells(App.StringTable.GetText(576)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4161) & filaGrid.Cells(App.StringTable.GetText(616)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(52988) & filaGrid.Cells(App.StringTable.GetText(536)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4201) & filaGrid.Cells(App.StringTable.GetText(984)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(53007) & filaGrid.Cells(App.StringTable.GetText(667)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4252) & filaGrid.Cells(App.StringTable.GetText(741)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(53022) & filaGrid.Cells(App.StringTable.GetText(680)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4300) & filaGrid.Cells(App.StringTable.GetText(1242)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4319) & filaGrid.Cells(App.StringTable.GetText(1357)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4346) & filaGrid.Cells(App.StringTable.GetText(1440)).Value & App.StringTable.GetText(4143)
        ' IIf evaluates both branches, so the cell named by text 816 is read even when the cell
        ' named by text 1440 holds -1. In that case an empty piece is written instead. The
        ' comparison is late-bound, so a non-numeric text in that cell throws.
        sql = sql & App.StringTable.GetText(4371) & IIf(filaGrid.Cells(App.StringTable.GetText(1440)).Value = -1, "", filaGrid.Cells(App.StringTable.GetText(816)).Value) & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4402) & filaGrid.Cells(App.StringTable.GetText(1554)).Value & App.StringTable.GetText(4143)
        ' These three fragments, and the two after the next field, are added with no row value
        ' between them.
        sql &= App.StringTable.GetText(4417)
        sql &= App.StringTable.GetText(63011)
        sql &= App.StringTable.GetText(63046)
        sql = sql & App.StringTable.GetText(4542) & filaGrid.Cells(App.StringTable.GetText(1609)).Value & App.StringTable.GetText(4143)
        sql &= App.StringTable.GetText(63061)
        sql &= App.StringTable.GetText(63078)


        ' Only the insert text gets the two fragments below.
        If nuevo Then
            sql &= App.StringTable.GetText(53047)
            sql &= App.StringTable.GetText(53068)

            App.CashDeskHelpers.Connection2.Insert_BD_Local(App.StringTable.GetText(4666), sql, "", False, "")

        Else
            ' The filter joins text 43962, the sale number, text 63099 and the row's cell named by
            ' text 1554. The update therefore touches only lines of the current sale that match
            ' that cell.
            Dim actualizar As Integer = App.CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(4666), sql, "", False, App.StringTable.GetText(43962) & App.CashDeskHelpers.CurrentSaleNumber & App.StringTable.GetText(63099) & filaGrid.Cells(App.StringTable.GetText(1554)).Value, False, "", "", "", -1)
        End If

    End Sub

    ''' <summary>
    ''' Builds the same statement as GrabarDetalleFacturaTemp, field for field, from a grid whose
    ''' columns use a second set of names.
    ''' </summary>
    Public Sub GrabarDetalleFacturaTemp2(ByVal filaGrid As DataGridViewRow, ByVal nuevo As Boolean)
        Dim sql As String = ""

        sql = App.StringTable.GetText(4118) & App.CashDeskHelpers.CurrentSaleNumber & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4146) & filaGrid.Cells(App.StringTable.GetText(2011)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4161) & filaGrid.Cells(App.StringTable.GetText(2038)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(52988) & filaGrid.Cells(App.StringTable.GetText(1980)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4201) & filaGrid.Cells(App.StringTable.GetText(2255)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(53007) & filaGrid.Cells(App.StringTable.GetText(4235)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4252) & filaGrid.Cells(App.StringTable.GetText(2102)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(53022) & filaGrid.Cells(App.StringTable.GetText(2065)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4300) & filaGrid.Cells(App.StringTable.GetText(2369)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4319) & filaGrid.Cells(App.StringTable.GetText(2419)).Value & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4346) & filaGrid.Cells(App.StringTable.GetText(2458)).Value & App.StringTable.GetText(4143)
        ' The same IIf rule applies here. Both branches are evaluated, and -1 in the cell named by
        ' text 2458 writes an empty piece.
        sql = sql & App.StringTable.GetText(4371) & IIf(filaGrid.Cells(App.StringTable.GetText(2458)).Value = -1, "", filaGrid.Cells(App.StringTable.GetText(2135)).Value) & App.StringTable.GetText(4143)
        sql = sql & App.StringTable.GetText(4402) & filaGrid.Cells(App.StringTable.GetText(197)).Value & App.StringTable.GetText(4143)
        sql &= App.StringTable.GetText(4417)
        sql &= App.StringTable.GetText(63011)
        sql &= App.StringTable.GetText(63046)
        sql = sql & App.StringTable.GetText(4542) & filaGrid.Cells(App.StringTable.GetText(309)).Value & App.StringTable.GetText(4143)
        sql &= App.StringTable.GetText(63061)
        sql &= App.StringTable.GetText(63078)


        If nuevo Then
            sql &= App.StringTable.GetText(53047)
            sql &= App.StringTable.GetText(53068)

            App.CashDeskHelpers.Connection2.Insert_BD_Local(App.StringTable.GetText(4666), sql, "", False, "")

        Else
            ' The filter reads the cell named by text 1554, so rows passed here must also have a
            ' column by that name, or the cell lookup throws.
            App.CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(4666), sql, "", False, App.StringTable.GetText(43962) & App.CashDeskHelpers.CurrentSaleNumber & App.StringTable.GetText(63099) & filaGrid.Cells(App.StringTable.GetText(1554)).Value, False, "", "", "", -1)
        End If

    End Sub

#End Region

End Class
