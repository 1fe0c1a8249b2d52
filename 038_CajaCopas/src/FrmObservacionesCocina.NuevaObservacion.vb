' Manages kitchen notes for the current sale's lines shown in gridObs. A cell click either deletes
' a row or selects it, keeping its index in lblNomProducto.Tag, and btnAceptarObs writes the typed
' note into the selected row. SaveObservationsToDatabase replaces the sale's stored notes with the
' grid's contents. New predefined notes go into TBL_CONFIGOBSCOCINA with the next free code, and
' the button list is then rebuilt. Each text box's GotFocus stores it in _focusedTextBox, which
' EscribirTeclado types into, and paints it in the focus colour until LostFocus; Option Strict Off
' allows the late-bound sender.BackColor.
Option Strict Off
Imports System.Linq
Imports UtilidadesNet
Partial Public Class FrmObservacionesCocina
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns one more than the column 51791 value of the last row, in grid order, whose column
    ''' 78526 equals cod and whose column 78614 differs from indice. With no such row the result is
    ''' 1. Example: matching rows holding 2 then 1 give 2, not 3, because the last match wins, not
    ''' the largest.
    ''' </summary>
    Public Function obtenercomensal(ByVal cod As Long, ByVal indice As Long) As Integer
        Dim i As Integer = 0
        For Each row As DataGridViewRow In gridObs.Rows
            If row.Cells(App.StringTable.GetText(78526)).Value = cod And row.Cells(App.StringTable.GetText(78614)).Value <> indice Then
                i = row.Cells(App.StringTable.GetText(51791)).Value
            End If
        Next
        i = i + 1
        Return i
    End Function
    ''' <summary>
    ''' Recording the sender lets EscribirTeclado send on-screen key presses to this box.
    ''' </summary>
    Private Sub OnNewObservationEnter(sender As Object, e As EventArgs) Handles txtNuevaObs.GotFocus
        _focusedTextBox = sender
        txtNuevaObs.BackColor = _colorizer.ObtenerColor_Foco
    End Sub
    Private Sub OnNewObservationLeave(sender As Object, e As EventArgs) Handles txtNuevaObs.LostFocus
        txtNuevaObs.BackColor = _colorizer.ObtenercolorTextBox
    End Sub
    Private Sub ShowNewObservationPanel(sender As Object, e As EventArgs) Handles btnNuevaObs.Click
        PanelNuevaObs.Visible = True
        txtNuevaObs.Focus()
    End Sub
    ''' <summary>
    ''' Empty notes are refused with a message. Otherwise the note is inserted with the code from
    ''' ObtenerCodObs, the panel is hidden and its fields are reset.
    ''' </summary>
    Private Sub SaveNewObservation(sender As Object, e As EventArgs) Handles btnGuardarObs.Click
        Dim resp As MsgBoxResult
        If txtNuevaObs.Text.Length > 0 Then
            ' Position keeps only digits and minus, while price also keeps '.' and ','. A field
            ' left empty after filtering is written as 0.
            Dim posicion As String = FiltrarNumero(txtNuevaPos.Text, False)
            Dim precio As String = FiltrarNumero(txtPrecio.Text, True)
            Dim sql As String = App.StringTable.GetText(79379) & ObtenerCodObs() & App.StringTable.GetText(4143)
            ' Doubling single quotes stops an apostrophe in the note from ending the SQL string
            ' literal.
            sql = sql & App.StringTable.GetText(79388) & txtNuevaObs.Text.Replace("'", "''") & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(79413) & IIf(posicion = "", 0, posicion) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(74095) & IIf(precio = "", 0, precio) & App.StringTable.GetText(4143)
            App.CashDeskHelpers.Connection2.Insert_BD_Local("TBL_CONFIGOBSCOCINA", sql, "", False, "")
            PanelNuevaObs.Visible = False

            txtNuevaObs.Text = ""
            txtNuevaPos.Text = App.StringTable.GetText(6601)
            txtPrecio.Text = App.StringTable.GetText(6601)
            ' Rebuilding the panel list is what makes the new note's button appear straight away.
            cargarObsPredefinidas()
        Else
            resp = MsgBox("FALTA RELLENAR EL CAMPO DE OBSERVACION", MsgBoxStyle.OkOnly)
            Dim b = txtObservaciones.Focus
        End If
    End Sub
    ''' <summary>
    ''' Example: "12,5 €" gives "12,5" with decimals and "125" without, and Nothing gives an empty
    ''' string. Minus signs are kept wherever they appear in the text.
    ''' </summary>
    Private Shared Function FiltrarNumero(ByVal texto As String, ByVal conDecimales As Boolean) As String
        If texto Is Nothing Then Return ""
        Return New String(texto.Where(Function(c) (c >= "0"c AndAlso c <= "9"c) OrElse c = "-"c OrElse (conDecimales AndAlso (c = "."c OrElse c = ","c))).ToArray())
    End Function
    ''' <summary>
    ''' Takes MAX(CODOBS) plus one. An empty table, a null maximum or a maximum of 0 or less gives
    ''' 1. Example: a maximum of 7 gives 8.
    ''' </summary>
    Public Function ObtenerCodObs() As Integer
        Dim cod As Integer = 1
        Dim sql As String = "SELECT MAX(CODOBS) AS CODMAX FROM TBL_CONFIGOBSCOCINA"
        Dim drmax As DataTableReader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sql)
        If drmax.Read Then
            Dim codmaximo As Long = IIf(IsDBNull(drmax.Item("CODMAX")), 0, drmax.Item("CODMAX"))
            If codmaximo > 0 Then
                cod = codmaximo + 1
            End If
        End If
        drmax.Close()
        Return cod
    End Function
    Private Sub OnObservationsEnter(sender As Object, e As EventArgs) Handles txtObservaciones.GotFocus
        _focusedTextBox = sender
        txtObservaciones.BackColor = _colorizer.ObtenerColor_Foco
    End Sub
    Private Sub OnObservationsLeave(sender As Object, e As EventArgs) Handles txtObservaciones.LostFocus
        txtObservaciones.BackColor = _colorizer.ObtenercolorTextBox
    End Sub
    Private Sub HideDeleteObservationPanel(sender As Object, e As EventArgs) Handles btnCancelarElim.Click
        PanelEliminarObs.Visible = False
    End Sub
    ''' <summary>
    ''' Both fields share this handler, and sender is used late-bound.
    ''' </summary>
    Private Sub SetNewObservationFocusColor(sender As Object, e As EventArgs) Handles txtNuevaPos.GotFocus, txtPrecio.GotFocus
        _focusedTextBox = sender
        sender.BackColor = _colorizer.ObtenerColor_Foco
    End Sub
    Private Sub SetNewObservationDefaultColor(sender As Object, e As EventArgs) Handles txtNuevaPos.LostFocus, txtPrecio.LostFocus
        sender.BackColor = _colorizer.ObtenercolorTextBox
    End Sub
    Private Sub ShowDeleteObservationPanel(sender As Object, e As EventArgs) Handles btnEliminarObs.Click
        PanelEliminarObs.Visible = True
    End Sub
    Private Sub ApplyObservationToRow(sender As Object, e As EventArgs) Handles btnAceptarObs.Click
        ' The target row index comes from lblNomProducto.Tag, which the grid cell click sets.
        ' After a deletion it is reset to 0, so the note then goes to the first row.
        If gridObs.RowCount > 0 And txtObservaciones.Text.Length > 0 Then
            Dim col As Integer = lblNomProducto.Tag
            gridObs.Rows(col).Cells(App.StringTable.GetText(51753)).Value = txtObservaciones.Text
            txtObservaciones.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Every stored note for the sale number shown in LblNumFacturaInfo is deleted first, and then
    ''' rows are inserted again, so the table follows the grid. When the grid is empty, nothing is
    ''' deleted.
    ''' </summary>
    Private Sub SaveObservationsToDatabase(ByVal coclient As Long)
        Dim SQL2 As String = ""
        If gridObs.RowCount > 0 Then
            Dim resp As Integer = App.CashDeskHelpers.Connection2.GrabacionBD("DELETE TBL_OBSERVACIONCOCINA WHERE NUMVENTA=" & LblNumFacturaInfo.Text)
            Dim CONT As Integer = 1

            For Each row As DataGridViewRow In gridObs.Rows
                Dim TEXTOBS As String = IIf(row.Cells(App.StringTable.GetText(51753)).Value Is Nothing, "", row.Cells(App.StringTable.GetText(51753)).Value)
                ' Notes longer than 250 characters are cut to their first 250.
                If TEXTOBS.Length > 250 Then
                    TEXTOBS = TEXTOBS.Substring(0, 250)
                End If
                ' A row is written only when it has text and its 78586 value is 0.
                If TEXTOBS.Length > 0 And row.Cells(App.StringTable.GetText(78586)).Value = 0 Then
                    SQL2 = App.StringTable.GetText(79736) & TEXTOBS.Replace("'", "''") & App.StringTable.GetText(4143)
                    SQL2 = SQL2 & App.StringTable.GetText(79761) & row.Cells(App.StringTable.GetText(79319)).Value & App.StringTable.GetText(4143)
                    SQL2 = SQL2 & App.StringTable.GetText(79778) & row.Cells(App.StringTable.GetText(78526)).Value & App.StringTable.GetText(4143)
                    SQL2 = SQL2 & App.StringTable.GetText(79795) & LblNumFacturaInfo.Text & App.StringTable.GetText(4143)
                    SQL2 = SQL2 & App.StringTable.GetText(79814) & row.Cells(App.StringTable.GetText(79843)).Value & App.StringTable.GetText(4143)
                    SQL2 = SQL2 & App.StringTable.GetText(79878) & row.Cells(App.StringTable.GetText(51791)).Value & App.StringTable.GetText(4143)
                    SQL2 &= App.StringTable.GetText(79897)
                    SQL2 &= App.StringTable.GetText(79916)
                    SQL2 = SQL2 & App.StringTable.GetText(4402) & row.Cells(App.StringTable.GetText(78614)).Value & App.StringTable.GetText(4143)
                    CONT = CONT + 1
                    App.CashDeskHelpers.Connection2.Insert_BD_Local("TBL_OBSERVACIONCOCINA", SQL2, "", False, "")
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Appends one grid row per stored note, ordered by NUMLINEA then POSITION, and does not clear
    ''' the grid first; RefreshObservationData empties gridObs before calling it. Null columns get
    ''' fixed defaults such as 4, -1, 1 or 0.
    ''' </summary>
    Public Sub CargarObservacionesNumVenta(ByVal NumVenta As Long)
        Dim sql As String = "SELECT * FROM TBL_OBSERVACIONCOCINA WHERE NUMVENTA=" & NumVenta & " order by NUMLINEA,POSITION"
        Dim dr As DataTableReader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sql)
        Do While dr.Read
            gridObs.Rows.Add()
            Dim i As Integer = gridObs.Rows.Count - 1
            gridObs.Rows(i).Cells(App.StringTable.GetText(79319)).Value = IIf(IsDBNull(dr.Item(App.StringTable.GetText(80118))), "", dr.Item(App.StringTable.GetText(80118)))
            gridObs.Rows(i).Cells(App.StringTable.GetText(79344)).Value = IIf(IsDBNull(dr.Item(App.StringTable.GetText(1609))), 4, dr.Item(App.StringTable.GetText(1609)))
            gridObs.Rows(i).Cells(App.StringTable.GetText(78526)).Value = IIf(IsDBNull(dr.Item(App.StringTable.GetText(51776))), -1, dr.Item(App.StringTable.GetText(51776)))
            gridObs.Rows(i).Cells(App.StringTable.GetText(51753)).Value = IIf(IsDBNull(dr.Item(App.StringTable.GetText(51753))), "", dr.Item(App.StringTable.GetText(51753)))
            gridObs.Rows(i).Cells(App.StringTable.GetText(51791)).Value = IIf(IsDBNull(dr.Item(App.StringTable.GetText(51791))), 1, dr.Item(App.StringTable.GetText(51791)))
            gridObs.Rows(i).Cells(App.StringTable.GetText(78586)).Value = IIf(IsDBNull(dr.Item(App.StringTable.GetText(78586))), 0, dr.Item(App.StringTable.GetText(78586)))
            gridObs.Rows(i).Cells(App.StringTable.GetText(78599)).Value = IIf(IsDBNull(dr.Item(App.StringTable.GetText(78599))), -1, dr.Item(App.StringTable.GetText(78599)))
            gridObs.Rows(i).Cells(App.StringTable.GetText(78614)).Value = IIf(IsDBNull(dr.Item(App.StringTable.GetText(171))), 1, dr.Item(App.StringTable.GetText(171)))
        Loop
        dr.Close()
    End Sub
    ''' <summary>
    ''' Header clicks, with row index -1, are ignored. A click in the INFOROW column runs a database
    ''' statement built from the current sale and the row's 51791 value, then removes the row. A
    ''' click in any other column selects the row for editing.
    ''' </summary>
    Private Sub OnObservationsGridCellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridObs.CellClick
        If e.RowIndex > -1 Then
            If e.ColumnIndex = gridObs.Columns("INFOROW").Index Then
                App.CashDeskHelpers.Connection2.GrabacionBD(App.StringTable.GetText(80133) & App.CashDeskHelpers.CurrentSaleNumber & App.StringTable.GetText(80230) & gridObs.Rows(e.RowIndex).Cells(App.StringTable.GetText(51791)).Value)
                gridObs.Rows.RemoveAt(e.RowIndex)
                PanelobsPred.Visible = False
                lblNomProducto.Tag = 0
            Else
                PanelobsPred.Visible = True
                lblNomProducto.Text = gridObs.Rows(e.RowIndex).Cells(App.StringTable.GetText(79319)).Value
                ' ApplyObservationToRow reads this index later.
                lblNomProducto.Tag = e.RowIndex
            End If
        End If
    End Sub

    Private Sub OnPriceKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecio.KeyPress
        ' The typed character is replaced by whatever the validator returns for it, given the
        ' configured rounding digits.
        e.KeyChar = _validator.textoNumerico(e.KeyChar, sender, App.CashDeskHelpers.RoundingDigits)
    End Sub

End Class
