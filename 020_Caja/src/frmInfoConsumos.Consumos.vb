' Loads the consumptions of one hospitalization into gridPack, lets the user mark billable lines
' with their additional codes, and saves the marked lines. ConsumoInFac reads the budget items for
' the species in Especie and writes one header row per item, followed by one detail row per budget
' line. Clicks on the Facturar column go through PresupuestarItemConsumoVet, which toggles a
' detail row's billing mark. On accept, GuardarConsumos resolves each marked row's item from the
' code stored on its header row and passes it to GuardarItemConsumo. When Especie is empty, the
' form instead returns the selected bono value.
Imports Utilidades.MetodosComunes
Imports Utilidades
Imports System.Data.SqlClient


Partial Public Class frmInfoConsumos
    Inherits Form

    ''' <summary>
    ''' Hospitalization whose budget lines are queried; it is concatenated directly into the SQL
    ''' text.
    ''' </summary>
    Dim InternacionId As Long
    ''' <summary>
    ''' Only "Bovino" and "Equino" load and save consumptions; an empty value makes accept return
    ''' the selected bono instead.
    ''' </summary>
    Dim Especie As String

    '-------------------------------------Inicio Consumo de Internación-------------------------------------------------------------------------
    Private Sub ConsumoInFac()
        Dim query As String = ""
        ' Bovine budgets live in ItemsPresupuestoBovinos and equine ones in ItemsPresupuesto. Any
        ' other species leaves query empty, and the grid is not filled.
        If Especie = "Bovino" Then
            ' Ordering by ItemId first keeps all lines of the same item consecutive, which the
            ' header-row grouping below relies on.
            query = "SELECT ItemsPresupuestoBovinos.ItemId, Items.Codigo, Items.Nombre, ItemsPresupuestoBovinos.Cantidad, ItemsPresupuestoBovinos.Id, Items.Plazo, Facturado, ItemsPresupuestoBovinos.Orden " +
                        "FROM ItemsPresupuestoBovinos INNER JOIN Items ON ItemsPresupuestoBovinos.ItemId = Items.Id " &
                        "LEFT JOIN CargosConsumosInternados ON CargosConsumosInternados.ItemId = Items.Id " &
                        "Where ItemsPresupuestoBovinos.InternacionId = " & InternacionId & " and (ItemsPresupuestoBovinos.ItemId Is Null Or Items.Codigo <> 'F090' And Items.Codigo <> 'F091') " +
                        "And ItemsPresupuestoBovinos.Cantidad > 0 Order by ItemsPresupuestoBovinos.ItemId, Items.Nombre, Cantidad desc"
        ElseIf Especie = "Equino" Then
            query = "SELECT ItemsPresupuesto.ItemId, Items.Codigo, Items.Nombre, ItemsPresupuesto.Cantidad, ItemsPresupuesto.Id, Items.Plazo, Facturado, ItemsPresupuesto.Orden " +
                    "FROM ItemsPresupuesto INNER JOIN Items ON ItemsPresupuesto.ItemId = Items.Id " +
                    "LEFT JOIN CargosConsumosInternados ON CargosConsumosInternados.ItemId = Items.Id " &
                    "Where ItemsPresupuesto.InternacionId = " & InternacionId & " and (ItemsPresupuesto.ItemId Is Null Or Items.Codigo <> 'F090' And Items.Codigo <> 'F091') " +
                    "And ItemsPresupuesto.Cantidad > 0 Order by ItemsPresupuesto.ItemId, Items.Nombre, Cantidad desc"
        End If
        If query.Length > 0 Then
            Dim dr As DataTableReader = db.ConsultaBD_DataTableReader(query)

            ' Starts at 0, so the first record gets a header row unless its ItemId is 0.
            Dim idItemAnt As Long = 0
            While dr.Read()
                ' Header row, written once per item: it holds the code and an empty Cantidad, so
                ' clicks on it are ignored and it is never saved. For example, records with ItemId
                ' 7, 7, 9 produce header 7, two detail rows, header 9, and one detail row.
                If idItemAnt <> dr("ItemId") Then

                    gridPack.Rows.Add()
                    gridPack.Rows(gridPack.Rows.Count - 1).Cells("ItemId").Value = dr("ItemId")
                    gridPack.Rows(gridPack.Rows.Count - 1).Cells("ItemCod").Value = dr("Codigo")
                    gridPack.Rows(gridPack.Rows.Count - 1).Cells("ItemDeta").Value = ""
                    gridPack.Rows(gridPack.Rows.Count - 1).Cells("ItemNom").Value = ""
                    gridPack.Rows(gridPack.Rows.Count - 1).Cells("Cantidad").Value = ""
                    gridPack.Rows(gridPack.Rows.Count - 1).Cells("ID").Value = dr("Id")
                    gridPack.Rows(gridPack.Rows.Count - 1).Cells("Facturado").Value = False
                    gridPack.Rows(gridPack.Rows.Count - 1).Cells("Orden").Value = ""
                    idItemAnt = dr("ItemId")

                End If

                gridPack.Rows.Add()
                gridPack.Rows(gridPack.Rows.Count - 1).Cells("ItemId").Value = dr("ItemId")
                gridPack.Rows(gridPack.Rows.Count - 1).Cells("ItemCod").Value = ""
                gridPack.Rows(gridPack.Rows.Count - 1).Cells("ItemDeta").Value = dr("Nombre")
                gridPack.Rows(gridPack.Rows.Count - 1).Cells("Cantidad").Value = dr("Cantidad")
                gridPack.Rows(gridPack.Rows.Count - 1).Cells("ID").Value = dr("Id")
                ' Lines that are already invoiced or have Plazo set are marked billed. Only truly
                ' invoiced ones get the red background.
                If dr("Facturado") = True Or dr("Plazo") = True Then
                    gridPack.Rows(gridPack.Rows.Count - 1).Cells("Facturado").Value = True
                    gridPack.Rows(gridPack.Rows.Count - 1).Cells("ItemNom").Value = "Facturado"
                    If dr("Facturado") = True Then
                        gridPack.Rows(gridPack.Rows.Count - 1).Cells("ItemNom").Style.BackColor = Color.FromArgb(255, 50, 50)
                    End If
                Else
                    gridPack.Rows(gridPack.Rows.Count - 1).Cells("Facturado").Value = False
                    gridPack.Rows(gridPack.Rows.Count - 1).Cells("ItemNom").Value = ""
                End If

                If Especie = "Equino" Then
                    gridPack.Rows(gridPack.Rows.Count - 1).Cells("Orden").Value = dr("Orden")
                End If


            End While
            dr.Close()

            ' Orden is filled only for equine rows, and the column is hidden once loading ends.
            If Especie = "Equino" Then
                gridPack.Columns("Orden").Visible = False
            End If

        End If
    End Sub


    '-------------------------------------Fin Consumo de Internación-------------------------------------------------------------------------

    Private Sub gridPack_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex > -1 Then
            If e.ColumnIndex = gridPack.Columns("Facturar").Index Then
                ' Header rows carry an empty Cantidad, so only detail rows reach the toggle.
                If gridPack.Rows(e.RowIndex).Cells("Cantidad").Value.ToString.Length > 0 Then

                    PresupuestarItemConsumoVet(gridPack.Rows(e.RowIndex))

                    gridPack.Columns("Cod.Add.(F)").Visible = True

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the billing mark of a detail row, but only when its Facturado cell is True.
    ''' </summary>
    Private Sub PresupuestarItemConsumoVet(row As DataGridViewRow)
        If row.Cells("Facturado").Value = True Then
            ' Marking a row requires at least one additional from ListaAdicionales; with an empty
            ' list the row is left unchanged.
            If row.Cells("ItemNom").Value = "" Then ' Si no tiene codigo de adicional, se solicita
                Dim addFaltan As List(Of Object) = ListaAdicionales(True)
                If addFaltan.Count > 0 Then
                    Dim obsProc As String = ""
                    For Each add As Adicional In addFaltan
                        ' Builds text such as "C1" line feed "(desc)" comma "C2" line feed
                        ' "(desc)". Each description is cut to 30 characters, and the trailing
                        ' comma is removed on the next line.
                        obsProc = obsProc & add.Codigo & vbLf & "(" & Mid(add.Descripcion, 1, 30) & ")" & ","
                    Next
                    obsProc = Mid(obsProc, 1, obsProc.Length - 1)
                    row.Cells("ItemNom").Value = "Facturado"
                    row.Cells("Cod.Add.(F)").Value = obsProc
                    row.Cells("Adicionales").Value = addFaltan
                End If
            Else
                ' A row already marked is unmarked, and its additionals are cleared.
                If row.Cells("ItemNom").Value = "Facturado" Then
                    row.Cells("ItemNom").Value = ""
                    row.Cells("Cod.Add.(F)").Value = ""
                    row.Cells("Adicionales").Value = ""
                End If
            End If

        End If
    End Sub

    Private Sub btnAceptar_click(sender As Object, e As EventArgs)

        If Especie = "Bovino" Or Especie = "Equino" Then
            GuardarConsumos()
        ElseIf Especie = "" Then
            ' Selection mode: the chosen bono's value is carried in the label's Tag.
            Valor = CLng(lblBonoSeleccionado.Tag)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub GuardarConsumos()
        Dim guardado As Boolean = False
        ' ModoConsumo is blanked only for these saves and restored after the loop.
        Dim modoAnterior As String = ModoConsumo
        If Especie = "Bovino" Then
            ModoConsumo = ""
        Else
            ModoConsumo = ""
        End If

        For Each gvRow As DataGridViewRow In gridPack.Rows
            ' Both conditions are needed. Loaded rows with Facturado or Plazo also start as
            ' "Facturado", so they are saved unless toggled off.
            If gvRow.Cells("ItemNom").Value = "Facturado" And gvRow.Cells("Facturado").Value = True Then
                ' Detail rows carry no code, so the code is taken from the item's header row.
                Dim itemConsumo As Item = CType(Consultas.ObtenerItemXCodigo(db, CodigoDeItem(gvRow.Cells("ItemId").Value), ""), Item)
                ' Bovine detail rows have no Orden value, and CInt turns it into 0.
                GuardarItemConsumo(itemConsumo, CType(gvRow.Cells("Adicionales").Value, List(Of Object)), CLng(gvRow.Cells("ItemId").Value), CLng(gvRow.Cells("ID").Value), CInt(gvRow.Cells("Orden").Value))
                guardado = True
            End If
        Next

        ModoConsumo = modoAnterior
        ' The form stays open when no row qualified.
        If guardado Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the code of the first header row whose ItemId equals itemId, or "" if none matches.
    ''' Object.Equals compares the boxed values, so both must hold the same numeric type, as they do
    ''' when both come from the grid.
    ''' </summary>
    Private Function CodigoDeItem(itemId As Object) As String
        For Each r As DataGridViewRow In gridPack.Rows
            Dim cod As String = If(r.Cells("ItemCod").Value Is Nothing, "", r.Cells("ItemCod").Value.ToString())
            If cod <> "" AndAlso Object.Equals(r.Cells("ItemId").Value, itemId) Then Return cod
        Next
        Return ""
    End Function
End Class
