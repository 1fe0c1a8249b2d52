' Manages a patient's treatment budgets on this form: choosing a patient, listing their budget
' headers, loading one budget's lines into the editing controls and grid, and writing them back.
' The patient search leads to cCargaPaciente, which fills the header list. A click on that list
' sets NTratamiento, clears the editors and calls CargarDatos. Edits to the text boxes, option
' buttons and date pickers call ModoModificacion, which opens the modifications panel unless
' bCargando is set by a loading routine. Accepting then either deletes the current budget's lines
' or rewrites them through guardardatos, all keyed by sClinica, NCodPaciente and NTratamiento.
Imports System.Data.OleDb
Imports Buscar

Partial Public Class frmTratamiento
    Inherits System.Windows.Forms.Form

    Private Sub cVerNucleo_Click(sender As Object, e As EventArgs)
        Dim Nucleo As New ConfRegional.frm_Principal(NCn, NCodEmpresa, gEmpresa, gUsuario, gPassword)
        Nucleo.Show()
    End Sub

    Private Sub cVerPacientes_Click(sender As Object, e As EventArgs)
        Dim NClientes As New Clientes.frm_Principal(NCn, NCodEmpresa, gEmpresa, gUsuario, gPassword)
        ' ShowDialog blocks until the clients form closes, after which the form is disposed.
        If NClientes.ShowDialog <> Windows.Forms.DialogResult.None Then
        End If
        NClientes.Dispose()
    End Sub

    Private Sub cBuscaPacientes_Click(sender As Object, e As EventArgs)
        Dim BuscaClientes As New Buscar.Clientes
        Dim rs As String
        ' A result other than "-1" is read as "code~name", so "125~..." sets NCodPaciente to 125.
        rs = BuscaClientes.Buscar(NCn)
        If rs <> "-1" Then
            NCodPaciente = CLng(Split(rs, "~")(0))
            Dim NomPaciente As String = Split(rs, "~")(1)
            ' The editors are reset before the new patient loads, so no budget of the previous
            ' patient stays on screen.
            cCargaDefectoNuevoPtoTto()
            cCargaPaciente()
        End If
    End Sub

    Private Sub cCargaPaciente()
        CargarPaciente(fClinica, cDatosPaciente, cTextoT1)
        CargarListaTratamientos()
    End Sub

    Public Sub CargarListaTratamientos()
        Dim fAdapL As OleDbDataAdapter
        Dim sSql As String
        Dim fLista As DataTable
        ' sClinica and NCodPaciente are concatenated unquoted into the SQL, so both must read as
        ' valid SQL values as they stand.
        sSql = "SELECT * FROM TratamientosCabecera WHERE titClinica= " & sClinica & " AND titCodPaciente =" & NCodPaciente & " ORDER BY titID"
        fAdapL = New OleDbDataAdapter(sSql, NCn)
        fLista = New DataTable
        fLista.Reset()
        fAdapL.Fill(fLista)
        cGrid_Lista_Presupuestos.DataSource = fLista
    End Sub


    Sub CargarDatos()
        ' While bCargando is True, ModoModificacion returns at once, so filling controls from code
        ' does not open the modifications panel.
        bCargando = True
        bNuevoTratamiento = False
        cModificarTratamiento.Visible = True

        Dim sSql As String = "SELECT * FROM TratamientosLineas WHERE titClinica= " & sClinica & " AND titCodPaciente =" & NCodPaciente & " AND titNumero =" & NTratamiento & " ORDER BY titLinea"
        Dim fDatos As New DataTable
        Dim fAdapD As New OleDb.OleDbDataAdapter(sSql, NCn)
        Dim Registros As Integer = fAdapD.Fill(fDatos)

        ' Header fields come from the first line only, because guardardatos writes the same header
        ' values into every line; with no lines, the controls keep their reset defaults.
        If fDatos.Rows.Count > 0 Then
            tTexto3.Text = fDatos.Rows(0)("titNumHistoria")
            tTexto4.Text = fDatos.Rows(0)("titFac")
            tTexto5.Text = fDatos.Rows(0)("titDescuento")
            ' True checks rEurosT and anything else checks rPorcenT; guardardatos stores
            ' rEurosT.Checked back into this column.
            If fDatos.Rows(0)("titTipoDcto") = True Then
                rEurosT.Checked = True
            Else
                rPorcenT.Checked = True
            End If
            cFechaT1.Value = fDatos.Rows(0)("titFecha")
            cFechaT2.Value = fDatos.Rows(0)("titFecha2")
            tTexto6.Text = fDatos.Rows(0)("titNombre").ToString
            tTextoMult1.Text = fDatos.Rows(0)("titDescrip").ToString
            cTagT126.Checked = fDatos.Rows(0)("titFac_IVA")
            cTagT4.Checked = fDatos.Rows(0)("titFac_Reg")
            cTagT3.Checked = fDatos.Rows(0)("titEmitida")
            cTagT21.Checked = fDatos.Rows(0)("titPagada")
            Dim row As DataRow

            ' Display each row's content.
            For Each row In fDatos.Rows
                Dim DG As DataGridViewRowCollection
                DG = cGrid_Lineas_Presupuesto.Rows
                ' The first two grid columns take titppto and titPrecio, matching Cells(0) and
                ' Cells(1) in guardardatos.
                DG.Add(row("titppto"), row("titPrecio"))
            Next row
        End If
        bCargando = False
    End Sub


    Private Sub cCargaDefectoNuevoPtoTto()
        bCargando = True
        tTexto3.Text = ""
        tTexto4.Text = ""
        tTexto5.Text = ""
        tTexto6.Text = ""
        tTextoMult1.Text = ""
        cTagT126.Checked = False
        cTagT4.Checked = False
        cTagT3.Checked = False
        cTagT21.Checked = False
        ' Both discount options start unchecked, and saving in that state stores False as the
        ' discount type.
        rPorcenT.Checked = False
        rEurosT.Checked = False
        cFechaT1.Value = Date.Now
        ' The second date defaults to six months after today, so a budget started on 10 March gets
        ' 10 September.
        cFechaT2.Value = Date.Now.AddMonths(6)
        cGrid_Lineas_Presupuesto.Rows.Clear()
        bCargando = False
    End Sub

    Sub ModoModificacion()
        If bCargando Then Exit Sub
        ' A patient code of -1 or less counts as no patient, so an edit opens the patient search
        ' instead of the panel.
        If NCodPaciente > -1 Then
            If Me.tPanelModificaciones.Visible = False Then
                Me.tAviso_Busqueda.Visible = False
                Me.tPanelModificaciones.Visible = True
                Me.tPanelModificaciones.Location = Me.tPanelTratamientos.Location
            End If
        Else
            cBuscaPacientes_Click(Me.cBuscaPacientes, Nothing)
        End If
    End Sub




    Private Sub A_cCancelarT_Click(sender As Object, e As EventArgs)
        Me.tPanelModificaciones.Visible = False
        Me.tPanelSwitchNuevoPpto.Visible = False
        cCargaDefectoNuevoPtoTto()
        ' Defaults are set first and CargarDatos then overwrites them from the stored lines, which
        ' discards the unsaved edits.
        CargarDatos()
        cCargaPaciente()
        cPanelPagosPacientes.Visible = True
    End Sub


    Sub guardardatos()
        Dim gresultado As Boolean = False
        ' An existing treatment is saved by deleting all its lines and inserting them again, even
        ' when it had no stored lines.
        If bNuevoTratamiento = False Then
            Dim fSql As String = "DELETE FROM TratamientosLineas WHERE titClinica= " & sClinica & " AND titCodPaciente =" & NCodPaciente & " AND titNumero =" & NTratamiento
            ' A GrabacionBD result of zero or more counts as success; otherwise no lines are
            ' inserted.
            If fClinica.GrabacionBD(fSql) >= 0 Then gresultado = True
        Else
            gresultado = True
        End If
        If gresultado = True Then
            Dim fTratamiento As New DataTable
            ' The query supplies the schema for OleDbCommandBuilder, and GetInsertCommand(True)
            ' names its parameters after the columns. Update later inserts only the rows added
            ' here, because the filled rows stay unchanged.
            Dim fAdapT As New OleDbDataAdapter("SELECT * FROM TratamientosLineas WHERE titClinica= " & sClinica, NCn)
            Dim fRecT As New OleDbCommandBuilder(fAdapT)
            fAdapT.InsertCommand = fRecT.GetInsertCommand(True)
            fAdapT.Fill(fTratamiento)
            Dim fNewRow As DataRow
            For Each row As DataGridViewRow In cGrid_Lineas_Presupuesto.Rows
                fNewRow = fTratamiento.NewRow
                fNewRow("titClinica") = sClinica
                fNewRow("titCodPaciente") = NCodPaciente
                fNewRow("titNumero") = NTratamiento
                fNewRow("titNumHistoria") = tTexto3.Text
                ' Dates are stored as short date strings, so any time of day is dropped.
                fNewRow("titFecha") = cFechaT1.Value.ToShortDateString
                fNewRow("titFecha2") = cFechaT2.Value.ToShortDateString
                ' Val reads leading digits and gives 0 for text that does not start with a number,
                ' so "abc" is stored as 0 and "12,5" as 12.
                fNewRow("titDescuento") = Val(tTexto5.Text)
                fNewRow("titTipoDcto") = rEurosT.Checked
                fNewRow("titFac") = Val(tTexto4.Text)
                ' Empty text is stored as DBNull rather than an empty string.
                fNewRow("titNombre") = IIf(tTexto6.Text = "", DBNull.Value, tTexto6.Text)
                fNewRow("titDescrip") = IIf(tTextoMult1.Text = "", DBNull.Value, tTextoMult1.Text)
                fNewRow("titFac_IVA") = cTagT126.Checked
                fNewRow("titFac_Reg") = cTagT4.Checked
                fNewRow("titEmitida") = cTagT3.Checked
                fNewRow("titPagada") = cTagT21.Checked
                ' The lines grid must contain a column named titID for this lookup to work.
                fNewRow("titID") = row.Cells("titID").Value
                fNewRow("titppto") = row.Cells(0).Value
                fNewRow("titPrecio") = row.Cells(1).Value
                ' Line numbers follow the grid order from 1, so the third row gets 3, and
                ' CargarDatos restores that order by sorting on titLinea.
                fNewRow("titLinea") = row.Index + 1
                fTratamiento.Rows.Add(fNewRow)
            Next row
            fAdapT.Update(fTratamiento)
        End If
    End Sub

    Private Sub BorrarTratamientoPaciente()
        Dim sql As String = "DELETE FROM TratamientosLineas WHERE titClinica= " & sClinica & " AND titCodPaciente =" & NCodPaciente & " AND titNumero =" & NTratamiento
        Dim resultado As Integer = fClinica.GrabacionBD(sql)
    End Sub

    Private Sub A_cAcepTto_Click(sender As Object, e As EventArgs)
        ' tAviso_Busqueda is shown only by A_cNuevoTratamiento_Click, so accepting while it is
        ' visible deletes the current budget's lines instead of saving them.
        If tAviso_Busqueda.Visible = True Then
            Call BorrarTratamientoPaciente()
            CargarListaTratamientos()
            Me.cPanelPagosPacientes_Click(cPanelPagosPacientes, Nothing)
        Else
            If ComprobarDatos() Then guardardatos()
        End If
        Me.tPanelModificaciones.Visible = False
        ' A newly created budget triggers a list reload so its header appears, and the flag is
        ' cleared so later saves take the delete-and-reinsert path.
        If bNuevoTratamiento = True Then
            CargarListaTratamientos()
            bNuevoTratamiento = False
            tPanelSwitchNuevoPpto.Visible = False
            cUnTratamiento.Visible = True
            cModificarTratamiento.Visible = True
            cPanelPagosPacientes.Visible = True
        End If
    End Sub

    Private Sub A_cNuevoTratamiento_Click(sender As Object, e As EventArgs)
        tPanelModificaciones.Visible = True
        tAviso_Busqueda.Visible = True
        tPanelModificaciones.Location = Me.tPanelTratamientos.Location
    End Sub

    Private Sub A_cHistorial_Click(sender As Object, e As EventArgs)
        Dim His As New Clientes.frmHistorial(NCn, NCodEmpresa, gEmpresa, gUsuario, gPassword, NIdPaciente, NomPaciente, -1, NCodPaciente)
        His.Show()
    End Sub

    Private Sub A_t_Texto1_GotFocus(sender As Object, e As EventArgs) Handles tTexto5.GotFocus,
        tTexto4.GotFocus, tTexto3.GotFocus, tTexto1.GotFocus
        ' sender is used late-bound as Object, so each of the four boxes gets its own colour while
        ' it has focus.
        sender.BackColor = ObtenerColor_Foco
    End Sub

    Private Sub A_t_Texto1_LostFocus(sender As Object, e As EventArgs) Handles tTexto5.LostFocus,
        tTexto4.LostFocus, tTexto3.LostFocus, tTexto1.LostFocus
        sender.BackColor = ObtenercolorTextBox
    End Sub


    ''' <summary>
    ''' Despite its name, this handler reacts to TextChanged, so typing in these boxes enters
    ''' modification mode.
    ''' </summary>
    Private Sub A_ptot_GotFocus(sender As Object, e As EventArgs) Handles tTexto5.TextChanged,
        tTexto4.TextChanged, tTexto3.TextChanged
        ModoModificacion()
    End Sub

    Private Sub A_cTag20_CheckedChanged(sender As Object, e As EventArgs)
        ModoModificacion()

    End Sub

    Private Sub A_rPorc_CheckedChanged(sender As Object, e As EventArgs) Handles rEurosT.CheckedChanged, rPorcenT.CheckedChanged
        ModoModificacion()

    End Sub
    Private Sub A_cFechaT1_TextChanged(sender As Object, e As EventArgs) Handles cFechaT2.ValueChanged, cFechaT1.ValueChanged
        ModoModificacion()

    End Sub

    Private Sub A_cGrid_Lista_Presupuestos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles cGrid_Lista_Presupuestos.CellClick

        If e.RowIndex > -1 Then
            ' The titID of the clicked header becomes NTratamiento, which CargarDatos then matches
            ' against titNumero in the lines table.
            NTratamiento = CLng(cGrid_Lista_Presupuestos.Rows(e.RowIndex).Cells("titID").Value)
            tPanelListaTratamientos.Visible = False
            tPanelUnTratamiento.Visible = True
            cUnTratamiento.Visible = True
            cPanelPagosPacientes.Visible = True
            cCargaDefectoNuevoPtoTto()
            CargarDatos()
        End If
    End Sub


    Private Sub A_cTextoT1_TextChanged(sender As Object, e As EventArgs)
        cNumHistoria.Text = cTextoT1.Text
    End Sub

    Private Sub A_cNuevoTratamiento_Click_1(sender As Object, e As EventArgs) Handles cNuevoTratamiento.Click
        bNuevoTratamiento = True
        tPanelListaTratamientos.Visible = False
        tPanelUnTratamiento.Visible = True
        Dim rs As DataTableReader
        ' The new number is the patient's highest titID plus one: a maximum of 4 gives 5, and MAX
        ' returns NULL when no headers exist, which gives 1.
        Dim sql1 As String = "SELECT MAX(titID) AS MaxID FROM TratamientosCabecera WHERE titClinica= " & sClinica & " AND titCodPaciente =" & NCodPaciente
        rs = fClinica.ConsultaBD_DataTableReader(sql1)
        If rs.Read Then
            NTratamiento = IIf(IsDBNull(rs.Item("MaxID")), 0, rs.Item("MaxID")) + 1
        Else
            NTratamiento = 1
        End If
        cCargaDefectoNuevoPtoTto()
        ' bCargando is False again after the reset, so this call opens the modifications panel at
        ' once for the new budget.
        ModoModificacion()

        tTexto3.Focus()
    End Sub
End Class
