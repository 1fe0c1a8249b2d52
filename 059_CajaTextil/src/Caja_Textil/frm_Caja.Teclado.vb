' Handles keyboard input on the till form for scanned barcodes, typed quantities and customer
' names. A scanned code is looked up directly and then through an alternative code; a found
' product goes to MostrarResultado, and otherwise a warning shows and an alarm plays.
' ActivaCantidad either sells an item at once with quantity 1 or shows the quantity box, so that
' OnQuantityKeyPress can call Venta with the typed amount for the product held in lblNomProd.Tag.
' DesactivaCantidad then resets the inputs and the focus. The customer-name handler turns a typed
' name into an id and, depending on AutoBackup or PrintOnSave, checks the customer's address data
' before keeping the customer through MantenemosCliente.
Option Compare Text
Imports Utilidades
Imports LocucionVoz
Imports System.Math
Imports FacturacionElectronicaPV
Imports Billing

Namespace Caja_Textil
Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Enter with a non-empty box starts a lookup. The box is cleared only when a product is
    ''' found, so a code that fails stays visible for correction.
    ''' </summary>
    Private Sub OnBarcodeKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodBarras.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            If sender.Text.Length > 0 Then
                Dim prod As Product = DatosProductos(Connection, CStr(sender.Text))
                If prod Is Nothing Then
                    ' A second lookup uses the alternative code returned by
                    ' BuscoCodigoAlternativo. The warning and alarm come only when both lookups
                    ' return Nothing.
                    Dim otro As String = BuscoCodigoAlternativo(CStr(sender.Text))
                    prod = DatosProductos(Connection, otro)
                    If prod Is Nothing Then
                        lblNomProd.Text = aviso
                        My.Computer.Audio.Play(My.Resources.Alarm10, AudioPlayMode.Background)
                    Else
                        MostrarResultado(prod)
                        sender.Text = ""
                    End If
                Else
                    MostrarResultado(prod)
                    sender.Text = ""
                End If
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Enter sells only when a product is held in lblNomProd.Tag and the text is numeric; otherwise
    ''' Enter does nothing. Any other key is replaced by what textoNumerico returns, using
    ''' DecimalPlaces.
    ''' </summary>
    Private Sub OnQuantityKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            If lblNomProd.Tag IsNot Nothing AndAlso IsNumeric(txtCantidad.Text) Then
                Call Venta(lblNomProd.Tag, CDbl(txtCantidad.Text), txtCod.Text, "BotonProd", False)
                Call DesactivaCantidad()
                txtCod.SelectAll()
            End If
        Else
            Dim c As New Comprobaciones
            e.KeyChar = c.textoNumerico(e.KeyChar, txtCantidad, DecimalPlaces)
        End If
    End Sub

    ''' <summary>
    ''' item must convert to Product, or CType throws. The quantity box is shown only when
    ''' SeriesCounter = 2 and PrintPreview are both true; in every other case the item is sold at
    ''' once with quantity 1.
    ''' </summary>
    Public Sub ActivaCantidad(item As Object)
        Dim prod As Product = CType(item, Product)
        If SeriesCounter = 2 And PrintPreview Then
            lblCant.Visible = True
            txtCantidad.Visible = True
            txtCantidad.Text = "1"

            ' Option Compare Text makes these comparisons case-insensitive. Only items whose Talla
            ' or Color is "Venta" wait for a typed quantity; the rest are sold at once with
            ' quantity 1.
            If (prod.Talla <> "Venta" And prod.Color <> "Venta") Then
                Venta(item, CDbl(txtCantidad.Text), txtCod.Text, "BotonProd", True)
                ' Clearing the Tag stops a later Enter in the quantity box from selling the same
                ' item again.
                lblNomProd.Tag = Nothing
                Call DesactivaCantidad()
            Else
                ' lblNomProd.Tag is left as it is here, so OnQuantityKeyPress can sell the held
                ' item once a quantity is typed and Enter is pressed.
                Call txtCantidad.Focus
            End If
        Else
            txtCantidad.Text = "1"
            Venta(item, CDbl(txtCantidad.Text), txtCod.Text, "BotonProd", True)
            lblNomProd.Tag = Nothing
            Call DesactivaCantidad()
        End If
    End Sub

    ''' <summary>
    ''' The barcode focus call comes last, so when SeriesCounter = 2 it wins over the focus just
    ''' given to txtCod.
    ''' </summary>
    Public Sub DesactivaCantidad()
        lblCant.Visible = False
        txtCantidad.Visible = False
        txtCod.Text = ""
        Call txtCod.Focus
        If SeriesCounter = 2 Then
            txtCodBarras.Text = ""
            Call txtCodBarras.Focus
        End If
    End Sub

    ''' <summary>
    ''' Other keys are replaced by the character textoSoloNumeros returns.
    ''' </summary>
    Private Sub OnCustomerNameKeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            If txtnomCliente.Text.Length > 0 Then
                If AutoBackup Then
                    Dim conexionFacturas As New FacturacionElectronicaPV.ConexionNet(Connection2._conexion)
                    Dim idcli As Long = 0
                    Dim nomcl As String = ""
                    ' LookupWithId fills idcli by reference, and 0 means no match. On 0 the
                    ' handler shows a message, sets the Tag to 0 and exits, so focus stays on the
                    ' name box.
                    nomcl = LookupWithId(Connection2, txtnomCliente.Text, idcli)
                    If idcli = 0 Then
                        MsgBox(clientenoexiste, vbOKOnly, agencia)
                        txtnomCliente.Tag = 0
                        Call txtnomCliente.Focus()
                        Exit Sub
                    End If
                    Dim nombre As String = ""
                    Dim tipovia As String = ""
                    Dim via As String = ""
                    Dim numvia As String = ""
                    Dim masdatos As String = ""

                    nombre = FacturacionElectronicaPeru.FuncionesComunes.ObtenerDatosTicketBaiClienteXCodigo(conexionFacturas, idcli, tipovia, via, numvia, masdatos)

                    Dim entro As Boolean = False
                    ' The AutoBackup branch keeps the customer directly only when all five
                    ' returned values are non-empty. Because `And` does not short-circuit, every
                    ' Length is read.
                    If nombre.Length > 0 And tipovia.Length > 0 And via.Length > 0 And numvia.Length > 0 And masdatos.Length > 0 Then
                        entro = True
                        MantenemosCliente(idcli)
                    Else
                        ' The dialog is placed 10 px right of fr_SeparacionV and 10 px below
                        ' fr_SeparacionH1, sized to the rest of fr_Hijo. For example, with
                        ' fr_Hijo.Left 0, separator Left 200 and Width 4, X = 214 and width =
                        ' fr_Hijo.Width - 204.
                        Dim UubicacionVentana As Point = New Point(fr_Hijo.Left + fr_SeparacionV.Left + fr_SeparacionV.Width + 10, fr_Hijo.Top + fr_SeparacionH1.Top + fr_SeparacionH1.Height + 10)
                        Dim UsizeVentana As Size = New Size(fr_Hijo.Width - (fr_SeparacionV.Left + fr_SeparacionV.Width), fr_Hijo.Height - (fr_SeparacionH1.Top + fr_SeparacionH1.Height))
                        Dim os As PanelItem = CType(lbl_Empleado.Tag, PanelItem)
                        Dim UformularioAviso As New FacturacionElectronicaPV.frmAvisoClienteIncompleto(Connection, DocumentSeries, DocumentNumber, ReceiptType, UubicacionVentana, UsizeVentana, idcli)
                        Dim UresultadoAviso As DialogResult = UformularioAviso.ShowDialog
                        ' The result is read before Dispose. Only OK keeps the customer; any other
                        ' result leaves nothing kept, but focus still moves on.
                        UformularioAviso.Dispose()
                        If UresultadoAviso = Windows.Forms.DialogResult.OK Then
                            entro = True
                            MantenemosCliente(idcli)
                        End If
                    End If

                ElseIf PrintOnSave Then
                    Dim conexionFacturas As New FacturacionElectronicaPV.ConexionNet(Connection2._conexion)
                    Dim idcli As Long = 0
                    Dim nomcl As String = ""
                    nomcl = LookupWithId(Connection2, txtnomCliente.Text, idcli)
                    If idcli = 0 Then
                        MsgBox(clientenoexiste, vbOKOnly, agencia)
                        txtnomCliente.Tag = 0
                        Call txtnomCliente.Focus()
                        Exit Sub
                    End If
                    Dim nombre As String = ""
                    Dim tipovia As String = ""
                    Dim via As String = ""
                    Dim numvia As String = ""
                    Dim masdatos As String = ""

                    nombre = FacturacionElectronicaPeru.FuncionesComunes.ObtenerDatosVeriFactuClienteXCodigo(conexionFacturas, idcli, tipovia, via, numvia, masdatos)

                    Dim entro As Boolean = False
                    ' This PrintOnSave check needs only nombre, tipovia and via; numvia and
                    ' masdatos are not tested.
                    If nombre.Length > 0 And tipovia.Length > 0 And via.Length > 0 Then
                        entro = True
                        MantenemosCliente(idcli)
                    Else
                        Dim UubicacionVentana As Point = New Point(fr_Hijo.Left + fr_SeparacionV.Left + fr_SeparacionV.Width + 10, fr_Hijo.Top + fr_SeparacionH1.Top + fr_SeparacionH1.Height + 10)
                        Dim UsizeVentana As Size = New Size(fr_Hijo.Width - (fr_SeparacionV.Left + fr_SeparacionV.Width), fr_Hijo.Height - (fr_SeparacionH1.Top + fr_SeparacionH1.Height))
                        Dim os As PanelItem = CType(lbl_Empleado.Tag, PanelItem)
                        Dim UformularioAviso As New FacturacionElectronicaPV.frmAvisoClienteIncompleto(Connection, DocumentSeries, DocumentNumber, ReceiptType, UubicacionVentana, UsizeVentana, idcli)
                        Dim UresultadoAviso As DialogResult = UformularioAviso.ShowDialog
                        UformularioAviso.Dispose()
                        If UresultadoAviso = Windows.Forms.DialogResult.OK Then
                            entro = True
                            MantenemosCliente(idcli)
                        End If
                    End If

                Else
                    ' When neither flag is set, the looked-up name replaces the typed text, and
                    ' the customer is kept only for a positive id.
                    Dim idcli As Long = 0

                    txtnomCliente.Text = LookupWithId(Connection2, txtnomCliente.Text, idcli)
                    If idcli > 0 Then MantenemosCliente(idcli)
                End If
            End If
            ' This runs after every path except the unknown-customer exit, including a cancelled
            ' incomplete-data dialog.
            Call txtCod.Focus()
            If SeriesCounter = 2 Then Call txtCodBarras.Focus()
        Else
            Dim c As New Comprobaciones
            e.KeyChar = c.textoSoloNumeros(e.KeyChar)
        End If
    End Sub


End Class
End Namespace
