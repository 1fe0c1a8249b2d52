' Sends a sale's pending lines to the kitchen and keeps the sale grid and the send counter in
' step. SendKitchenOrders picks the path: tablet-imported lines go through EnvioVisorCocina, which
' writes one envios_cocina header and its lineas_envios_cocina rows, while other sales print a
' ticket for each matching Mesas row. Both paths then refresh the count button through
' MostrarEnvios and ObtenerUltimoEnvio, copy udscocina back into the grid with
' MarcarDetalleEnviado, and may export the orders. The header id and indice are each the sale's
' current maximum plus one. A timer pair also makes the charge button blink while it is visible.
Imports App
Imports UtilidadesNet

Partial Public Class frmCaja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Firebase listener also refreshes this grid, going through Invoke when called off the
    ''' grid's thread, and it checks for Nothing first.
    ''' </summary>
    Public WithEvents grid_Detalles As DataGridView

    Private Sub SendKitchenOrders(sender As Object, e As EventArgs) Handles bt_enviarcocina.Click
        Try
            ' Nothing happens unless the grid has rows and a sale number above zero is set; VB's
            ' And evaluates both sides.
            If grid_Detalles.RowCount > 0 And CashDeskHelpers.CurrentSaleNumber > 0 Then
                CashDeskHelpers.LoadClientAddress()

                'Marcamos para enviar a Cocina
                Dim enviadocorrectamente As Boolean = False
                ' Tablet-imported lines not flagged for the printer go to zone 5 through
                ' EnvioVisorCocina instead of a printed ticket.
                If CashDeskHelpers.mobil_ImportadoTablet And Not CashDeskHelpers.mobil_EnvioImpresora Then

                    'IMPORTADO EN LA TABLET, LO ENVIAMOS AL MISMO CAMARERO DESDE EL CUAL SE HA IMPORTADO
                    EnvioVisorCocina(CashDeskHelpers.CurrentSaleNumber, 5, CashDeskHelpers.GetDescriptionById(5))
                    MostrarEnvios(CStr(CashDeskHelpers.CurrentSaleNumber))
                    enviadocorrectamente = True
                Else

                    'MOVER TAMBIEN LOS ENVIOS A COCINA
                    'DE LOS ENVIOS DE COCINA VISIBLES
                    Dim sql As String = "SELECT * FROM Mesas WHERE codmesa='" & CashDeskHelpers.ClientAddress & "'"

                    ' Each Mesas row for the client address with both idzona and codmesa set
                    ' prints one ticket, so two matching rows print twice; no match leaves
                    ' enviadocorrectamente False.
                    Dim miltabreadaer As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sql)
                    While miltabreadaer.Read
                        If IsDBNull(miltabreadaer.Item("idzona")) = False And IsDBNull(miltabreadaer.Item("codmesa")) = False Then
                            Dim mesaencurso As CashDeskHelpers.LinkRecord = lbl_mesa.Tag
                            Dim impresora As New DisenoTicket.Imprimir(CashDeskHelpers.Connection2, CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial, CashDeskHelpers.RoundingDigits, -1, 1, False)
                            Dim resultadoImpresion As String = impresora.imprimirEnvioCocina(CashDeskHelpers.NumZona, CashDeskHelpers.CurrentSaleNumber, CashDeskHelpers.RoundingDigits, CStr(miltabreadaer.Item("idzona")), CLng(miltabreadaer.Item("codmesa")), CStr(miltabreadaer.Item("nomzona")), CLng(mesaencurso.Code), lbl_mesa.Text, lbl_salon.Text, lbl_Empleado.Text, False, -1, -1)
                            MostrarEnvios(CStr(CashDeskHelpers.CurrentSaleNumber))
                            enviadocorrectamente = True
                        End If
                    End While
                    miltabreadaer.Close()

                End If

                CashDeskHelpers.ActualizamosCantPendiente(CStr(CashDeskHelpers.CurrentSaleNumber))

                ' Runs after the send so the grid's uds column shows the updated udscocina values.
                Me.MarcarDetalleEnviado(CashDeskHelpers.CurrentSaleNumber)

                'exportamos pedidos
                If CashDeskHelpers.Connection.ConnectionString.Contains("sitio_tactil") = False Or System.IO.File.Exists(Application.StartupPath & "\local.bdconf") = False Then
                    ' With the stream active the orders are saved through GuardarFicheroGD instead
                    ' of ExportarPedidos.
                    If _isStreamActive = True Then
                        GuardarFicheroGD()
                    Else
                        ExportarPedidos()
                    End If
                    btnTablet.BackColor = Color.Red
                End If
                ' When nothing was sent, the no-printer button is shown in the focus colour; a
                ' successful send hides it again.
                If enviadocorrectamente = False Then
                    btnSinImpresora.BackColor = _colorizer.ObtenerColor_Foco
                    btnSinImpresora.Visible = True
                Else
                    btnSinImpresora.Visible = False
                End If

            End If

        Catch ex As Exception
            ' Any exception skips the remaining steps, so a failure while printing leaves the
            ' grid, pending counts and export untouched.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Public Sub EnvioVisorCocina(ByVal numventa As Long, ByVal codzona As Long, ByVal nomzona As String)
        Dim tabla As String = "Mesas"
        Dim espacio As String = " "
        Dim vacio As String = ""

        'controlamos que los datos que vamos a copiar existen en la tabla
        Dim sql As String
        Dim dtr As DataTableReader

        Dim mesaencurso As CashDeskHelpers.LinkRecord = lbl_mesa.Tag

        Dim resultado As Integer = 0
        Dim idEnvio As Integer = 1

        ' Computed once, so the header and every line of this call share one id; if the sale
        ' already has ids 1 to 3, this send uses 4.
        idEnvio = obtenerIdEnvioCocina(numventa)
        ' pendientes is uds_detalle minus uds, so 5 ordered with uds 2 gives 3; only rows flagged
        ' pendienteEnviar=1 in the given zone are read.
        sql = "SELECT " & tabla & ".uds_detalle - " & tabla & ".uds pendientes, " & tabla & ".*, Tipos_IVA.*, Familias.* from " & tabla & ", Tipos_IVA, Familias WHERE Familias.id=Mesas.idfam AND Tipos_IVA.id=Familias.idtipoiva" & vacio & " AND " & tabla & ".pendienteEnviar" & espacio & "=" & vacio & "1 AND Mesas.idventa" & espacio & "=" & numventa & " AND " & tabla & ".idzona=" & codzona
        dtr = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sql)
        Dim totalpendientes As Long
        Dim sql3 As String
        While dtr.Read
            totalpendientes = dtr("pendientes")
            Dim codart As String = dtr("ida")
            ' A null VAT type falls back to 1.
            Dim ivavenf As Long = IIf(IsDBNull(dtr("idtipoiva")), 1, dtr("idtipoiva"))

            'los que tengan 0 unidades no los mandaremos a cocina.
            If totalpendientes <> 0 Then

                ' resultado counts lines written, so the header is inserted only before the first
                ' line; if every row has 0 pending, no header is written.
                If resultado = 0 Then
                    'cabecera
                    Dim cadenaInserta As String = ""
                    cadenaInserta = "id=" & idEnvio & ","
                    cadenaInserta = cadenaInserta & "idventa=" & numventa & ","
                    cadenaInserta = cadenaInserta & "nomcamarero=" & lbl_Empleado.Text & ","
                    cadenaInserta = cadenaInserta & "hora=" & DateTime.Now.ToShortTimeString & ","
                    cadenaInserta = cadenaInserta & "empleado=" & lbl_Empleado.Text & ","
                    cadenaInserta = cadenaInserta & "fechahora=" & DateTime.Now.Date & ","
                    cadenaInserta = cadenaInserta & "idmesacamarero=" & mesaencurso.Code & ","
                    cadenaInserta = cadenaInserta & "nomzona=" & nomzona & ","
                    ' teclas defaults to 4 when the row's value is null.
                    cadenaInserta = cadenaInserta & "teclas=" & IIf(IsDBNull(dtr("teclas")), 4, dtr("teclas")) & ","

                    'Indice del envio es propio de este envio. Es para separar varios envios
                    cadenaInserta = cadenaInserta & "indice=" & obtenerIndiceEnvioCocina(numventa) & ","
                    cadenaInserta &= "impreso=0,"

                    cadenaInserta = cadenaInserta & "tecla1=" & CashDeskHelpers.FindSecondaryId(CashDeskHelpers.Connection2, numventa) & ","
                    cadenaInserta = cadenaInserta & "tecla2=" & CashDeskHelpers.FindRecordId(CashDeskHelpers.Connection2, numventa) & ","

                    CashDeskHelpers.Connection2.Insert_BD_Local("envios_cocina", cadenaInserta, "", False, "")
                End If

                ' udscocina accumulates the units sent, so repeated sends of the same line add up.
                Dim result As Integer = CashDeskHelpers.Connection2.Update_BD_Local("Mesas", "udscocina=udscocina+" & dtr("pendientes") & ",", "", False, "Mesas.idventa=" & numventa & " AND ID='" & dtr("ID") & "'", False, "", "", "", -1)

                'insertamos los datos del pedido
                Dim grabado As Integer = CashDeskHelpers.Connection2.GrabacionBD("INSERT INTO lineas_envios_cocina(idenvio,codigo,nomzona,unidades,idventa,idlinea,idzona,tipo_iva) VALUES(" & idEnvio & ",'" & codart & "','" & nomzona & "'," & totalpendientes & "," & numventa & "," & dtr("ID") & "," & codzona & "," & ivavenf & ")")
                resultado += 1

            End If

        End While
        dtr.Close()

        ' This pass is fixed to zone 5 whatever codzona was passed; the update inside stamps
        ' idEnvio on every zone 5 line with uds_detalle above uds, and repeats that same update
        ' once per row read.
        sql3 = "SELECT * FROM mesas WHERE idventa=" & numventa & " AND idzona=" & 5 & " AND uds_detalle - uds>0"
        dtr = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sql3)
        While dtr.Read
            Dim ref As Integer = CashDeskHelpers.Connection2.Update_BD_Local("mesas", "idenvio=" & idEnvio & ",", "", False, "idventa=" & numventa & " AND idzona=" & 5 & " AND uds_detalle > uds", False, "", "", "", -1)

        End While
        dtr.Close()
    End Sub
    ''' <summary>
    ''' Returns 1 when the sale has no sends yet, because max over no rows comes back null.
    ''' </summary>
    Public Function obtenerIdEnvioCocina(ByVal numpedido As Long) As Long
        Dim idEnvio As Integer = 1
        Dim sqlUltimoId As String = "Select max(id) as ultimo from envios_cocina where idventa=" & numpedido
        Dim tabltimoid As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sqlUltimoId)
        If tabltimoid.Read Then
            If IsDBNull(tabltimoid.Item("ultimo")) = False Then
                idEnvio = tabltimoid.Item("ultimo") + 1
            End If
        End If
        tabltimoid.Close()

        Return idEnvio
    End Function
    ''' <summary>
    ''' Same scheme as obtenerIdEnvioCocina but over indice, so a sale's sends are numbered 1, 2, 3
    ''' in order.
    ''' </summary>
    Public Function obtenerIndiceEnvioCocina(ByVal numpedido As Long) As Integer
        Dim idEnvio As Integer = 1
        Dim sqlUltimoId As String = "Select max(indice) as ultimo from envios_cocina where idventa=" & numpedido
        Dim tabltimoid As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sqlUltimoId)
        If tabltimoid.Read Then
            If IsDBNull(tabltimoid.Item("ultimo")) = False Then
                idEnvio = tabltimoid.Item("ultimo") + 1
            End If
        End If
        tabltimoid.Close()

        Return idEnvio
    End Function
    ''' <summary>
    ''' Database rows are matched to grid rows by position, so the grid must list the sale's
    ''' non-pending lines in ID order; more database rows than grid rows makes Rows(index) throw.
    ''' </summary>
    Public Sub MarcarDetalleEnviado(numventa As Long)
        Dim sql3 As String = "select ID,udscocina from mesas where pendienteEnviar=0 AND idventa=" & numventa & " ORDER BY ID"
        Dim dtr As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sql3)
        Dim index As Integer = 0
        While dtr.Read
            grid_Detalles.Rows(index).Cells("uds").Value = dtr("udscocina")
            index += 1
        End While
        dtr.Close()

    End Sub

    ''' <summary>
    ''' The resend dialog opens at the till panel's position, as wide as the menu panel and as tall
    ''' as the till panel.
    ''' </summary>
    Private Sub OpenKitchenResend(sender As Object, e As EventArgs) Handles btnNroEnvios.Click
        Dim pos As New Point(panel_caja.Left, panel_caja.Top)
        Dim tam As New Size(Paneles_menu.Width, panel_caja.Height)
        Dim mreenvcoc As New FrmReenvioCocina(pos, tam, lbl_Empleado.Tag, lbl_salon.Text)
        Dim res As DialogResult = mreenvcoc.ShowDialog()
    End Sub
    ''' <summary>
    ''' The button stays hidden until the sale has at least one send; after the first it reads "1
    ''' envío(s)".
    ''' </summary>
    Public Sub MostrarEnvios(ByVal numventa As String)
        btnNroEnvios.Visible = False
        Dim ultimoenvio As Integer = ObtenerUltimoEnvio(numventa)
        If ultimoenvio > -1 Then
            btnNroEnvios.Visible = True
            btnNroEnvios.Text = CStr(ultimoenvio) & " envío(s)"
        End If
    End Sub

    ''' <summary>
    ''' Returns -1 when the sale has no sends, which MostrarEnvios treats as nothing to show.
    ''' </summary>
    Public Function ObtenerUltimoEnvio(ByVal numpedido As String) As Integer
        Dim idEnvio As Integer = -1
        Dim sqlUltimoId As String = "Select max(indice) as ultimo from envios_cocina where idventa=" & numpedido
        Dim tabltimoid As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sqlUltimoId)
        If tabltimoid.Read Then
            If IsDBNull(tabltimoid.Item("ultimo")) = False Then
                idEnvio = CInt(tabltimoid.Item("ultimo"))
            End If
        End If
        tabltimoid.Close()

        Return idEnvio
    End Function
    ''' <summary>
    ''' Each tick swaps the charge button between the focus colour and the normal button colour, so
    ''' it blinks.
    ''' </summary>
    Private Sub ToggleCobrarHighlight(sender As Object, e As EventArgs) Handles tmrResalto.Tick
        If bt_cobrar.BackColor = _colorizer.ObtenerColor_Foco Then
            bt_cobrar.BackColor = _colorizer.ObtenercolorFondoBoton
        Else
            bt_cobrar.BackColor = _colorizer.ObtenerColor_Foco
        End If
    End Sub

    ''' <summary>
    ''' The blink runs only while the charge button is visible; hiding it stops the timer and leaves
    ''' whichever colour was set last.
    ''' </summary>
    Private Sub UpdateHighlightTimer(sender As Object, e As EventArgs) Handles bt_cobrar.VisibleChanged
        If bt_cobrar.Visible Then
            tmrResalto.Enabled = True
        Else
            tmrResalto.Enabled = False
        End If
    End Sub
End Class
