' Code-behind for a sales checkout form. ExisteValeActivo queries the active voucher matching a
' sale amount. TicketVale checks that a text block has two non-empty lines, the second with text
' on both sides of a dot. EnviarEmail regenerates a sale's ticket as a PDF through one of three
' printing paths and mails it as an attachment. The two mixed-payment handlers keep the card and
' cash boxes adding up to the total, using the CambiandoTarjeta and CambiandoEfectivo flags so
' each handler's write into the other box does not trigger a recalculation back.
Partial Public Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form

    Private CO As Utilidades.Colorear
    ''' <summary>
    ''' True while the card handler is writing into the cash box, so the cash handler skips its own
    ''' recalculation; CambiandoEfectivo plays the mirror role.
    ''' </summary>
    Private CambiandoTarjeta As Boolean
    Private CambiandoEfectivo As Boolean
    ''' <summary>
    ''' Used as the sender name of the ticket email.
    ''' </summary>
    Private NombreEmisor As String

    ''' <summary>
    ''' All three ByRef outputs are zeroed first, so a caller gets zeros when no voucher applies;
    ''' only the first row the query returns is examined.
    ''' </summary>
    Public Function ExisteValeActivo(ByVal IMPORTE As Double, ByRef descuento As Double, ByRef dias As Integer, ByRef proxcompra As Double) As Boolean
        Dim existe As Boolean = False
        descuento = 0
        dias = 0
        proxcompra = 0
        Dim formatofecha As String = "yyyy-MM-dd"
        Dim FiltraPorFechaDeCreacion As Boolean = False
        'si la conexion es a MSSQL 
        If LCase(connectionBD_._conexion.ConnectionString).Contains("provider=sqloledb") Or LCase(connectionBD_._conexion.ConnectionString).Contains("provider=sqlncli11") Then
            FiltraPorFechaDeCreacion = True
            formatofecha = "MM-dd-yyyy"
        End If
        ' Commas in the amount become dots so a comma-decimal locale still yields a valid SQL
        ' number, e.g. 12,5 becomes 12.5. The voucher must cover the amount, and a null de or a
        ' bound leaves that side of the date range open.
        Dim st() As String = New String() {"SELECT * FROM moduVales WHERE activo <> 0 and vigencia >= CAST(", Replace(CStr(IMPORTE), ",", "."), " AS float) AND (de Is Null OR de<='", Format(Date.Now, formatofecha), "') AND (a Is Null OR a>='", Format(Date.Now, formatofecha), "')"}
        Dim consulta = String.Concat(st)
        Dim DTRVale As DataTableReader = connectionBD_.ConsultaBD_DataTableReader(consulta)
        If DTRVale.Read Then
            ' A matching row only counts as a voucher when LimiteMinimoSobrePrecio is positive;
            ' otherwise the function returns False with zeroed outputs.
            If DTRVale.Item("LimiteMinimoSobrePrecio") > 0 Then
                existe = True
                descuento = DTRVale.Item("Importe")
                dias = DTRVale.Item("Dias")
                proxcompra = DTRVale.Item("ProximaCompra")
                ' A null flag is treated as 0, meaning Importe is a fixed amount.
                Dim FechaCaducidadRelativa As Long = IIf(IsDBNull(DTRVale.Item("FechaCaducidadRelativa")), 0, DTRVale.Item("FechaCaducidadRelativa"))
                ' When the flag is 1, Importe is a percentage of the sale: with IMPORTE 200 and
                ' Importe 10, descuento becomes 20.
                If FechaCaducidadRelativa = 1 Then descuento = IMPORTE * (descuento / 100)
            End If
        End If
        DTRVale.Close()
        Return existe
    End Function

    ''' <summary>
    ''' Returns True only for text like "Ana" + newline + "x.y". "Ana" + newline + "x." fails
    ''' because the part after the dot is empty. Lines after the second are ignored.
    ''' </summary>
    Private Function TicketVale(ByVal texto As String) As Boolean
        Dim Result As Boolean = False
        If texto.Length > 0 Then
            If texto.Contains(vbNewLine) Then
                Dim primerRegistro As String = Split(texto, vbNewLine, -1, CompareMethod.Text)(0)
                Dim segundoRegistro As String = Split(texto, vbNewLine, -1, CompareMethod.Text)(1)
                If primerRegistro.Length > 0 And segundoRegistro.Length > 0 Then
                    If segundoRegistro.Contains(".") Then
                        If Split(segundoRegistro, ".", -1, CompareMethod.Text)(0).Length > 0 And Split(segundoRegistro, ".", -1, CompareMethod.Text)(1).Length > 0 Then
                            Result = True
                        End If
                    End If
                End If
            End If
        End If
        Return Result
    End Function

    Public Sub EnviarEmail(ByVal numeroVenta As Long, ByVal email As String)
        If email.Length > 0 Then
            Dim nombreTicket As String = "Ticket_N°" & numeroVenta & ".pdf"
            Dim Consulta As String = "Se ha creado su Ticket N°" & numeroVenta
            ' The PDF is written under ArchivosAdjuntos in the application's startup folder, named
            ' after the sale number.
            Dim TicketPDFpath As String = Application.StartupPath & "\ArchivosAdjuntos\" & nombreTicket
            ' Any earlier file is removed first, so the later existence check shows that this call
            ' produced the PDF.
            If IO.File.Exists(TicketPDFpath) Then
                My.Computer.FileSystem.DeleteFile(TicketPDFpath)
            End If
            If IO.File.Exists(TicketPDFpath) = False Then
                ' The dialog position is derived from the form's size, e.g. a 800x600 form gives
                ' (304, 166).
                Dim Posicion As New Point(Me.Width / 2 - 96, Me.Height / 2 - 134)
                Dim Tamanyo As New Size(450, 200)
                ConexionBD.Open()
                Dim i As Long
                ' The ticket generator is chosen by the active billing mode; each one is given the
                ' same output path so the email step can find the file.
                If activar_FacturacionNet Then
                    Dim CON As New FacturacionElectronicaPV.ColorearNet(CT, BD, EADO, String.Concat(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, ".", Me.GetType().ToString))
                    Dim RTD As New FacturacionElectronicaPV.RedimensionarNet(CT, BD, EADO)
                    Dim Ti As New FacturacionElectronicaPV.ImprimirFacturaVF_T(CT, ConexionBD, Posicion, Tamanyo, CON, RTD, ImpresoraFacturas, TicketPDFpath)
                    Ti.CrearTicket(numeroVenta)
                ElseIf activar_FacturatorVI Then
                    Dim CON As New FacturacionElectronicaPV.ColorearNet(CT, BD, EADO, String.Concat(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, ".", Me.GetType().ToString))
                    Dim RTD As New FacturacionElectronicaPV.RedimensionarNet(CT, BD, EADO)
                    Dim Ti As New FacturacionElectronicaPV.ImprimirFactura_T(CT, ConexionBD, Posicion, Tamanyo, CON, RTD, ImpresoraFacturas, TicketPDFpath)
                    Ti.CrearTicket(numeroVenta)
                Else
                    Dim Ti As New Ticket.ImprimirFactura(CT, ConexionBD, Posicion, Tamanyo, CO, ImpresoraFacturasNW, ImpresoraFacturas, TicketPDFpath)
                    Ti.CrearTicket(numeroVenta)
                End If
                ConexionBD.Close()

                i = 0
                ' Checks for the file at most five times, back to back with no delay, and stops
                ' early once it exists.
                Do Until (i < 5) = False Or IO.File.Exists(TicketPDFpath)
                    i += 1
                Loop

                ' The email is sent only if the PDF exists; otherwise nothing is sent and no
                ' message is shown.
                If IO.File.Exists(TicketPDFpath) Then
                    Dim listaAdjuntos As New List(Of String)
                    listaAdjuntos.Add(TicketPDFpath)
                    ' The single PDF is the only attachment, and the mail subject is "Factura
                    ' Digital".
                    Dim Correo As New ServicioCorreos.EnviarCorreo(connectionBD_, NombreEmisor, "Factura Digital", "", email, listaAdjuntos, "", "")
                    Dim resultado As Boolean = Correo.EnviarTicket
                Else

                End If

            End If
        Else
            ' Without an address, no ticket is generated; the user only sees this notice.
            Dim msg = MsgBox("Cliente no tiene un correo electronico.", vbOKOnly + vbInformation, "Avisos")
        End If
    End Sub

    ''' <summary>
    ''' All twelve keypad buttons go to EscribirTeclado, which receives the clicked button as
    ''' sender.
    ''' </summary>
    Private Sub Teclado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Click, Button9.Click, Button10.Click, Button11.Click, Button6.Click, Button7.Click, Button8.Click, Button5.Click, Button4.Click, Button3.Click, Button1.Click, Button2.Click
        EscribirTeclado(sender)
    End Sub

    ''' <summary>
    ''' Typing a card amount sets cash to total minus card. With total 100 and card 120, cash shows
    ''' 0 and change shows 20. Clearing the card box puts the full total in cash. ActualizarCambio
    ''' runs even when the flag made this handler skip.
    ''' </summary>
    Private Sub txtMixtoTarjeta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMixtoTarjeta.TextChanged
        If CambiandoEfectivo = False Then
            CambiandoTarjeta = True
            If txtMixtoTarjeta.Text.Length > 0 Then
                Dim tarjeta As Double = CDbl(txtMixtoTarjeta.Text)
                Dim efectivo As Double = 0
                If txtMixtoEfectivo.Text.Length > 0 Then efectivo = CDbl(txtMixtoEfectivo.Text)
                Dim total As Double = CDbl(txtTotal.Text)
                efectivo = total - tarjeta
                If efectivo < 0 Then
                    txtMixtoEfectivo.Text = FormatNumber(0, NumDecimales, TriState.True, TriState.False, TriState.True)
                    txtMixtoCambio.Text = FormatNumber(-efectivo, NumDecimales, TriState.True, TriState.False, TriState.True)
                Else
                    txtMixtoEfectivo.Text = FormatNumber(efectivo, NumDecimales, TriState.True, TriState.False, TriState.True)
                    txtMixtoCambio.Text = FormatNumber(0, NumDecimales, TriState.True, TriState.False, TriState.True)
                End If
            Else
                txtMixtoEfectivo.Text = txtTotal.Text
            End If
            CambiandoTarjeta = False
        End If
        ActualizarCambio()
    End Sub

    ''' <summary>
    ''' Mirror of the card handler: cash typed sets card to total minus cash, and any excess cash
    ''' becomes change. With total 100 and cash 130, card shows 0 and change shows 30. An empty cash
    ''' box moves the whole total to card.
    ''' </summary>
    Private Sub txtMixtoEfectivo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMixtoEfectivo.TextChanged
        If CambiandoTarjeta = False Then
            CambiandoEfectivo = True
            If txtMixtoEfectivo.Text.Length > 0 Then
                Dim efectivo As Double = CDbl(txtMixtoEfectivo.Text)
                Dim tarjeta As Double = 0
                If txtMixtoTarjeta.Text.Length > 0 Then tarjeta = CDbl(txtMixtoTarjeta.Text)
                Dim total As Double = CDbl(txtTotal.Text)
                tarjeta = total - efectivo
                If tarjeta < 0 Then
                    txtMixtoTarjeta.Text = FormatNumber(0, NumDecimales, TriState.True, TriState.False, TriState.True)
                    txtMixtoCambio.Text = FormatNumber(-tarjeta, NumDecimales, TriState.True, TriState.False, TriState.True)
                Else
                    txtMixtoTarjeta.Text = FormatNumber(tarjeta, NumDecimales, TriState.True, TriState.False, TriState.True)
                    txtMixtoCambio.Text = FormatNumber(0, NumDecimales, TriState.True, TriState.False, TriState.True)
                End If
            Else
                txtMixtoTarjeta.Text = txtTotal.Text
            End If
            CambiandoEfectivo = False
        End If
        ActualizarCambio()
    End Sub
End Class
