' Runs the payment-screen steps of a sale: it builds a PDF ticket for a sale and hands it to the
' mail service, stores a customer's tip, prints pending kitchen orders, and drives the amount
' boxes and the choice of payment method. Key presses in the amount boxes lead to SeleccionFPago
' and the finish-sale handler. SeleccionFPago compares the tendered amount with the sale total to
' decide whether the finish button shows. While that button is visible, the highlight timer runs
' and its ticks alternate the button's colour. The ticket generator and the mailer share one PDF
' path, named after the sale number, in the startup folder.
Imports UtilidadesNet
Imports System.IO
Imports DisenoTicket
Imports ServicioCorreos
Imports App
Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If the address is empty, a warning is shown and nothing else happens. Otherwise the PDF is
    ''' regenerated and, if the file appears, it is mailed as the only attachment.
    ''' </summary>
    Public Sub EnviarEmail(ByVal numeroVenta As Long, ByVal email As String)

        If email.Length > 0 Then

            Dim nombreFicheroTicketPDF As String = "Ticket_" & numeroVenta.ToString & ".pdf"
            Dim nombreArchivoAdjunto As String = "Ticket_" & numeroVenta.ToString
            ' Sale 1234 gives Ticket_1234.pdf beside the executable.
            Dim rutaPDF As String = Application.StartupPath & "\" & nombreFicheroTicketPDF

            ' Deleting any earlier copy means the existence checks below can only succeed for a
            ' file created by this call.
            If File.Exists(rutaPDF) Then
                My.Computer.FileSystem.DeleteFile(rutaPDF)
            End If

            If Not File.Exists(rutaPDF) Then

                ' Centres an 800 by 200 viewer on the form: a 1024 by 768 form puts its corner at
                ' (112, 284).
                Dim pto As Point = New Point(Me.Width / 2 - 400, Me.Height / 2 - 100)
                Dim sizeVisor As Size = New Size(800, 200)

                ' The reports connection stays open only while the ticket is built and is closed
                ' right after.
                CashDeskHelpers.ReportsConnection.Open()

                Dim esTipoTarjeta As Boolean = False
                ' Card sales are flagged from the sale-type parameter and passed to CrearTicket.
                If Tipo_Venta_Parametro = "TARJETA" Then
                    esTipoTarjeta = True
                End If

                'Creamos la Factura resumen 
                Dim facturacion As DisenoTicket.ImprimirFactura = New DisenoTicket.ImprimirFactura(CashDeskHelpers.Connection, CashDeskHelpers.ReportsConnection, pto, sizeVisor,
                                                                                                   _colorizer, CashDeskHelpers.Resizer, CashDeskHelpers.ImpLocalPorDefecto, rutaPDF)
                facturacion.CrearTicket(numeroVenta, esTipoTarjeta)

                CashDeskHelpers.ReportsConnection.Close()

                Dim i As Long = 0
                ' Counts up to 5000 passes without pausing and stops early as soon as the PDF
                ' exists.
                Do Until i >= 5000 Or File.Exists(rutaPDF)
                    i += 1
                Loop

                ' If the file never appears, no mail is sent and no message is shown.
                If File.Exists(rutaPDF) Then
                    'Hemos imprimido el Ticket. 

                    Dim listaAdjuntos As List(Of String) = New List(Of String)
                    listaAdjuntos.Add(rutaPDF)

                    ' Uses the second connection and the payment reference, with the new PDF as
                    ' the single attachment.
                    Dim enviarCorreo As ServicioCorreos.EnviarCorreo = New ServicioCorreos.EnviarCorreo(CashDeskHelpers.Connection2, _paymentReference, "CAJA", "", email, listaAdjuntos, "",
                                                                        "Copia en pdf del Ticket")
                    enviarCorreo.EnviarTicket()
                Else
                    'No hemos imprimido.
                End If
            End If
        Else
            MsgBox("FALTA INTRODUCIR UNA DIRECCIÓN DE CORREO ELECTRÓNICO.", MsgBoxStyle.Information, "Atención")
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when there is non-empty text before the first '' and the part after it
    ''' holds :: with non-empty text on both sides. "ana''mesa::4" splits into "ana" and "mesa::4",
    ''' then "mesa" and "4", so it returns True. "ana''mesa::" returns False. Only the segment
    ''' between the first and second '' is examined.
    ''' </summary>
    Private Function IsValidFormat(ByVal concepto As String) As Boolean
        Dim cerrado As Boolean = False
        If concepto.Length > 0 Then
            If concepto.Contains("''") Then
                Dim NombreUser As String = Split(concepto, "''")(0)
                Dim nombre As String = Split(concepto, "''")(1)

                If NombreUser.Length > 0 And nombre.Length > 0 Then
                    If nombre.Contains("::") Then
                        If Split(nombre, "::")(0).Length > 0 And Split(nombre, "::")(1).Length > 0 Then
                            cerrado = True
                        End If
                    End If
                End If
            End If
        End If
        Return cerrado
    End Function

    ''' <summary>
    ''' Reads the rows marked as sent to the kitchen with state 1 from the client's llX_TPV table.
    ''' It prints a kitchen slip for each row that has both a table id and an order id.
    ''' </summary>
    Private Sub PrintKitchenOrders()
        Dim strConsulta As String = "SELECT * from " & CashDeskHelpers.ClientAddress & ".dbo.llX_TPV where LANZADAcocina = 1 and ESTADO = 1"

        Dim tablaCocina As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(strConsulta)

        While tablaCocina.Read
            If Not IsDBNull(tablaCocina("IdMesa")) And Not IsDBNull(tablaCocina("IdComanda")) Then
                ' When kitchen cleanup is skipped and printing is not forced, the row is passed
                ' over.
                If CashDeskHelpers.SkipKitchenCleanup And CashDeskHelpers.ForceKitchenPrint = False Then

                Else
                    Dim lineaComandaAnterior As Long = -1
                    ' Both lookups start their line id at -1 and use the current sale number.
                    Dim comandaAnterior As String = CashDeskHelpers.FindDescriptionAndId(CashDeskHelpers.CurrentSaleNumber, lineaComandaAnterior)

                    Dim linea As Long = CashDeskHelpers.CurrentSaleNumber
                    Dim lineaComandaActual As Long = -1

                    Dim comandaActual As String = CashDeskHelpers.FindNameAndId(linea, lineaComandaActual)

                    Dim ticketCocina As Imprimir = New Imprimir(CashDeskHelpers.Connection2, CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial, CashDeskHelpers.RoundingDigits, -1, 1, False)
                    ' The slip receives the row's table, order and comment, the previous and
                    ' current order data, and the employee's name.
                    Dim tolo As String = ticketCocina.imprimirEnvioCocina(CashDeskHelpers.TextoElegido, CashDeskHelpers.CurrentSaleNumber, CashDeskHelpers.RoundingDigits, tablaCocina("IdMesa"),
                                                                          tablaCocina("IdComanda"), tablaCocina("Comentario"), lineaComandaAnterior, comandaAnterior, comandaActual, _employee.Name,
                                                                          False, -1, -1)

                End If
            End If
        End While
        ' The sale's connection is closed after all rows are read, and then the reader is closed.
        CashDeskHelpers.Cerrar_Conexion(CashDeskHelpers.CurrentSaleNumber)
        tablaCocina.Close()

    End Sub

    ''' <summary>
    ''' Only a positive tip is stored. It is inserted when the customer has no row yet; otherwise
    ''' the existing row's Propina is updated.
    ''' </summary>
    Private Sub SaveTip(ByVal numCliente As Long)

        If Len(txtPropina.Text) > 0 Then
            ' CDbl raises an exception if the text is not numeric.
            Dim propina As Double = CDbl(txtPropina.Text)

            If propina > 0 Then
                'Introducimos la propina del Ticket. 
                If Not TipExists(numCliente) Then
                    'Introducimos

                    Dim strInsertPropina As String = vbCrLf & "[Cliente]=" & numCliente & ","
                    ' The insert takes a list of [Field]=value pairs, each ending in a comma. The
                    ' date is the current culture's short date string.
                    strInsertPropina &= vbCrLf & "[Propina]=" & propina & ","
                    strInsertPropina &= vbCrLf & "[UltimaUtilizacion]=" & Date.Now.ToShortDateString & ","
                    strInsertPropina &= vbCrLf & "[Usuario]=" & CashDeskHelpers.NumUsuario & ","
                    strInsertPropina &= vbCrLf & "[Padre]=" & CashDeskHelpers.IdEmpresa & ","

                    CashDeskHelpers.Connection2.Insert_BD_Local("PROPINA_CLIENTES", strInsertPropina, "", False, "")

                Else
                    ' Only Propina changes, written from the raw textbox text, for the row whose
                    ' Cliente matches.
                    CashDeskHelpers.Connection2.Update_BD_Local("PROPINA_CLIENTES",
                                                     "Propina=" & txtPropina.Text & ",",
                                                     "", False, "Cliente=" & numCliente, False, "", "", "", -1)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' True when any PROPINA_CLIENTES row matches the customer. The reader is closed before
    ''' returning.
    ''' </summary>
    Private Function TipExists(ByVal numCliente As Long) As Boolean
        Dim existe As Boolean = False

        Dim tablaPrecios As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader("Select * From PROPINA_CLIENTES Where Cliente = " & numCliente)

        If tablaPrecios.Read Then
            existe = True
        End If
        tablaPrecios.Close()

        Return existe
    End Function



    ''' <summary>
    ''' Enter in the cash box either finishes the sale or selects cash payment. Any other key, or
    ''' Enter in the mixed boxes, is filtered through textoNumerico.
    ''' </summary>
    Private Sub HandleAmountKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMixtoEfectivo.KeyPress, txtMixtoTarjeta.KeyPress, txtEntrega.KeyPress

        If sender.Name = "txtEntrega" And e.KeyChar = Convert.ToChar(Keys.Enter) Then
            'No estamos en un Pago MIXTO. 
            If cmdTerminarVenta.Visible Then
                'Enfocamos en el Botón de terminar.
                OnTerminarVentaClick(cmdTerminarVenta, Nothing)
            Else

                ' An empty box or zero pays the exact total. With a total of 20, entering 25
                ' selects cash and finishes, while 15 does nothing.
                If txtEntrega.Text <> "" Then
                    If CDbl(txtEntrega.Text) = 0 Then
                        'CLICK EN EFECTIVO. 
                        PayExactAmount()
                    Else
                        If CDbl(txtEntrega.Text) >= CDbl(txtTotalVenta.Text) Then

                            SeleccionFPago(3, "EFECTIVO", False)
                            OnTerminarVentaClick(cmdTerminarVenta, Nothing)
                        End If
                    End If

                Else
                    PayExactAmount()

                End If
            End If
        Else
            ' When the whole cash text is selected, it is cleared first so the typed key replaces
            ' it.
            If sender Is txtEntrega AndAlso txtEntrega.SelectionLength = Len(txtEntrega.Text) Then
                'Seleccionado todo
                txtEntrega.Text = ""
            End If
            Dim comprob As ComprobacionesNet = New ComprobacionesNet

            e.KeyChar = comprob.textoNumerico(e.KeyChar, sender, CashDeskHelpers.RoundingDigits)
        End If

    End Sub

    ''' <summary>
    ''' Copies the total into the tendered box, selects cash (code 3) and finishes the sale.
    ''' </summary>
    Private Sub PayExactAmount()
        txtEntrega.Text = txtTotalVenta.Text
        'CLICK EN EFECTIVO. 
        SeleccionFPago(3, "EFECTIVO", False)
        OnTerminarVentaClick(cmdTerminarVenta, Nothing)
    End Sub

    ''' <summary>
    ''' The code is kept in the label's Tag. Code 1 opens the mixed-payment panel, code 2 tenders
    ''' the full total, and any other code compares the tendered amount with the total.
    ''' </summary>
    Public Sub SeleccionFPago(ByVal codigo As String, ByVal nombre As String, ByVal tipoTarjeta As Boolean)
        lblNomFPago.Tag = codigo

        ' Keeps only the text after "Cliente": "Pago Cliente Visa" becomes " Visa", with its
        ' leading space.
        If InStr(nombre, "Cliente") Then
            nombre = Mid(nombre, InStr(nombre, "Cliente") + Len("Cliente"))
        End If
        lblNomFPago.Text = nombre

        If codigo = 1 Then
            'Forma de pago MIXTO, está metida en un panel a parte.
            txtEntrega.Text = ""
            ' Places the mixed panel 20 pixels above Label2, aligned with its left edge.
            frPagoMixto.Top = Label2.Top - 20
            frPagoMixto.Left = Label2.Left
            frPagoMixto.Visible = True

            ' Resets the tendered amount to zero, formatted with RoundingDigits decimals.
            txtEntrega.Text = FormatNumber(0, CashDeskHelpers.RoundingDigits)
            txtMixtoTarjeta.Focus()
        ElseIf codigo = 2 Then
            'Por ser TICKET REGALO.
            txtEntrega.Text = txtTotalVenta.Text

            cmdTerminarVenta.Visible = True

        Else
            ' Card payments tender exactly the total, so the comparison below shows the finish
            ' button.
            If tipoTarjeta Then
                txtEntrega.Text = txtTotalVenta.Text
            End If

            If txtEntrega.Text.Length > 0 Then
                ' With a total of 20, a tendered 20 shows the button, while 15 returns focus to
                ' the box.
                If CDbl(txtEntrega.Text) >= CDbl(txtTotalVenta.Text) Then
                    cmdTerminarVenta.Visible = True
                Else
                    txtEntrega.Focus()
                End If
            Else
                txtEntrega.Focus()

            End If
        End If

        ' The displayed name, after the "Cliente" trimming, is remembered as the last payment
        ' name.
        _lastPaymentName = lblNomFPago.Text
    End Sub

    ''' <summary>
    ''' The timer runs only while the finish button is visible.
    ''' </summary>
    Private Sub UpdateHighlightTimer(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTerminarVenta.VisibleChanged
        If cmdTerminarVenta.Visible Then
            tmrResalto.Enabled = True
        Else
            tmrResalto.Enabled = False
        End If
    End Sub

    Private Sub ToggleButtonColor(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrResalto.Tick
        ' Each tick swaps between the focus colour and the normal button colour. Any other current
        ' colour switches to the focus colour first.
        If cmdTerminarVenta.BackColor = _colorizer.ObtenerColor_Foco Then
            cmdTerminarVenta.BackColor = _colorizer.ObtenercolorFondoBoton
        Else
            cmdTerminarVenta.BackColor = _colorizer.ObtenerColor_Foco
        End If
    End Sub

End Class
