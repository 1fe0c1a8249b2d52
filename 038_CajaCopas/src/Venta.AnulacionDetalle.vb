' Inserts rows into a local table through the ConexionNet connection, one per detail row of an
' invoice or of a single line within it. Each method first runs a select built from
' App.StringTable fragments plus the invoice number. It then walks the resulting DataTableReader
' and, for every row read, builds a statement from that row's columns and the current date and
' time, which it passes to Insert_BD_Local. The grid-row overload only extracts the line filter
' from a DataGridViewRow and delegates to the filtered Temp overload. AnularDetalle_Factura
' repeats the same column list but uses different base queries and closing fragments.
Imports UtilidadesNet
Partial Public Class Venta

    ''' <summary>
    ''' The optional codigo, codEmp and linea default to -1, which leaves the whole invoice
    ''' selected; a codigo of 0 or more restricts the select to one line.
    ''' </summary>
    Public Sub AnularDetalle_Factura_Temp(ByVal bd As ConexionNet, ByVal NumFactura As Long, Optional codigo As Long = -1, Optional codEmp As Long = -1, Optional linea As Integer = -1)

        Dim strQuery As String
        Dim DtrIncidencias As System.Data.DataTableReader

        strQuery = App.StringTable.GetText(108827) & NumFactura

        ' Only codigo decides whether the line filter is added; codEmp and linea are appended as
        ' passed, so with codigo = 5 and the other defaults left alone, the filter carries -1 for
        ' both.
        If codigo > -1 Then
            strQuery &= App.StringTable.GetText(108938) & codigo & App.StringTable.GetText(108969) & codEmp & App.StringTable.GetText(63099) & linea
        End If

        ' The reader stays open for the whole loop and is closed only after the last row has been
        ' read.
        DtrIncidencias = bd.ConsultaBD_DataTableReader(strQuery)

        ' One insert is made per row read, so a select that returns no rows inserts nothing.
        While DtrIncidencias.Read()
            Dim SQLUpdate As String
            SQLUpdate = App.StringTable.GetText(4118) & DtrIncidencias(App.StringTable.GetText(931)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(4146) & DtrIncidencias(App.StringTable.GetText(3582)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(4161) & DtrIncidencias(App.StringTable.GetText(599)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(52988) & DtrIncidencias(App.StringTable.GetText(82333)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(53007) & DtrIncidencias(App.StringTable.GetText(667)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(66352) & DtrIncidencias(App.StringTable.GetText(17821)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(82350) & DtrIncidencias(App.StringTable.GetText(969)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(53022) & DtrIncidencias(App.StringTable.GetText(82367)) & App.StringTable.GetText(4143)
            ' Any value other than -1 is written as 0, so a stored 1 or 0 becomes 0 and only -1
            ' passes through unchanged.
            SQLUpdate &= App.StringTable.GetText(4444) & IIf(DtrIncidencias(App.StringTable.GetText(1071)) = -1, -1, 0) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(4508) & IIf(DtrIncidencias(App.StringTable.GetText(1100)) = -1, -1, 0) & App.StringTable.GetText(4143)
            ' A DBNull in this column is replaced by the fixed StringTable text 4115 instead of
            ' the column value.
            SQLUpdate &= App.StringTable.GetText(67050) & IIf(IsDBNull(DtrIncidencias(App.StringTable.GetText(26498))), App.StringTable.GetText(4115), DtrIncidencias(App.StringTable.GetText(26498))) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(66333) & DtrIncidencias(App.StringTable.GetText(1225)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(82405) & DtrIncidencias(App.StringTable.GetText(1299)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(4346) & DtrIncidencias(App.StringTable.GetText(82432)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(4371) & DtrIncidencias(App.StringTable.GetText(3635)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(109010)
            ' Date and time are read from the local clock as each row is processed and use the
            ' current culture's short formats, so rows from one call can differ if the minute
            ' changes during the loop.
            SQLUpdate &= App.StringTable.GetText(109029) & DateTime.Now.ToShortDateString() & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(109060) & DateTime.Now.ToShortTimeString() & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(43945) & DtrIncidencias(App.StringTable.GetText(1269)) & App.StringTable.GetText(4143)
            ' This extra fragment is added only when OwnerEmail holds text, and CLng then requires
            ' that text to be numeric, otherwise the conversion throws.
            If App.CashDeskHelpers.OwnerEmail.Length > 0 Then
                SQLUpdate &= App.StringTable.GetText(109089) & CLng(IIf(App.CashDeskHelpers.OwnerEmail = "", -1, App.CashDeskHelpers.OwnerEmail)) & App.StringTable.GetText(4143)
            End If
            SQLUpdate &= App.StringTable.GetText(109126)

            ' Each row is inserted by its own call, always with the table argument taken from
            ' StringTable 109141.
            bd.Insert_BD_Local(App.StringTable.GetText(109141), SQLUpdate, "", False, "")
        End While
        DtrIncidencias.Close()

    End Sub

    ''' <summary>
    ''' esBoleta selects a different base query, while the per-row column list matches the Temp
    ''' variant.
    ''' </summary>
    Public Sub AnularDetalle_Factura(ByVal bd As ConexionNet, ByVal NumFactura As Long, esBoleta As Boolean, Optional codigo As Long = -1, Optional codEmp As Long = -1, Optional linea As Integer = -1)

        Dim strQuery As String
        Dim DtrIncidencias As System.Data.DataTableReader

        strQuery = App.StringTable.GetText(109196) & NumFactura
        ' The boleta query replaces the invoice query rather than extending it, so the line filter
        ' below is appended to whichever base was chosen.
        If esBoleta Then : strQuery = App.StringTable.GetText(109297) & NumFactura : End If

        If codigo > -1 Then
            strQuery &= App.StringTable.GetText(108938) & codigo & App.StringTable.GetText(108969) & codEmp & App.StringTable.GetText(63099) & linea
        End If

        DtrIncidencias = bd.ConsultaBD_DataTableReader(strQuery)

        While DtrIncidencias.Read()
            Dim SQLUpdate As String
            SQLUpdate = App.StringTable.GetText(4118) & DtrIncidencias(App.StringTable.GetText(931)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(4146) & DtrIncidencias(App.StringTable.GetText(3582)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(4161) & DtrIncidencias(App.StringTable.GetText(599)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(52988) & DtrIncidencias(App.StringTable.GetText(82333)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(53007) & DtrIncidencias(App.StringTable.GetText(667)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(66352) & DtrIncidencias(App.StringTable.GetText(17821)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(82350) & DtrIncidencias(App.StringTable.GetText(969)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(53022) & DtrIncidencias(App.StringTable.GetText(82367)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(4444) & IIf(DtrIncidencias(App.StringTable.GetText(1071)) = -1, -1, 0) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(4508) & IIf(DtrIncidencias(App.StringTable.GetText(1100)) = -1, -1, 0) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(67050) & IIf(IsDBNull(DtrIncidencias(App.StringTable.GetText(26498))), App.StringTable.GetText(4115), DtrIncidencias(App.StringTable.GetText(26498))) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(66333) & DtrIncidencias(App.StringTable.GetText(1225)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(82405) & DtrIncidencias(App.StringTable.GetText(1299)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(4346) & DtrIncidencias(App.StringTable.GetText(82432)) & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(4371) & DtrIncidencias(App.StringTable.GetText(3635)) & App.StringTable.GetText(4143)
            ' Unlike the Temp variant, fragments 109396 and 109415 frame the date and time here,
            ' and neither the owner value nor the 43945 field is added.
            SQLUpdate &= App.StringTable.GetText(109396)
            SQLUpdate &= App.StringTable.GetText(109029) & DateTime.Now.ToShortDateString() & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(109060) & DateTime.Now.ToShortTimeString() & App.StringTable.GetText(4143)
            SQLUpdate &= App.StringTable.GetText(109415)

            bd.Insert_BD_Local(App.StringTable.GetText(109141), SQLUpdate, "", False, "")
        End While
        DtrIncidencias.Close()

    End Sub

    Public Sub AnularDetalle_Factura_Temp(ByVal bd As ConexionNet, ByVal numFactura As Long, ByVal fila As System.Windows.Forms.DataGridViewRow)
        ' The three cells must hold values that CLng and CInt can convert; a DBNull or non-numeric
        ' cell makes the conversion throw before any query runs.
        Call AnularDetalle_Factura_Temp(bd, numFactura, CLng(fila.Cells(App.StringTable.GetText(576)).Value), CLng(fila.Cells(App.StringTable.GetText(1440)).Value), CInt(fila.Cells(App.StringTable.GetText(1554)).Value))
    End Sub
End Class
