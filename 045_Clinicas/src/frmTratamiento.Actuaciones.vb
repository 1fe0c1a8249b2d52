' Keeps the treatment lines in DgvTratamientos and the Pacientes_Plantaciones_Tratamientos table
' in step for one budget. Clicking a row or the new button opens pnlTratamiento over the grid and
' sets iFila to the chosen row or to -1. The save and delete buttons then read iFila to choose
' between INSERT, UPDATE and DELETE. Each statement puts sAccion in front of the table name and
' filters by cidUsuario and lIdPresup. The grid changes only after GrabacionBD returns a positive
' number, or whenever iAccion is True, which skips the database; other handlers switch the search
' and summary panels and filter keys in the units and tooth boxes.
Imports Utilidades

Partial Public Class frmTratamiento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row index of the grid line being edited; -1, set by the new button or by a header click,
    ''' makes the save button insert rather than update.
    ''' </summary>
    Private iFila As Integer
    ''' <summary>
    ''' Connection object whose GrabacionBD receives each statement together with the value for its
    ''' single ? placeholder; a positive return is taken as success.
    ''' </summary>
    Private oBase As ConexionBD
    ''' <summary>
    ''' Budget ID written on inserts and used with the user ID to restrict every UPDATE and DELETE.
    ''' </summary>
    Private lIdPresup As Long
    ''' <summary>
    ''' When True, save and delete change only the grid and send nothing to the database.
    ''' </summary>
    Private iAccion As Boolean
    ''' <summary>
    ''' Prefix joined to the table name in every statement, so it selects which table is written.
    ''' </summary>
    Private sAccion As String

    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents txtNumExp As System.Windows.Forms.TextBox
    Friend WithEvents lblNumExp As System.Windows.Forms.TextBox
    Friend WithEvents pnlControlEleccion As System.Windows.Forms.Panel
    Friend WithEvents btnLupaBuscar As System.Windows.Forms.Button
    Friend WithEvents btnNewBuscar As System.Windows.Forms.Button
    Friend WithEvents chkApellido2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkApellido1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkNombre As System.Windows.Forms.CheckBox
    Friend WithEvents chkNumExp As System.Windows.Forms.CheckBox
    Friend WithEvents DgvTratamientos As System.Windows.Forms.DataGridView
    Friend WithEvents dtpFechaIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaDoc As System.Windows.Forms.DateTimePicker
    Friend WithEvents rdb75 As System.Windows.Forms.RadioButton
    Friend WithEvents txtTratamiento As System.Windows.Forms.TextBox
    Friend WithEvents txtDiente As System.Windows.Forms.TextBox
    Friend WithEvents txtUds As System.Windows.Forms.TextBox
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents pnlResumen As System.Windows.Forms.Panel
    Friend WithEvents btnSaveTrat As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtNuevoTratamiento As System.Windows.Forms.TextBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button

    '/******************************************************************************************/
    '/* Valida Los Campos Obligatorios Antes De Pasar A Grabar Una Actuacion                   */
    '/******************************************************************************************/
    Private Function pValidoObligatorios() As Boolean
        ' Starts False so any failed check returns False; checks run units, tooth, text, then grid
        ' rows, and only the first failure shows its message and moves focus.
        pValidoObligatorios = False


        If txtUds.Text.Length > 0 Then

            If txtDiente.Text.Length > 0 Then

                ' txtTratamiento holds the text stored in the Comentarios column on insert,
                ' separate from the line name in txtNuevoTratamiento.
                If txtTratamiento.Text.Length > 0 Then

                    ' Requires at least one treatment line in the grid; this message moves focus
                    ' nowhere.
                    If DgvTratamientos.RowCount > 0 Then

                        pValidoObligatorios = True

                    Else

                        Dim stmpA As MsgBoxResult
                        stmpA = MsgBox("¿ Debe De Existir Algun Tratamiento ?", MsgBoxStyle.Critical)

                    End If
                Else

                    MsgBox("Debe Informar El Texto", MsgBoxStyle.Critical)
                    txtTratamiento.Focus()

                End If
            Else

                Dim stmpA As MsgBoxResult
                stmpA = MsgBox("Debe Informar El Diente O Elemento Dentario", MsgBoxStyle.Critical)
                txtDiente.Focus()

            End If

        Else

            Dim stmpA As MsgBoxResult
            stmpA = MsgBox("Debe Informar El Valor De La Cantidad De Tratamientos", MsgBoxStyle.Critical)
            txtUds.Focus()

        End If

    End Function

    '/******************************************************************************************/
    '/* Selecciona La Fila Del DataGridView                                                    */
    '/******************************************************************************************/
    Private Sub DgvTratamientosCellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvTratamientos.CellClick
        Dim Cadena As String = ""

        ' RowIndex is -1 when the header is clicked, which leaves Cadena empty and makes a later
        ' save insert a new line.
        iFila = e.RowIndex

        If iFila > -1 Then

            btnDelete.Visible = True

            ' The text is read by the column name Tratamiento and copied into the edit box, so
            ' save or delete then act on this row.
            Cadena = DgvTratamientos.Rows(iFila).Cells("Tratamiento").Value

        End If

        'Panel 3 Visibilidad
        pnlTratamiento.Visible = True

        'Panel 3 Location
        pnlTratamiento.Location = DgvTratamientos.Location

        txtNuevoTratamiento.Text = Cadena

        ' Cancel sits 20 pixels right of the visible delete button and stretches to the save
        ' button; delete at Left 10, Width 80 and save at Left 300 give cancel Left 110, Width
        ' 190.
        btnCancel.Left = btnDelete.Left + btnDelete.Width + 20
        btnCancel.Width = btnSaveTrat.Left - btnCancel.Left
        'Panel 11 Visibilidad
        pnlControlEleccion.Visible = False

    End Sub

    '/******************************************************************************************/
    '/* Boton De Cancelar Panel Tratamiento                                                    */
    '/******************************************************************************************/
    Private Sub btnCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        'Panel 3 Visibilidad
        pnlTratamiento.Visible = False

        'Panel 11 Visibilidad
        pnlControlEleccion.Visible = True

    End Sub

    '/******************************************************************************************/
    '/* Boton De Guardar Panel Del Tratamiento                                                 */
    '/******************************************************************************************/
    Private Sub btnSaveTratClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveTrat.Click

        'Panel 3 Visibilidad
        pnlTratamiento.Visible = False

        'Panel 11 Visibilidad
        pnlControlEleccion.Visible = True

        Dim Grabado As Boolean
        Dim sSql As String

        ' -1 means the panel was opened for a new line.
        If iFila = -1 Then

            ' The new ID below applies Val to each first cell; DefaultIfEmpty supplies 0 for an
            ' empty grid, so the first line gets 1, and IDs 1, 2 and 5 give 6.
            Grabado = False
            ' The new line's ID is one above the highest ID in the grid's first column, so it repeats none left there.
            Dim nId As Integer = DgvTratamientos.Rows.Cast(Of DataGridViewRow).Select(Function(f) Val(f.Cells(0).Value)).DefaultIfEmpty().Max() + 1

            If iAccion = False Then

                ' Text values are quoted with single quotes doubled, Booleans concatenate as True
                ' or False, dates use the current culture's short format, and only the ID goes
                ' through the ? placeholder as nId.
                sSql = "INSERT INTO " & sAccion & "Pacientes_Plantaciones_Tratamientos " _
                & "(Unidades,Diente,Comentarios,Descuento,FecIng,FecIni,Expediente,NumExp," _
                & "BuscaExp,BuscaNombre,BuscaApellido1,BuscaApellido2,Tratamiento,ID,UsuarioIng,IDPresup) VALUES ('" _
                & txtUds.Text.Replace("'", "''") & "', '" & txtDiente.Text.Replace("'", "''") _
                & "', '" & txtTratamiento.Text.Replace("'", "''") & "', " & rdb75.Checked _
                & ", '" & dtpFechaDoc.Value.ToShortDateString & "', '" & dtpFechaIni.Value.ToShortDateString _
                & "', '" & lblNumExp.Text.Replace("'", "''") & "', '" & txtNumExp.Text.Replace("'", "''") _
                & "', " & chkNumExp.Checked & ", " & chkNombre.Checked & ", " & chkApellido1.Checked _
                & ", " & chkApellido2.Checked & ", '" & txtNuevoTratamiento.Text.Replace("'", "''") _
                & "', ?, " & cidUsuario & ", " & lIdPresup & ")"

                ' The panel is already closed here, so if the count is not positive the line
                ' simply does not appear in the grid.
                If oBase.GrabacionBD(sSql, nId) > 0 Then

                    Grabado = True

                End If
            Else

                ' With iAccion True the line is added to the grid only.
                Grabado = True

            End If
            If Grabado = True Then

                ' The first grid column gets the same number used as ID; updates and deletes read it
                ' from there.
                DgvTratamientos.Rows.Add(nId, txtNuevoTratamiento.Text)

            End If

        Else

            Grabado = False

            ' Only the Tratamiento text changes; units, tooth, dates and flags keep their stored
            ' values.
            If iAccion = False Then

                ' The database ID is the one held in the row's first column, which stays with the
                ' row when rows above it are deleted.
                sSql = "UPDATE " & sAccion & "Pacientes_Plantaciones_Tratamientos SET " _
                & "Tratamiento = '" & txtNuevoTratamiento.Text.Replace("'", "''") _
                & "' WHERE UsuarioIng = " & cidUsuario & " AND IDPresup = " & lIdPresup & " AND ID = ?"

                If oBase.GrabacionBD(sSql, DgvTratamientos.Rows(iFila).Cells(0).Value) > 0 Then

                    Grabado = True

                End If
            Else

                Grabado = True

            End If
            If Grabado = True Then

                ' The grid cell is written by column name with the same text sent to the database.
                DgvTratamientos.Rows(iFila).Cells("Tratamiento").Value = txtNuevoTratamiento.Text

            End If

        End If

    End Sub

    '/******************************************************************************************/
    '/* Agregador De Un Nuevo Tratamiento                                                      */
    '/******************************************************************************************/
    Private Sub btnNewTratClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewTrat.Click

        ' Marks the panel as new so the save button inserts.
        iFila = -1
        'Panel 3 Visibilidad
        pnlTratamiento.Visible = True

        'Panel 3 Location
        pnlTratamiento.Location = DgvTratamientos.Location
        txtNuevoTratamiento.Text = ""

        btnDelete.Visible = False

        ' With delete hidden, cancel takes its place and spans up to the save button; delete at
        ' Left 10 and save at Left 300 give cancel Left 10, Width 290.
        btnCancel.Left = btnDelete.Left
        btnCancel.Width = btnSaveTrat.Left - btnDelete.Left
        'Panel 11 Visibilidad
        pnlControlEleccion.Visible = False

    End Sub

    '/******************************************************************************************/
    '/* Borrador De Un Tratamiento                                                             */
    '/******************************************************************************************/
    Private Sub btnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim Borrado As Boolean = False

        ' Needs a selected row; after opening with the new button iFila is -1 and the click does
        ' nothing.
        If iFila > -1 Then

            If iAccion = False Then

                Dim sSql As String

                ' Uses the same rule as the update: the ID held in the row's first column.
                sSql = "DELETE FROM " & sAccion & "Pacientes_Plantaciones_Tratamientos WHERE UsuarioIng = " _
                & cidUsuario & " AND IDPresup = " & lIdPresup & " AND ID = ?"

                If oBase.GrabacionBD(sSql, DgvTratamientos.Rows(iFila).Cells(0).Value) > 0 Then

                    Borrado = True

                End If
            Else

                Borrado = True

            End If
            ' If the write reports no row, the grid and the open panel stay as they were.
            If Borrado = True Then

                ' RemoveAt shifts later rows up one index while their first-column IDs stay the
                ' same; iFila is not reset, and closing the panel makes the user pick a row again.
                DgvTratamientos.Rows.RemoveAt(iFila)

                'Panel 3 Visibilidad
                pnlTratamiento.Visible = False

                'Panel 11 Visibilidad
                pnlControlEleccion.Visible = True

            End If

        End If

    End Sub

    '/******************************************************************************************/
    '/* Salirse Del Panel Del Tratamiento                                                      */
    '/******************************************************************************************/
    Private Sub btnSalirClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click

        pSalirseDelPanel()

    End Sub

    '/******************************************************************************************/
    '/* Oculta El Panel De Busqueda Y Muestra El Resumen                                       */
    '/******************************************************************************************/
    Private Sub pSalirseDelPanel()

        ' Hides the three search buttons and the search panel and shows the summary panel in their
        ' place.
        btnNewBuscar.Visible = False
        btnLupaBuscar.Visible = False
        btnSalir.Visible = False
        pnlResumen.Visible = True
        pnlSearch.Visible = False

    End Sub

    '/******************************************************************************************/
    '/* Abre La Pagina Web                                                                     */
    '/******************************************************************************************/
    Private Sub lnkWebClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Process.Start("https://www.empresa.example/")

    End Sub

    '/******************************************************************************************/
    '/* Ctrl Del KeyPress Solo Numeros                                                         */
    '/******************************************************************************************/
    Private Sub frmTratamiento_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUds.KeyPress, txtDiente.KeyPress

        ' A new Comprobaciones object is created on each key press; this handler serves both
        ' txtUds and txtDiente.
        Dim mis_utilidades As New Comprobaciones
        ' Each typed character in the units and tooth boxes is replaced by the value
        ' textoSoloNumeros returns.
        e.KeyChar = mis_utilidades.textoSoloNumeros(e.KeyChar)

    End Sub

End Class
