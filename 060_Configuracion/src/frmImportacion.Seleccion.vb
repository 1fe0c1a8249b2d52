' Maps source fields to destination fields on the import form: the user focuses a destination
' button, then picks a source item in lbOrigen, and that pick is bound to the focused button.
' _activeButton is the state shared between the handlers: HighlightButton sets it on focus, and
' AssignOriginToButton reads it when the list selection changes. After each binding, focus moves
' to the next button in the chain. RestoreFocusByName picks which chain (products, clients or
' services) to start from, based on DestinationKey.
Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

    Private Sub AssignOriginToButton(sender As System.Object, e As System.EventArgs) Handles lbOrigen.SelectedIndexChanged
        ' Until some button has taken focus there is no target, so a list selection is ignored.
        If IsNothing(_activeButton) Then Exit Sub

        ' A button binds only once, and only while its Tag is still empty. The Tag is set before
        ' the item is removed, so if the removal raises SelectedIndexChanged again, the button
        ' already looks bound and nothing more happens.
        If _activeButton.Tag = Nothing Then   '-- Sólo un CLick para que no excluya los elems de Lista
            ' Example: a button with text "Precio" and selected item "PVP" ends up showing "Precio
            ' - PVP", with Tag "PVP".
            _activeButton.Text &= " - " & lbOrigen.Text
            _activeButton.Tag = lbOrigen.Text
            ' The chosen item leaves the list, so no second button can take the same source field.
            lbOrigen.Items.RemoveAt(lbOrigen.SelectedIndex)
            ' One binding is enough to make the import command available.
            cmdImportar.Visible = True

            ' Each case shows that field's OK/NO indicators and then moves focus to the next
            ' button in the same chain. LostFocus and GotFocus then move the yellow highlight to
            ' that button.
            Select Case _activeButton.Name
                Case cmdProd_Nombre.Name
                    picOk_ProdNombre.Visible = True
                    picNo_ProdNombre.Visible = True

                    cmdProd_Precio.Focus()

                Case cmdProd_Precio.Name
                    picOk_ProdPrecio.Visible = True
                    picNO_ProdPrecio.Visible = True

                    cmdProd_Impuesto.Focus()

                Case cmdProd_Impuesto.Name
                    picOk_ProdImpuesto.Visible = True
                    picNO_ProdImpuesto.Visible = True

                    cmdProd_Coste.Focus()

                Case cmdProd_Coste.Name
                    picOk_ProdCoste.Visible = True
                    picNO_ProdCoste.Visible = True

                    cmdProd_Stock.Focus()

                Case cmdProd_Stock.Name
                    picOk_ProdStock.Visible = True
                    picNO_ProdStock.Visible = True

                    cmdProd_CBarras.Focus()

                ' The last product field has no Focus call, so focus stays where it is.
                Case cmdProd_CBarras.Name
                    picOk_ProdCBarras.Visible = True
                    picNO_ProdCBarras.Visible = True

                Case cmd_Cliente_Nombre.Name
                    picOK_Nombre.Visible = True
                    picNo_Nombre.Visible = True

                    cmd_Cliente_Apellidos.Focus()

                Case cmd_Cliente_Apellidos.Name
                    picOK_Comercial.Visible = True
                    picNo_Comercial.Visible = True

                    cmd_Cliente_Cif.Focus()

                Case cmd_Cliente_Cif.Name
                    picOK_Cif.Visible = True
                    picNo_Cif.Visible = True

                    cmd_Cliente_Telefono.Focus()

                Case cmd_Cliente_Telefono.Name
                    picOK_Telefono.Visible = True
                    picNo_Telefono.Visible = True

                    cmd_Cliente_Movil.Focus()

                Case cmd_Cliente_Movil.Name
                    picOK_Movil.Visible = True
                    picNo_Movil.Visible = True

                    cmd_Cliente_Email.Focus()

                Case cmd_Cliente_Email.Name
                    picOK_Email.Visible = True
                    picNo_Email.Visible = True

                    cmd_Cliente_Direccion.Focus()

                Case cmd_Cliente_Direccion.Name
                    picOK_Direccion.Visible = True
                    picNo_Direccion.Visible = True

                    cmd_Cliente_Poblacion.Focus()

                Case cmd_Cliente_Poblacion.Name
                    picOK_Poblacion.Visible = True
                    picNo_Poblacion.Visible = True

                    cmd_Cliente_Provincia.Focus()

                Case cmd_Cliente_Provincia.Name
                    picOK_Provincia.Visible = True
                    picNo_Provincia.Visible = True

                    cmd_Cliente_CP.Focus()

                ' The last client field, so no focus move.
                Case cmd_Cliente_CP.Name
                    picOK_CP.Visible = True
                    picNO_CP.Visible = True

                Case cmdServ_Descripcion.Name
                    cmdOKServ_Descripcion.Visible = True
                    cmdNOServ_Descripcion.Visible = True

                    cmdServ_Precio.Focus()

                Case cmdServ_Precio.Name
                    cmdOKServ_Precio.Visible = True
                    cmdNOServ_Precio.Visible = True

                    cmdServ_Impuesto.Focus()

                ' The last service field, so no focus move.
                Case cmdServ_Impuesto.Name
                    cmdOKServ_Impuesto.Visible = True
                    cmdNOServ_Impuesto.Visible = True

            End Select

        End If
    End Sub


    Private Sub RestoreFocusByName(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' "Tbellco" starts the product chain and "TarticulosWEB" starts the client chain. Any
        ' other key starts the service chain. This runs on every activation, so returning to the
        ' form always refocuses the first button of the chain.
        If DestinationKey = "Tbellco" Then cmdProd_Nombre.Focus() _
            Else If DestinationKey = "TarticulosWEB" Then cmd_Cliente_Nombre.Focus() _
            Else cmdServ_Descripcion.Focus()
    End Sub

    ''' <summary>
    ''' Gaining focus makes this button the target of the next list selection.
    ''' </summary>
    Private Sub HighlightButton(sender As Object, e As System.EventArgs) Handles cmdProd_Coste.GotFocus, cmdProd_Impuesto.GotFocus, cmdProd_Precio.GotFocus, _
                                                                                  cmdProd_Nombre.GotFocus, cmdServ_Impuesto.GotFocus, cmdServ_Precio.GotFocus, _
                                                                                  cmdServ_Descripcion.GotFocus
        '-- Al Entrar
        _activeButton = CType(sender, Button)
        _activeButton.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Copying cmdSalir's BackColor clears the yellow highlight. The button's binding in Tag is
    ''' left as it is.
    ''' </summary>
    Private Sub CopyBackColorToSender(sender As Object, e As System.EventArgs) Handles cmdProd_Coste.LostFocus, cmdProd_Impuesto.LostFocus, cmdProd_Precio.LostFocus, _
                                                                                        cmdProd_Nombre.LostFocus, cmdServ_Impuesto.LostFocus, cmdServ_Precio.LostFocus, _
                                                                                        cmdServ_Descripcion.LostFocus
        '-- Al Salir
        sender.BackColor = cmdSalir.BackColor
    End Sub

End Class
