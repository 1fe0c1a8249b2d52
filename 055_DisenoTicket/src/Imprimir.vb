' Draws one complete sales ticket onto a PrintPageEventArgs page with GDI+, line by line, using
' the shop header, order data, sale lines, totals settings and footer texts read through
' _connection. A single vertical cursor, DesplazaY, moves down before each drawn line by a step
' derived from the small font size. DesplazaX switches between 0 for left-aligned text and half
' the printable width for text centred with sCentro. Class fields such as maxLetras, alto, ancho,
' _rightAlign and saltoLineaPendiente are both read and changed here, and vgTipoVenta picks the
' tables queried and which blocks print. Totals are built in stages that read earlier stages'
' formatted strings, so the section order matters.
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Reflection
Imports System.Text
Imports ThoughtWorks.QRCode.Codec
Imports UtilidadesNet
Imports Resources
Imports Resources.ResourceStrings

Partial Public Class Imprimir
    ''' <summary>
    ''' PrintPage-style handler that draws every section in one pass. It never sets HasMorePages, so
    ''' whatever falls below the printable area of this single page is not carried over. Each
    ''' section's position depends on DesplazaY as left by all earlier sections, so moving or
    ''' removing a block shifts everything after it.
    ''' </summary>
    Private Sub PrintTicketPage2(ByVal sender As Object, ByVal saporter As PrintPageEventArgs)
        'VARIABLES
        Dim sHora As String = DateTime.Now.ToString(DecodeString(29721))
        Dim sFecha As String = DateTime.Now.ToString(DecodeString(29732))
        Dim sInfoMesa As String = DecodeString(29765)
        Dim sNombreCliente As String = DecodeString(29792)
        Dim sDireccionCliente As String = DecodeString(29835)
        Dim sTelefonoCliente As String = DecodeString(22499)
        Dim sObservacionesCliente As String = DecodeString(29856)
        Dim sLocalidadCliente As String = DecodeString(29931)
        ' bDatosEntrega and bDatosCliente are mutually exclusive outcomes of the order query.
        ' Delivery data also fills street, door, floor, reference, postcode and province for the
        ' delivery block near the end.
        Dim bDatosEntrega As Boolean = False
        Dim sPiso As String = ""
        Dim sCalle As String = ""
        Dim sPuerta As String = ""
        Dim sReferencia As String = ""
        Dim sCodigoPostal As String = ""
        Dim sProvincia As String = ""
        Dim sTelefono2 As String = ""
        ' -1 means no payment method was found, and 0 diners suppresses the diners block. Both
        ' keep these values when IDVenta is not positive or the order row is missing.
        Dim iFormaPago As Integer = -1
        Dim iComensales As Integer = 0
        Dim sTipoPedido As String = DecodeString(28706)
        Dim bDatosCliente As Boolean = False
        Dim iIdSalon As Integer
        Dim sNombreSalon As String = ""
        Dim iIdMesa As Integer
        Dim sNombreMesa As String = ""
        Dim DesplazaX As Single = 0
        Dim DesplazaY As Single = 0
        ' These defaults are immediately replaced by the kitchen font settings. Only the two font
        ' sizes' starting values matter if the getters fail.
        Dim fuentePrincipal As String = DecodeString(14072)
        Dim tamanyoFuentePrincipal As Single = 9.2
        Dim tamanyoFuentePrincipalPeq As Single = 7.2
        fuentePrincipal = obtenerFuenteCocina()
        ' Configured sizes are stored as tenths of a point. For example, a stored 92 becomes 9.2
        ' points and 72 becomes 7.2 points.
        tamanyoFuentePrincipal = Convert.ToSingle(obtenerTamanyoTextoCocina())
        tamanyoFuentePrincipal = tamanyoFuentePrincipal / 10

        tamanyoFuentePrincipalPeq = Convert.ToSingle(obtenerTamanyoTextoCocinaPeq())
        tamanyoFuentePrincipalPeq = tamanyoFuentePrincipalPeq / 10

        ' Four fonts share one family: regular and bold at the main size, and regular and bold at
        ' the small size. Most body lines use the small ones.
        Dim RegularFont As New System.Drawing.Font(fuentePrincipal, tamanyoFuentePrincipal)
        Dim RegularFontPeq As New System.Drawing.Font(fuentePrincipal, tamanyoFuentePrincipalPeq)
        Dim BoldFont As New System.Drawing.Font(fuentePrincipal, tamanyoFuentePrincipal, System.Drawing.FontStyle.Bold)
        Dim BoldFontPeq As New System.Drawing.Font(fuentePrincipal, tamanyoFuentePrincipalPeq, System.Drawing.FontStyle.Bold)
        Dim sCentro As New StringFormat
        sCentro.Alignment = StringAlignment.Center
        ' margenDerecha is used as the vertical line step, not as a horizontal margin. It grows
        ' with the small font so lines do not overlap. For example, a small size of 7.5 gives 12,
        ' and 9.2 gives 15. Because of the chained ranges, sizes of 7 or less give 10.
        Dim margenDerecha As Integer = 10
        If tamanyoFuentePrincipalPeq <= 7 Then
            margenDerecha = 10
        ElseIf tamanyoFuentePrincipalPeq > 7 And tamanyoFuentePrincipalPeq <= 8 Then
            margenDerecha = 12
        ElseIf tamanyoFuentePrincipalPeq > 8 And tamanyoFuentePrincipalPeq <= 9 Then
            margenDerecha = 14
        ElseIf tamanyoFuentePrincipalPeq > 9 Then
            margenDerecha = 15
        End If
        ' maxLetras is a class field lowered in place here, by 1 for the font matched by
        ' DecodeString(14095) and by 3 for any other font. Every later truncation, alignment and
        ' separator width uses the lowered value.
        If fuentePrincipal = DecodeString(14095) Then
            maxLetras -= 1
        Else
            maxLetras -= 3
        End If

        Dim sTextoAux As String = ""
        Dim sLinea As String = ""

        ' This first read of the ticket parameters row drives the header, document-type fallback
        ' and customer-label columns. The same query text is read again later for the totals
        ' settings.
        Dim varDataReader1 As System.Data.DataTableReader = _connection.ConsultaBD_DataTableReader(DecodeString(8460))

        'CABECERA
        If varDataReader1.Read() Then
            ' alto and ancho are class fields divided by 15 in place. alto is passed as the drawn
            ' width and ancho as the drawn height. The logo is centred by subtracting half of alto
            ' from the middle of the printable width. Text then starts 20 units below the image.
            If Not IsNothing(LogoGenerico) Then
                alto = CInt(alto / 15)
                ancho = CInt(ancho / 15)
                Dim posicionLogo As Single = CSng(saporter.PageSettings.PrintableArea.Width / 2 - alto / 2)
                saporter.Graphics.DrawImage(LogoGenerico, posicionLogo, 0, alto, ancho)
                DesplazaY = ancho + 20
            End If
            ' From here the header lines are centred, because DesplazaX is the middle of the
            ' printable width and sCentro centres each string on that point.
            DesplazaX = saporter.PageSettings.PrintableArea.Width / 2

            ' Each header field is drawn only when non-empty after LimpiarTexto. DBNull becomes an
            ' empty string first, so missing columns just skip their line without moving the
            ' cursor.
            sLinea = LimpiarTexto(IIf(IsDBNull(varDataReader1.Item(DecodeString(5505))), "", varDataReader1.Item(DecodeString(5505))))
            If sLinea <> "" Then
                saporter.Graphics.DrawString(sLinea, BoldFont, Brushes.Black, DesplazaX, DesplazaY, sCentro)
            End If

            sLinea = LimpiarTexto(IIf(IsDBNull(varDataReader1.Item(DecodeString(4449))), "", varDataReader1.Item(DecodeString(4449))))
            If sLinea <> "" Then
                ' Only the second header line uses a step of the main font size plus 10, for
                ' example 9.2 + 10 = 19.2. Later header lines advance by margenDerecha.
                DesplazaY = DesplazaY + (tamanyoFuentePrincipal + 10.0)
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
            End If

            sLinea = LimpiarTexto(IIf(IsDBNull(varDataReader1.Item(DecodeString(4468))), "", varDataReader1.Item(DecodeString(4468))))
            If sLinea <> "" Then
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
            End If

            sLinea = LimpiarTexto(IIf(IsDBNull(varDataReader1.Item(DecodeString(4487))), "", varDataReader1.Item(DecodeString(4487))))
            If sLinea <> "" Then
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
            End If

            sLinea = LimpiarTexto(IIf(IsDBNull(varDataReader1.Item(DecodeString(4523))), "", varDataReader1.Item(DecodeString(4523))))
            If sLinea <> "" Then
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
            End If

            sLinea = LimpiarTexto(IIf(IsDBNull(varDataReader1.Item(DecodeString(4530))), "", varDataReader1.Item(DecodeString(4530))))
            If sLinea <> "" Then
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
            End If

            sLinea = LimpiarTexto(IIf(IsDBNull(varDataReader1.Item(DecodeString(4506))), "", varDataReader1.Item(DecodeString(4506))))
            If sLinea <> "" Then
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
            End If

            sLinea = LimpiarTexto(IIf(IsDBNull(varDataReader1.Item(DecodeString(4537))), "", varDataReader1.Item(DecodeString(4537))))
            If sLinea <> "" Then
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
            End If

            'DATOS DEL PEDIDO
            If CDbl(IDVenta) > 0 Then
                ' The query text is assembled by interleaving vgTipoVenta between fixed fragments
                ' and appending IDVenta at the end. The column names read below must exist in the
                ' result for every sale kind passed in vgTipoVenta.
                Dim vSelectPedido As String = DecodeString(29984) & vgTipoVenta & DecodeString(29999) & vgTipoVenta & DecodeString(30032) & vgTipoVenta & DecodeString(30063) & vgTipoVenta & DecodeString(30092) & vgTipoVenta & DecodeString(30131) & vgTipoVenta & DecodeString(30166) & vgTipoVenta & DecodeString(30241) & vgTipoVenta & DecodeString(30282) & vgTipoVenta & DecodeString(30323) & vgTipoVenta & DecodeString(30352) & vgTipoVenta & DecodeString(31322) & vgTipoVenta & DecodeString(31369) & vgTipoVenta & DecodeString(31462) & vgTipoVenta & DecodeString(31505) & IDVenta
                Dim readerPedido As System.Data.DataTableReader = _connection.ConsultaBD_DataTableReader(vSelectPedido)
                If readerPedido.Read() Then
                    ' IIf evaluates both branches before choosing, so each column is read even
                    ' when it is DBNull. The fallback only replaces the value that is assigned.
                    iComensales = IIf(IsDBNull(readerPedido.Item(DecodeString(31522))), 0, readerPedido.Item(DecodeString(31522)))
                    iFormaPago = IIf(IsDBNull(readerPedido.Item(DecodeString(31543))), -1, readerPedido.Item(DecodeString(31543)))
                    sTipoPedido = IIf(IsDBNull(readerPedido.Item(DecodeString(31564))), DecodeString(26137), readerPedido.Item(DecodeString(31564)))
                    sFecha = Format(IIf(IsDBNull(readerPedido.Item(DecodeString(31583))), "", readerPedido.Item(DecodeString(31583))), DecodeString(31594))
                    If Not IsDBNull(readerPedido.Item(DecodeString(31615))) Then sHora = Format(readerPedido.Item(DecodeString(31615)), DecodeString(29721))
                    iIdSalon = IIf(IsDBNull(readerPedido.Item(DecodeString(31624))), -1, readerPedido.Item(DecodeString(31624)))
                    ' Salon and table names are looked up only for positive ids. Missing ids are
                    ' stored as -1 and leave the names empty.
                    If iIdSalon > 0 Then sNombreSalon = ObtenerNombreSalon(iIdSalon)
                    iIdMesa = IIf(IsDBNull(readerPedido.Item(DecodeString(31645))), -1, readerPedido.Item(DecodeString(31645)))
                    If iIdMesa > 0 Then sNombreMesa = ObtenerNombreMesa(iIdMesa)
                    sInfoMesa = IIf(readerPedido.Item(DecodeString(5712)) > 0, readerPedido.Item(DecodeString(31654)), DecodeString(31677))
                    ' The same column selects the block. If usarDatosCliente is set and the value
                    ' is -1, plain customer data is used. Otherwise any positive value is treated
                    ' as delivery data with the extended address fields. Any other value, such as
                    ' 0, fills neither, and both flags stay False.
                    If usarDatosCliente And readerPedido.Item(DecodeString(5729)) = -1 Then
                        bDatosCliente = True
                        sNombreCliente = IIf(IsDBNull(readerPedido.Item(DecodeString(31694))), DecodeString(31715), readerPedido.Item(DecodeString(31694)))
                        sDireccionCliente = IIf(IsDBNull(readerPedido.Item(DecodeString(17410))), DecodeString(31748), readerPedido.Item(DecodeString(17410)))
                        sTelefonoCliente = IIf(IsDBNull(readerPedido.Item(DecodeString(17314))), "", readerPedido.Item(DecodeString(17314)))
                        sObservacionesCliente = IIf(IsDBNull(readerPedido.Item(DecodeString(4449))), "", readerPedido.Item(DecodeString(4449)))
                        sLocalidadCliente = IIf(IsDBNull(readerPedido.Item(DecodeString(17483))), "", readerPedido.Item(DecodeString(17483)))
                    ElseIf readerPedido.Item(DecodeString(5729)) > 0 Then
                        bDatosEntrega = True
                        sNombreCliente = IIf(IsDBNull(readerPedido.Item(DecodeString(31694))), DecodeString(31775), readerPedido.Item(DecodeString(31694)))
                        sDireccionCliente = IIf(IsDBNull(readerPedido.Item(DecodeString(17410))), "", readerPedido.Item(DecodeString(17410)))
                        sTelefonoCliente = IIf(IsDBNull(readerPedido.Item(DecodeString(17314))), "", readerPedido.Item(DecodeString(17314)))
                        sObservacionesCliente = IIf(IsDBNull(readerPedido.Item(DecodeString(4449))), "", readerPedido.Item(DecodeString(4449)))
                        sLocalidadCliente = IIf(IsDBNull(readerPedido.Item(DecodeString(17483))), "", readerPedido.Item(DecodeString(17483)))
                        sCalle = IIf(IsDBNull(readerPedido.Item(DecodeString(31792))), "", readerPedido.Item(DecodeString(31792)))
                        sPuerta = IIf(IsDBNull(readerPedido.Item(DecodeString(31813))), "", readerPedido.Item(DecodeString(31813)))
                        sPiso = IIf(IsDBNull(readerPedido.Item(DecodeString(31826))), "", readerPedido.Item(DecodeString(31826)))
                        sReferencia = IIf(IsDBNull(readerPedido.Item(DecodeString(31835))), "", readerPedido.Item(DecodeString(31835)))
                        sCodigoPostal = IIf(IsDBNull(readerPedido.Item(DecodeString(31848))), "", readerPedido.Item(DecodeString(31848)))
                        sProvincia = IIf(IsDBNull(readerPedido.Item(DecodeString(4487))), "", readerPedido.Item(DecodeString(4487)))
                        ' sTelefono2 is read from the same column as sTelefonoCliente, so both
                        ' phone lines in the delivery block show the same value.
                        sTelefono2 = IIf(IsDBNull(readerPedido.Item(DecodeString(17314))), "", readerPedido.Item(DecodeString(17314)))
                    End If
                End If
            End If

            'TIPO DE DOCUMENTO
            Dim sTipoDocumento As String = IIf(IsDBNull(varDataReader1.Item(DecodeString(5693))), "", varDataReader1.Item(DecodeString(5693)))
            If LCase(vgTipoVenta) = DecodeString(31875) Then
                sTipoDocumento = DecodeString(31908)
            ElseIf LCase(vgTipoVenta) = DecodeString(31925) Then
                sTipoDocumento = DecodeString(31954)
            ElseIf LCase(vgTipoVenta) = DecodeString(26852) Then
                sTipoDocumento = IIf(documentoSimplificado, DecodeString(31979), DecodeString(31994))
            ElseIf LCase(vgTipoVenta) = DecodeString(32009) Then
                sTipoDocumento = DecodeString(32052)
            End If

            ' With detailed headers enabled, the ticket row can override the label through codes 1
            ' to 4, any other code keeping the current label. The number and date then print on
            ' two separate lines. Without detailed headers, or without a ticket row, label, id and
            ' date share one line joined by the spacer string.
            If ImprimirCabeceraDetalle() Then
                Dim readerTicket As System.Data.DataTableReader = _connection.ConsultaBD_DataTableReader(DecodeString(32073) & IDVenta)
                If readerTicket.Read() Then
                    If Not IsDBNull(readerTicket.Item(DecodeString(32172))) Then
                        Select Case readerTicket.Item(DecodeString(32172))
                            Case 1
                                sTipoDocumento = DecodeString(32181)
                            Case 2
                                sTipoDocumento = DecodeString(32212)
                            Case 3
                                sTipoDocumento = DecodeString(32241)
                            Case 4
                                sTipoDocumento = DecodeString(32272)
                        End Select
                    End If
                    ' If the stored document number is DBNull, the sale id is printed instead.
                    Dim sNumeroDocumento As String = IIf(IsDBNull(readerTicket.Item(DecodeString(32291))), IDVenta, readerTicket.Item(DecodeString(32291)))
                    sLinea = LimpiarTexto(sTipoDocumento & sNumeroDocumento)
                    DesplazaY += 20
                    DesplazaX = 0
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                    sLinea = LimpiarTexto(DecodeString(32298) & sFecha)
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                Else
                    sLinea = LimpiarTexto(sTipoDocumento & IDVenta) & DecodeString(28706) & LimpiarTexto(sFecha)
                    DesplazaY += 20
                    DesplazaX = 0
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                End If
                readerTicket.Close()
            Else
                sLinea = LimpiarTexto(sTipoDocumento & IDVenta) & DecodeString(28706) & LimpiarTexto(sFecha)
                DesplazaX = 0
                DesplazaY += 20
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            End If

            ' The waiter or label column from the parameters row is joined with sInfoMesa and the
            ' hour on one left-aligned line. DesplazaX is 0 here in every branch above.
            sLinea = LimpiarTexto(IIf(IsDBNull(varDataReader1.Item(DecodeString(32311))), "", varDataReader1.Item(DecodeString(32311))) & sInfoMesa) & DecodeString(28706) & LimpiarTexto(sHora)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)

            'MESA
            If sTipoPedido = DecodeString(16303) Or sTipoPedido = DecodeString(5185) Or sTipoPedido = DecodeString(21134) Or sTipoPedido = DecodeString(32328) Then
                Dim vSelectMesa As String = DecodeString(32331) & vgTipoVenta & DecodeString(32408) & vgTipoVenta & DecodeString(32479) & vgTipoVenta & DecodeString(32518) & vgTipoVenta & DecodeString(32545) & IDVenta & DecodeString(28706)
                Dim readerMesa As System.Data.DataTableReader = _connection.ConsultaBD_DataTableReader(vSelectMesa)
                ' The first matching row wins. If no row is returned, sNombreMesa keeps the value
                ' from ObtenerNombreMesa.
                If readerMesa.Read() Then sNombreMesa = readerMesa.Item(DecodeString(32566))
                readerMesa.Close()
                If Not bDatosEntrega Then
                    If vgTipoVenta.ToLower() = DecodeString(26791) Or vgTipoVenta.ToLower() = DecodeString(26852) Then
                        Dim vSelectNombreMesa As String = DecodeString(32593) & vgTipoVenta & DecodeString(32646) & IDVenta
                        Dim readerNombreMesa As System.Data.DataTableReader = _connection.ConsultaBD_DataTableReader(vSelectNombreMesa)
                        If readerNombreMesa.Read() Then sNombreMesa = IIf(IsDBNull(readerNombreMesa.Item(DecodeString(32675))), "", readerNombreMesa.Item(DecodeString(32702)))
                        readerNombreMesa.Close()
                    End If
                End If
            End If

            Dim sObservacionesEntrega As String = ""
            ' Each order type fixes its own salon label before building the location line. For two
            ' of the types, and only for one sale kind, delivery remarks are fetched and printed
            ' on an extra line after it. The unmatched case prefixes the table name with its own
            ' label only when a name exists.
            If sTipoPedido = DecodeString(16303) Then
                sNombreSalon = DecodeString(32729)
                sLinea = LimpiarTexto(sNombreSalon & DecodeString(28706) & IIf(sNombreMesa.Length > 0, sNombreMesa, ""))
            ElseIf sTipoPedido = DecodeString(5185) Then
                sNombreSalon = DecodeString(32756)
                sLinea = LimpiarTexto(sNombreSalon & DecodeString(28706) & IIf(sNombreMesa.Length > 0, sNombreMesa, ""))
            ElseIf sTipoPedido = DecodeString(21134) Then
                If vgTipoVenta.ToLower() = DecodeString(32009) Then sObservacionesEntrega = ObtenerObservacionesEntrega(_connection, CLng(IDVenta))
                sNombreSalon = DecodeString(32779)
                sLinea = LimpiarTexto(sNombreSalon & DecodeString(28706) & IIf(sNombreMesa.Length > 0, sNombreMesa, ""))
            ElseIf sTipoPedido = DecodeString(32328) Then
                If vgTipoVenta.ToLower() = DecodeString(32009) Then sObservacionesEntrega = ObtenerObservacionesEntrega(_connection, CLng(IDVenta))
                sNombreSalon = DecodeString(32808)
                sLinea = LimpiarTexto(sNombreSalon)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                If bDatosEntrega Then sLinea = LimpiarTexto(sNombreCliente & DecodeString(28706) & sTelefonoCliente)
            Else
                sLinea = LimpiarTexto(sNombreSalon & DecodeString(28706) & IIf(sNombreMesa.Length > 0, DecodeString(32845) & sNombreMesa, ""))
            End If
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            If sObservacionesEntrega.Length > 0 Then
                sLinea = LimpiarTexto(sObservacionesEntrega)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            End If

            'DATOS DEL CLIENTE
            If sTipoPedido <> DecodeString(32328) Then
                If bDatosEntrega Then
                    ' Each label comes from the parameters row and is concatenated with the value,
                    ' then cut to maxLetras characters. For example, with maxLetras 29, a
                    ' 35-character name line keeps its first 29 characters. Observation lines are
                    ' not cut.
                    Dim sLineaNombre As String = IIf(IsDBNull(varDataReader1.Item(DecodeString(2523))), "", varDataReader1.Item(DecodeString(2523))) & sNombreCliente
                    If sLineaNombre.Length > maxLetras Then sLineaNombre = sLineaNombre.Substring(0, maxLetras)
                    sLinea = LimpiarTexto(sLineaNombre)
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                    Dim sLineaDireccion As String = IIf(IsDBNull(varDataReader1.Item(DecodeString(32860))), "", varDataReader1.Item(DecodeString(32860))) & sDireccionCliente & DecodeString(32881) & IIf(IsDBNull(varDataReader1.Item(DecodeString(8509))), "", varDataReader1.Item(DecodeString(8509))) & sTelefonoCliente
                    If sLineaDireccion.Length > maxLetras Then sLineaDireccion = sLineaDireccion.Substring(0, maxLetras)
                    sLinea = LimpiarTexto(sLineaDireccion)
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                    Dim sLineaObservaciones As String = IIf(IsDBNull(varDataReader1.Item(DecodeString(32888))), "", varDataReader1.Item(DecodeString(32888))) & sObservacionesCliente
                    sLinea = LimpiarTexto(sLineaObservaciones)
                    ' When ocultarDatosExtra is True, the observations line is built but drawn
                    ' only once, by the draw after this block. When it is False, observations are
                    ' drawn here and the draw after the block prints the locality line instead.
                    If Not ocultarDatosExtra Then
                        DesplazaY += margenDerecha
                        saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                        Dim sLineaLocalidad As String = IIf(IsDBNull(varDataReader1.Item(DecodeString(32909))), "", varDataReader1.Item(DecodeString(32909))) & sLocalidadCliente
                        If sLineaLocalidad.Length > maxLetras Then sLineaLocalidad = sLineaLocalidad.Substring(0, maxLetras)
                        sLinea = LimpiarTexto(sLineaLocalidad)
                    End If
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                ElseIf bDatosCliente Then
                    Dim sLineaNombre As String = IIf(IsDBNull(varDataReader1.Item(DecodeString(2523))), "", varDataReader1.Item(DecodeString(2523))) & sNombreCliente
                    If sLineaNombre.Length > maxLetras Then sLineaNombre = sLineaNombre.Substring(0, maxLetras)
                    sLinea = LimpiarTexto(sLineaNombre)
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                    Dim sLineaDireccion As String = IIf(IsDBNull(varDataReader1.Item(DecodeString(32860))), "", varDataReader1.Item(DecodeString(32860))) & sDireccionCliente
                    If sLineaDireccion.Length > maxLetras Then sLineaDireccion = sLineaDireccion.Substring(0, maxLetras)
                    sLinea = LimpiarTexto(sLineaDireccion)
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                End If
            End If
            ' The reader is closed only when a row was read. The variable is reused for the sale
            ' lines query below.
            DesplazaY += margenDerecha
            varDataReader1.Close()
        End If
        ' This step is applied even when the parameters row was missing, so the detail block
        ' always starts lower than the last header line.
        DesplazaY += margenDerecha

        'TABLAS SEGUN EL TIPO DE VENTA
        Dim sTablaVenta As String = DecodeString(26791)
        Dim sTablaLineas As String = DecodeString(32942)
        Dim sCampoId As String = DecodeString(32973)
        Dim bEsAbono As Boolean = False
        Dim bEsCuenta As Boolean = False
        If vgTipoVenta = DecodeString(31925) Then
            sTablaVenta = DecodeString(31925)
            sTablaLineas = DecodeString(32996)
            sCampoId = DecodeString(33023)
            bEsAbono = True
        ElseIf vgTipoVenta = DecodeString(31875) Then
            sTablaVenta = DecodeString(31875)
            sTablaLineas = DecodeString(33042)
            sCampoId = DecodeString(33073)
        ElseIf vgTipoVenta = DecodeString(26852) Then
            sTablaVenta = DecodeString(26852)
            sTablaLineas = DecodeString(33096)
            sCampoId = DecodeString(33073)
        ElseIf vgTipoVenta = DecodeString(32009) Then
            sTablaVenta = DecodeString(32009)
            sTablaLineas = DecodeString(33125)
            sCampoId = DecodeString(33073)
            bEsCuenta = True
        End If

        'PARAMETROS DEL TICKET
        sLinea = DecodeString(33166)
        Dim bMostrarCabecera As Boolean = False
        Dim bMostrarBase As Boolean = False
        Dim sEtiquetaIva As String = ""
        Dim sEtiquetaTotal As String = ""
        Dim sEtiquetaEntregado As String = ""
        Dim sEtiquetaCambio As String = ""
        Dim bImprimirEnLetras As Boolean = False
        Dim bMostrarDesgloseIva As Boolean = False
        Dim sEtiquetaBase As String = ""
        Dim sEtiquetaCuota As String = ""
        Dim sTextoFactura As String = ""
        Dim sPie1 As String = ""
        Dim sPie2 As String = ""
        Dim sPie3 As String = ""
        Dim iLineasAvance As Integer = 0
        Dim bMostrarCodigo As Boolean = False
        Dim bMostrarPrecio As Boolean = False
        ' _rightAlign is a class field reset for every ticket. It becomes True only when the
        ' parameters column equals -1 and maxLetras, after the reduction above, is at least 32.
        _rightAlign = False
        Dim readerParametros As System.Data.DataTableReader = _connection.ConsultaBD_DataTableReader(DecodeString(8460))
        If readerParametros.Read() Then
            bMostrarCabecera = CBool(readerParametros.Item(DecodeString(33173)))
            bMostrarBase = CBool(readerParametros.Item(DecodeString(33192)))
            sEtiquetaIva = CStr(readerParametros.Item(DecodeString(6134)))
            sEtiquetaTotal = CStr(readerParametros.Item(DecodeString(33223)))
            sEtiquetaEntregado = CStr(readerParametros.Item(DecodeString(18893)))
            sEtiquetaCambio = CStr(readerParametros.Item(DecodeString(6089)))
            bImprimirEnLetras = CBool(readerParametros.Item(DecodeString(33244)))
            If readerParametros.Item(DecodeString(5819)) = -1 And maxLetras >= 32 Then _rightAlign = True
            bMostrarDesgloseIva = CBool(readerParametros.Item(DecodeString(33281)))
            sEtiquetaBase = CStr(readerParametros.Item(DecodeString(6102)))
            sEtiquetaCuota = CStr(readerParametros.Item(DecodeString(6125)))
            sTextoFactura = CStr(readerParametros.Item(DecodeString(33316)))
            sPie2 = CStr(readerParametros.Item(DecodeString(33335)))
            sPie1 = CStr(readerParametros.Item(DecodeString(33350)))
            sPie3 = CStr(readerParametros.Item(DecodeString(33387)))
            iLineasAvance = CInt(readerParametros.Item(DecodeString(33418)))
            ' Code and price columns stay hidden whenever ocultarDatosExtra is set, whatever the
            ' parameters say. The column header line passed to FormatearLineaDetalle below follows
            ' the same flags.
            If Not ocultarDatosExtra Then
                bMostrarCodigo = CBool(readerParametros.Item(DecodeString(5597)))
                bMostrarPrecio = CBool(readerParametros.Item(DecodeString(5642)))
            End If
            ' The column captions come from the parameters row. They are formatted with the same
            ' function and flags as the item lines, so headers line up with the columns below.
            sLinea = FormatearLineaDetalle(bMostrarPrecio, maxLetras, CStr(readerParametros.Item(DecodeString(5983))), DecodeString(28706) & readerParametros.Item(DecodeString(6000)), CStr(readerParametros.Item(DecodeString(33449))), CStr(readerParametros.Item(DecodeString(6042))), _rightAlign)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, BoldFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            DesplazaY += margenDerecha
            sLinea = LineaSeparadora(maxLetras)
            saporter.Graphics.DrawString(sLinea, BoldFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            readerParametros.Close()
        End If

        'LINEAS
        Dim dTotalUnidades As Double = 0
        ' sBaseImponible, sTotal and sImpuestos are kept as formatted strings. Later sections
        ' convert them back with CDbl and add to them in the order of the code.
        Dim sBaseImponible As String = DecodeString(33468)
        Dim sImpuestos As String = DecodeString(33487)
        Dim sDescuento As String = ""
        Dim sTotal As String = DecodeString(33468)
        Dim sNumeroFactura As String = DecodeString(33500)
        Dim sRecargo As String = ""
        Dim sLineaIva As String = ""
        Dim bIvaIncluido As Boolean = True
        Dim lIdSalon As Long = -1
        Dim dSumaImportes As Double = 0
        Dim dSumaImpuestos As Double = 0
        ' A sale id of -1 or less prints only a column header with fixed captions instead of item
        ' lines. The tax breakdown further down also checks for -1 to print a fixed row.
        If CDbl(IDVenta) > -1 Then
            sNumeroFactura = ObtenerNumeroFactura(CLng(IDVenta))
            Dim vSelectLineas As String = DecodeString(33515) & sTablaLineas & DecodeString(33544) & sTablaLineas & DecodeString(33567) & sTablaLineas & DecodeString(33789) & sTablaVenta & DecodeString(33814) & sTablaLineas & DecodeString(315) & sCampoId & DecodeString(33823) & sTablaVenta & DecodeString(33830) & sCampoId & DecodeString(33823) & IDVenta & DecodeString(33861)
            varDataReader1 = _connection.ConsultaBD_DataTableReader(vSelectLineas)
            While varDataReader1.Read()
                ' Lines with zero or negative quantity are skipped, except on refunds, where
                ' negative quantities must print and count. dTotalUnidades adds the quantity of
                ' each printed line.
                If varDataReader1.Item(DecodeString(33894)) > 0 Or bEsAbono Then
                    dTotalUnidades = dTotalUnidades + varDataReader1.Item(DecodeString(33894))
                    Dim dImporte As Double = CDbl(varDataReader1.Item(DecodeString(33911)))
                    Dim dPrecio As Double = CDbl(varDataReader1.Item(DecodeString(33924)))
                    Dim sDescripcion As String = CStr(varDataReader1.Item(DecodeString(6000)))
                    If bMostrarCodigo Then
                        ' With codes shown, the article name returned for the id prefixes the
                        ' description, followed by a separator string, only when it is not empty.
                        Dim sCodigo As String = ObtenerNombreArticulo(CLng(varDataReader1.Item(DecodeString(26500))))
                        sDescripcion = IIf(sCodigo.Length > 0, sCodigo & DecodeString(33953), "") & sDescripcion
                    End If
                    ' Zero-amount lines print the spacer string in place of unit price and amount,
                    ' so they show quantity and description only.
                    If dImporte = 0 Then
                        sLinea = FormatearLineaDetalle(bMostrarPrecio, maxLetras, CStr(varDataReader1.Item(DecodeString(33894))), sDescripcion, DecodeString(28706), DecodeString(28706), _rightAlign)
                    Else
                        sLinea = FormatearLineaDetalle(bMostrarPrecio, maxLetras, CStr(varDataReader1.Item(DecodeString(33894))), sDescripcion, FormatNumber(dPrecio, _decimalPlaces), FormatNumber(dImporte, _decimalPlaces), _rightAlign)
                    End If
                    DesplazaX = 0
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                    ' saltoLineaPendiente is a class field. When set, it adds one blank step under
                    ' the current line and is cleared, so it affects a single line.
                    If saltoLineaPendiente Then
                        DesplazaY += margenDerecha
                        saltoLineaPendiente = False
                    End If
                    ' Amounts and taxes are summed from the same printed lines. These sums are
                    ' later compared with the stored header totals.
                    dSumaImportes += dImporte
                    dSumaImpuestos = dSumaImpuestos + varDataReader1.Item(DecodeString(33960))
                End If
            End While

            ' The header row of the sale supplies the salon for the surcharge, the stored total,
            ' the tax-included flag, the discount and the surcharge.
            Dim readerCabecera As System.Data.DataTableReader = _connection.ConsultaBD_DataTableReader(DecodeString(33977) & sTablaVenta & DecodeString(34006) & IDVenta)
            If readerCabecera.Read() Then
                lIdSalon = IIf(IsDBNull(readerCabecera.Item(DecodeString(31624))), -1, readerCabecera.Item(DecodeString(31624)))
                sTotal = FormatNumber(readerCabecera.Item(DecodeString(6042)), _decimalPlaces)
                ' Only for the base sale table, a stored total that differs from the printed lines
                ' is written back with the summed amount and taxes, and the printed total follows
                ' the lines. For example, stored 10.00 against lines summing 9.50 updates the
                ' header and prints 9.50.
                If sTablaVenta = DecodeString(26791) Then
                    If CDbl(sTotal) <> dSumaImportes Then
                        Dim sCamposActualizar As String = DecodeString(34039) & CStr(Math.Round(dSumaImportes, _decimalPlaces)) & DecodeString(227)
                        sCamposActualizar = sCamposActualizar & DecodeString(34052) & FormatNumber(dSumaImpuestos, _decimalPlaces) & DecodeString(227)
                        _connection.Update_BD_Local(DecodeString(26791), sCamposActualizar, "", False, DecodeString(26824) & IDVenta, False, "", "", "", -1)
                        sTotal = FormatNumber(dSumaImportes, _decimalPlaces)
                    End If
                End If
                ' When the tax-included column is False, the line tax sum wins over a differing
                ' stored figure. Taxes are added on top of the stored total, and the base line is
                ' forced. For example, a total of 100 with taxes of 21 prints 121.
                If readerCabecera.Item(DecodeString(34071)) = False Then
                    sImpuestos = CStr(readerCabecera.Item(DecodeString(33960)))
                    If CDbl(sImpuestos) <> dSumaImpuestos Then sImpuestos = CStr(dSumaImpuestos)
                    sTotal = FormatNumber(readerCabecera.Item(DecodeString(6042)) + sImpuestos, _decimalPlaces)
                    bIvaIncluido = False
                    bMostrarBase = True
                End If
                If Not bIvaIncluido Then
                    sBaseImponible = FormatNumber(TicketQueries.ObtenerBaseImponible(_connection, CLng(IDVenta), sTablaLineas), _decimalPlaces)
                Else
                    sBaseImponible = FormatNumber(TicketQueries.ObtenerBaseImponible(_connection, CLng(IDVenta), sTablaLineas), _decimalPlaces)
                End If
                ' A non-zero discount or surcharge on the header forces the base line to print.
                ' These values are kept as formatted strings for the totals block.
                If readerCabecera.Item(DecodeString(34104)) <> 0 Then
                    bMostrarBase = True
                    sDescuento = FormatNumber(readerCabecera.Item(DecodeString(34104)), _decimalPlaces)
                End If
                If readerCabecera.Item(DecodeString(34123)) <> 0 Then
                    bMostrarBase = True
                    sRecargo = FormatNumber(readerCabecera.Item(DecodeString(34123)), _decimalPlaces)
                End If
            End If
        Else
            ' The header-only branch for ids below 0 switches caption text when codes are enabled.
            ' It also appends DecodeString(23585) to the formatted header.
            Dim sTextoCabecera As String = DecodeString(7392)
            If bMostrarCodigo Then sTextoCabecera = DecodeString(7238)
            sLinea = FormatearLineaCabecera(bMostrarPrecio, maxLetras, DecodeString(34138), sTextoCabecera, DecodeString(34143), DecodeString(33468), _rightAlign) & DecodeString(23585)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            DesplazaY += margenDerecha
        End If
        sLinea = LineaSeparadora(maxLetras)
        DesplazaY += margenDerecha
        saporter.Graphics.DrawString(sLinea, BoldFontPeq, Brushes.Black, DesplazaX, DesplazaY)

        'PROPINA
        Dim dPorcentajePropina As Double
        Dim sTextoPropina As String = DecodeString(34160)
        Dim sConceptoPropina As String
        Dim dPropina As Double = 0
        ' The stored tip is read even for a missing sale. The percentage-based tip is considered
        ' when a tip is stored or the sale is a bill.
        Dim dPropinaGuardada As Double = TicketQueries.ObtenerPropina(_connection, CLng(IDVenta))
        If dPropinaGuardada > 0 Or bEsCuenta Then
            sConceptoPropina = DecodeString(25789)
            sConceptoPropina = ObtenerConceptoPropina(dPorcentajePropina, sTextoPropina)
            ' The percentage tip applies only when a concept text comes back and
            ' dPorcentajePropina is positive after the call. It is computed on the base, not the
            ' total. For example, a base of 50 at 10 percent adds 5 to the total and hides the tax
            ' breakdown.
            If Len(sConceptoPropina) > 0 And dPorcentajePropina > 0 Then
                dPropina = CDbl(sBaseImponible) * (dPorcentajePropina / 100)
                sTotal = FormatNumber(dPropina + CDbl(sTotal), _decimalPlaces)
                bMostrarBase = True
                bMostrarDesgloseIva = False
            End If
        End If
        ' A stored tip, when tip suggestions are enabled, replaces dPropina and is added to the
        ' running total.
        If dPropinaGuardada > 0 Then
            sConceptoPropina = DecodeString(25789)
            If CargarSugerenciasPropina() Then
                dPropina = dPropinaGuardada
                sTotal = FormatNumber(dPropina + CDbl(sTotal), _decimalPlaces)
                bMostrarBase = True
                bMostrarDesgloseIva = False
            End If
        End If

        'RECARGO DEL SALON
        If bEsCuenta Then
            Dim dRecargo As Double = 0
            Dim dImporteRecargo As Double = 0
            dRecargo = ObtenerRecargoSalon(lIdSalon)
            If dRecargo > 0 Then
                Dim dRecargoImpuestos As Double = CDbl(sImpuestos) * (dRecargo / 100)
                If sDescuento.Length > 0 Then
                    dImporteRecargo = (CDbl(sBaseImponible) - CDbl(sDescuento)) * (dRecargo / 100)
                Else
                    dImporteRecargo = CDbl(sBaseImponible) * (dRecargo / 100)
                End If
                sRecargo = FormatNumber(dImporteRecargo, _decimalPlaces)
                If bIvaIncluido Then
                    sTotal = FormatNumber(CDbl(sRecargo) + CDbl(sTotal), _decimalPlaces)
                Else
                    sTotal = FormatNumber(CDbl(sRecargo) + CDbl(sTotal) + dRecargoImpuestos, _decimalPlaces)
                    sImpuestos = FormatNumber(CDbl(sImpuestos) + dRecargoImpuestos, _decimalPlaces)
                End If
                bMostrarBase = True
            End If
        End If

        'TOTALES
        If bMostrarBase Then
            sTextoAux = FormatearImporte(sBaseImponible, DecodeString(23928))
            sLinea = AlinearDerecha(sTextoAux, maxLetras)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
        End If
        If sDescuento.Length > 0 Then
            sTextoAux = FormatearImporte(CStr(-CDbl(sDescuento)), DecodeString(34169))
            sLinea = AlinearDerecha(sTextoAux, maxLetras)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
        End If
        If sRecargo.Length > 0 Then
            ' The surcharge label comes from the salon's configured name, using lIdSalon from the
            ' header row, which is -1 when the header has none.
            Dim sNombreRecargo As String = ObtenerNombreRecargoSalon(lIdSalon)
            sTextoAux = FormatearImporte(sRecargo, sNombreRecargo)
            sLinea = AlinearDerecha(sTextoAux, maxLetras)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
        End If
        If dPropina > 0 Then
            sTextoAux = FormatearImporte(FormatNumber(dPropina, _decimalPlaces), sConceptoPropina)
            sLinea = AlinearDerecha(sTextoAux, maxLetras)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
        End If
        ' Taxes print separately only when they are not included in prices and the base line is
        ' shown.
        If bMostrarBase And Not bIvaIncluido Then
            sTextoAux = FormatearImporte(FormatNumber(sImpuestos, _decimalPlaces), DecodeString(34188))
            sLinea = AlinearDerecha(sTextoAux, maxLetras)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
        End If
        ' The discount is subtracted here, after the base and tax lines. The header surcharge is
        ' added only for non-bills, because bills already added their salon surcharge above. For
        ' example, a total of 121 with a discount of 10 and no bill gives 111.
        If sDescuento.Length > 0 Then sTotal = CStr(CDbl(sTotal) - CDbl(sDescuento))
        If Not bEsCuenta Then
            If sRecargo.Length > 0 Then sTotal = CStr(CDbl(sTotal) + CDbl(sRecargo))
        End If
        ' The grand total is re-formatted once more and drawn in bold. Currency conversions, split
        ' and per-diner amounts below all divide this final sTotal.
        Dim dTotal As Double = CDbl(sTotal)
        sTotal = FormatNumber(dTotal, _decimalPlaces)
        sTextoAux = FormatearImporte(sTotal, sEtiquetaTotal)
        sLinea = AlinearDerecha(sTextoAux, maxLetras)
        DesplazaY += margenDerecha
        saporter.Graphics.DrawString(sLinea, BoldFontPeq, Brushes.Black, DesplazaX, DesplazaY)

        If bEsCuenta Then
            ' Bills may reserve a blank tip line, using a fixed text as the amount, after an extra
            ' empty step.
            If PonerLineaPropina() Then
                DesplazaY += margenDerecha
                sTextoAux = FormatearImporte(DecodeString(34205), DecodeString(25789))
                sLinea = AlinearDerecha(sTextoAux, maxLetras)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            End If
        End If

        'SUGERENCIAS DE PROPINA
        If bEsCuenta Then
            ' Tip suggestions print three rows framed by separators. Each row uses percentages 1
            ' to 3 from ObtenerPorcentajePropina applied through FormatTicketLine to the final
            ' total.
            If CargarSugerenciasPropina() Then
                DesplazaY += margenDerecha
                DesplazaY += margenDerecha
                sLinea = DecodeString(34218)
                saporter.Graphics.DrawString(sLinea, BoldFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                DesplazaY += margenDerecha
                sLinea = LineaSeparadora(maxLetras)
                saporter.Graphics.DrawString(sLinea, BoldFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                Dim dPorcentaje1 As Double = ObtenerPorcentajePropina(1)
                sConceptoPropina = DecodeString(25789)
                sLinea = FormatTicketLine(sConceptoPropina, dPorcentaje1, CDbl(sTotal), maxLetras)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                Dim dPorcentaje2 As Double = ObtenerPorcentajePropina(2)
                sConceptoPropina = DecodeString(25789)
                sLinea = FormatTicketLine(sConceptoPropina, dPorcentaje2, CDbl(sTotal), maxLetras)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                Dim dPorcentaje3 As Double = ObtenerPorcentajePropina(3)
                sConceptoPropina = DecodeString(25789)
                sLinea = FormatTicketLine(sConceptoPropina, dPorcentaje3, CDbl(sTotal), maxLetras)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                DesplazaY += margenDerecha
                sLinea = LineaSeparadora(maxLetras)
                saporter.Graphics.DrawString(sLinea, BoldFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                DesplazaY += margenDerecha
            End If
        End If

        'ENTREGADO Y CAMBIO
        If importeEntregado <> DecodeString(16303) Then
            DesplazaY += margenDerecha
            sTextoAux = FormatearImporte(importeEntregado, sEtiquetaEntregado)
            sLinea = AlinearDerecha(sTextoAux, maxLetras)
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
        End If
        If importeCambio <> DecodeString(34251) Then
            DesplazaY += margenDerecha
            sTextoAux = FormatearImporte(importeCambio, sEtiquetaCambio)
            sLinea = AlinearDerecha(sTextoAux, maxLetras)
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
        End If

        'TOTAL EN LETRAS
        If bImprimirEnLetras Then
            ' The total is re-formatted, then every DecodeString(315) is removed and
            ' DecodeString(10646) is replaced by it, before EnLetras spells it out in
            ' monedaEnLetras. Changing the number format here changes what EnLetras receives.
            Dim sTottalneFens As String = FormatNumber(sTotal, _decimalPlaces)
            sTottalneFens = Replace(sTottalneFens, DecodeString(315), "")
            sTottalneFens = Replace(sTottalneFens, DecodeString(10646), DecodeString(315))
            sTextoAux = EnLetras(sTottalneFens, monedaEnLetras)
            sTextoAux = AjustarTextoAncho(maxLetras, sTextoAux)
            sLinea = AlinearTexto(sTextoAux, maxLetras, False, HorizontalAlignment.Left)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            ' The wrapped text is drawn in one call. The cursor then advances once more for each
            ' line break, so text with three lines adds two extra steps.
            If sLinea.Contains(DecodeString(23585)) Then
                For iSalto As Integer = 0 To sLinea.Split(New String() {DecodeString(23585)}, StringSplitOptions.None).Length - 2
                    DesplazaY += margenDerecha
                Next
            End If
        End If

        'DESGLOSE DE IVA
        If bMostrarDesgloseIva Then
            ' The breakdown header and separator carry a trailing DecodeString(23585). The first
            ' step is a fixed 20 rather than margenDerecha.
            sLinea = FormatTicketLine(maxLetras, sEtiquetaBase, sEtiquetaCuota, sEtiquetaIva) & DecodeString(23585)
            DesplazaY += 20
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            sLinea = LineaSeparadora(maxLetras) & DecodeString(23585)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            ' An id of exactly -1 prints one fixed sample row instead of querying the lines.
            If CDbl(IDVenta) = -1 Then
                sLineaIva = FormatTicketLine(maxLetras, DecodeString(19233), DecodeString(19201), DecodeString(34260)) & DecodeString(23585)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLineaIva, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            Else
                ' The grouped query returns one row per tax rate, joining the lines table to the
                ' header table on the id column, filtered by IDVenta.
                Dim vSelectIva As String = DecodeString(34271) & sTablaLineas & DecodeString(34322) & sTablaLineas & DecodeString(34431) & sTablaLineas & DecodeString(34502) & sTablaLineas & DecodeString(33789) & sTablaVenta & DecodeString(33814) & sTablaLineas & DecodeString(315) & sCampoId & DecodeString(34605) & sTablaVenta & DecodeString(34608) & sTablaLineas & DecodeString(315) & sCampoId & DecodeString(33823) & IDVenta & DecodeString(34637)
                Dim readerIva As System.Data.DataTableReader = _connection.ConsultaBD_DataTableReader(vSelectIva)
                While readerIva.Read()
                    ' The quota is multiplied by 100, passed to a public static Math method
                    ' resolved by name through reflection, and the result divided by 100.
                    Dim dCuotaIva As Double = CDbl(GetType(Math).InvokeMember(DecodeString(34760), BindingFlags.InvokeMethod Or BindingFlags.Public Or BindingFlags.Static, Nothing, Nothing, New Object() {readerIva.Item(DecodeString(34777)) * 100}) / 100)
                    Dim dBaseIva As Double
                    ' When the included flag is 0, the base is the total plus one adjustment
                    ' column minus another. When the flag is anything else, the quota is also
                    ' taken out, because the total already contains tax.
                    If readerIva.Item(DecodeString(34071)) = 0 Then
                        dBaseIva = CDbl(readerIva.Item(DecodeString(6042)) + readerIva.Item(DecodeString(34802)) - readerIva.Item(DecodeString(34827)))
                    Else
                        dBaseIva = CDbl(readerIva.Item(DecodeString(6042)) + readerIva.Item(DecodeString(34802)) - readerIva.Item(DecodeString(34827)) - dCuotaIva)
                    End If
                    ' On refunds, the quota is first made positive. For rows with a negative
                    ' total, the base is rebuilt from the total and the quota is negated, so both
                    ' carry the refund sign. For example, a total of -121 with a quota of 21,
                    ' taxes included, gives a base of -100 and a quota of -21.
                    If bEsAbono Then
                        dCuotaIva = Math.Abs(dCuotaIva)
                        If readerIva.Item(DecodeString(6042)) < 0 Then
                            If readerIva.Item(DecodeString(34071)) = 0 Then
                                dBaseIva = CDbl(readerIva.Item(DecodeString(6042)))
                            Else
                                dBaseIva = CDbl(readerIva.Item(DecodeString(6042)) + dCuotaIva)
                            End If
                            dCuotaIva = -dCuotaIva
                        End If
                    End If
                    dBaseIva = 100 * dBaseIva / 100
                    ' FormatNumber followed by CDbl rounds the base to _decimalPlaces.
                    dBaseIva = CDbl(FormatNumber(dBaseIva, _decimalPlaces))
                    ' On bills, each rate's base and quota grow by the salon surcharge percentage,
                    ' and sRecargo is overwritten with this rate's surcharge. For example, a base
                    ' of 100 and a quota of 21 at 10 percent print 110 and 23.10.
                    If bEsCuenta Then
                        Dim dRecargoIva As Double = 0
                        Dim dRecargoBase As Double = 0
                        dRecargoIva = ObtenerRecargoSalon(lIdSalon)
                        If dRecargoIva > 0 Then
                            Dim dRecargoCuota As Double = dCuotaIva * (dRecargoIva / 100)
                            dRecargoBase = dBaseIva * (dRecargoIva / 100)
                            sRecargo = FormatNumber(dRecargoBase, _decimalPlaces)
                            If bIvaIncluido Then
                                dBaseIva = CDbl(FormatNumber(CDbl(sRecargo) + dBaseIva, _decimalPlaces))
                                dCuotaIva = CDbl(FormatNumber(dCuotaIva + dRecargoCuota, _decimalPlaces))
                            Else
                                dBaseIva = CDbl(FormatNumber(CDbl(sRecargo) + dBaseIva, _decimalPlaces))
                                dCuotaIva = CDbl(FormatNumber(dCuotaIva + dRecargoCuota, _decimalPlaces))
                            End If
                            bMostrarBase = True
                        End If
                    End If
                    ' Rates whose base ends up as zero print no row.
                    If dBaseIva <> 0 Then
                        sLineaIva = FormatTicketLine(maxLetras, CStr(readerIva.Item(DecodeString(34856)) & DecodeString(15292)), FormatNumber(dBaseIva, _decimalPlaces), FormatNumber(dCuotaIva, _decimalPlaces)) & DecodeString(23585)
                        DesplazaY += margenDerecha
                        saporter.Graphics.DrawString(sLineaIva, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                    End If
                End While
            End If
            sLinea = LineaSeparadora(maxLetras)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            DesplazaY += margenDerecha
        End If

        'OTRAS MONEDAS
        If mostrarDolares Then
            Dim dTotalDolares As Double = CDbl(FormatNumber(CDbl(sTotal) / valorDolar, _decimalPlaces))
            sTextoAux = FormatearImporte(CStr(dTotalDolares), DecodeString(34881))
            sLinea = AlinearDerecha(sTextoAux, maxLetras)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, BoldFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            _connection.GrabacionBD(DecodeString(34902))
        End If
        If mostrarEuros Then
            Dim dTotalEuros As Double = CDbl(FormatNumber(CDbl(sTotal) / valorEuro, _decimalPlaces))
            sTextoAux = FormatearImporte(CStr(dTotalEuros), DecodeString(35023))
            DesplazaY += margenDerecha
            sLinea = AlinearDerecha(sTextoAux, maxLetras)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            _connection.GrabacionBD(DecodeString(35040))
        End If
        If mostrarOtraMoneda Then
            Dim dTotalOtro As Double = CDbl(FormatNumber(CDbl(sTotal) / valorOtro, _decimalPlaces))
            sTextoAux = FormatearImporte(CStr(dTotalOtro), DecodeString(35157) & simboloOtro)
            sLinea = AlinearDerecha(sTextoAux, maxLetras)
            DesplazaY += margenDerecha
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            _connection.GrabacionBD(DecodeString(35164))
        End If

        'CUENTA DIVIDIDA
        If dividirCuentaEntre > 1 Then
            Dim dPorParte As Double = CDbl(FormatNumber(CDbl(sTotal) / dividirCuentaEntre, _decimalPlaces))
            DesplazaY += margenDerecha
            sLinea = DecodeString(35279) & CStr(dividirCuentaEntre) & DecodeString(33823)
            sTextoAux = FormatearImporte(CStr(dPorParte), sLinea)
            sLinea = AlinearDerecha(sTextoAux, maxLetras)
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
        End If

        'COMENSALES
        If iComensales > 0 Then
            DesplazaY += margenDerecha
            sLinea = DecodeString(35292)
            sTextoAux = FormatearEtiquetaValor(maxLetras, sLinea, CStr(iComensales))
            sLinea = LimpiarTexto(sTextoAux)
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            DesplazaY += margenDerecha
            sLinea = DecodeString(35331)
            sTextoAux = FormatearEtiquetaValor(maxLetras, sLinea, CStr(dTotalUnidades))
            sLinea = LimpiarTexto(sTextoAux)
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            If mostrarPrecioPorComensal Then
                Dim dPorComensal As Double = CDbl(FormatNumber(CDbl(sTotal) / iComensales, _decimalPlaces))
                DesplazaY += margenDerecha
                sLinea = DecodeString(35370)
                sTextoAux = FormatearEtiquetaValor(maxLetras, sLinea, CStr(dPorComensal))
                sLinea = LimpiarTexto(sTextoAux)
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            End If
        End If

        'PIE
        Dim iLineasPie As Integer = 0
        Dim bImprimirCodigoBarras As Boolean = ImprimirCodigoBarras()
        ' One sale kind drops the barcode. Another builds a text in sLinea from line breaks, a
        ' separator and the current date and time, with the hour padded on the left until it fills
        ' maxLetras minus the date length. All other kinds print the centred footer.
        If LCase(vgTipoVenta) = DecodeString(32009) Then
            bImprimirCodigoBarras = False
        ElseIf LCase(vgTipoVenta) = DecodeString(31875) Then
            sLinea &= DecodeString(23585)
            sLinea &= DecodeString(23585)
            sLinea &= DecodeString(23585)
            sLinea &= DecodeString(35409)
            sLinea = sLinea & LineaSeparadora(maxLetras) & DecodeString(23585)
            Dim sFechaPie As String = DateTime.Now.ToShortDateString()
            Dim sHoraPie As String = Format(DateTime.Now, DecodeString(29721))
            Do While sHoraPie.Length < maxLetras - sFechaPie.Length
                sHoraPie = DecodeString(28706) & sHoraPie
            Loop
            sLinea = sLinea & sFechaPie & sHoraPie & DecodeString(23585)
        Else
            ' Each footer line can be centred or left-aligned by its own setting. Left-aligned
            ' lines use x 0 directly, while DesplazaX stays at the page centre.
            Dim bCentrarFactura As Boolean = TicketQueries.CentrarLineaFactura(_connection)
            Dim bCentrarPie1 As Boolean = TicketQueries.CentrarLineaPie1(_connection)
            Dim bCentrarPie2 As Boolean = TicketQueries.CentrarLineaPie2(_connection)
            DesplazaX = saporter.PageSettings.PrintableArea.Width / 2
            ' Only for the refund kind, the ticket number linked to this sale is printed in bold
            ' when positive.
            If vgTipoVenta = DecodeString(31925) Then
                Dim lNumeroTicket As Long = TicketQueries.ObtenerNumeroTicket(_connection, CLng(IDVenta), False)
                If lNumeroTicket > 0 Then
                    sLinea = LimpiarTexto(DecodeString(35424) & CStr(lNumeroTicket))
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, BoldFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
                End If
            End If
            iLineasPie = iLineasPie + 1
            sLinea = LimpiarTexto(sTextoFactura & sNumeroFactura)
            DesplazaY += margenDerecha
            If bCentrarFactura Then
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
            Else
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, 0, DesplazaY)
            End If
            iLineasPie = iLineasPie + 1
            sLinea = LimpiarTexto(sPie1)
            If sLinea.Length > 0 Then
                DesplazaY += margenDerecha
                If bCentrarPie1 Then
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
                Else
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, 0, DesplazaY)
                End If
            End If
            iLineasPie = iLineasPie + 1
            sLinea = LimpiarTexto(sPie2)
            If sLinea.Length > 0 Then
                DesplazaY += margenDerecha
                If bCentrarPie2 Then
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
                Else
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, 0, DesplazaY)
                End If
            End If
            ' The third footer text is wrapped to maxLetras and drawn centred in one call. The
            ' cursor then advances once per Cr-separated part, so a two-part text uses three steps
            ' in total.
            sTextoAux = AjustarTextoAncho(maxLetras, sPie3)
            sLinea = LimpiarTexto(sTextoAux)
            If sLinea.Length > 0 Then
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
                Dim sLineasPie() As String = sTextoAux.Split(ControlChars.Cr)
                For Each sParte As String In sLineasPie
                    iLineasPie = iLineasPie + 1
                    DesplazaY += margenDerecha
                Next
            End If
            ' For two sale kinds, a positive order number is printed centred in bold as the last
            ' footer line.
            If LCase(vgTipoVenta) = DecodeString(26791) Or LCase(vgTipoVenta) = DecodeString(26852) Then
                Dim iNumeroPedido As Integer = ObtenerNumeroPedido(CInt(IDVenta), vgTipoVenta)
                iLineasPie = iLineasPie + 1
                If iNumeroPedido > 0 Then
                    sLinea = LimpiarTexto(DecodeString(35461) & CStr(iNumeroPedido))
                    DesplazaY += margenDerecha
                    DesplazaX = saporter.PageSettings.PrintableArea.Width / 2
                    saporter.Graphics.DrawString(sLinea, BoldFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
                End If
            End If
            sLinea = ""
        End If

        'CODIGO QR
        If TicketQueries.ImprimirCodigoQR(_connection) Then
            Dim sTextoQR As String = TicketQueries.ObtenerTextoQR(_connection)
            If sTextoQR.Length > 0 Then
                Dim colorFondo As Integer = Color.FromArgb(255, 255, 255, 255).ToArgb()
                Dim colorFrente As Integer = Color.FromArgb(255, 0, 0, 0).ToArgb()
                Dim codificadorQR As New QRCodeEncoder()
                codificadorQR.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                codificadorQR.QRCodeScale = Integer.Parse(CStr(4))
                codificadorQR.QRCodeVersion = 0
                codificadorQR.QRCodeBackgroundColor = Color.FromArgb(colorFondo)
                codificadorQR.QRCodeForegroundColor = Color.FromArgb(colorFrente)
                Try
                    Dim imagenQR As Image = codificadorQR.Encode(sTextoQR, Encoding.UTF8)
                    DesplazaX = saporter.PageSettings.PrintableArea.Width / 2
                    DesplazaY += 30
                    saporter.Graphics.DrawImage(imagenQR, 75, DesplazaY, imagenQR.Width, imagenQR.Height)
                    ' Eight filler lines reserve room under the QR image, with a different string
                    ' on the fourth. DesplazaY advances by only eight line steps, whatever the
                    ' image height.
                    For iLinea As Integer = 1 To 8
                        If iLinea = 4 Then
                            sLinea = DecodeString(35478)
                        Else
                            sLinea = DecodeString(33166)
                        End If
                        DesplazaY += margenDerecha
                        saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                    Next
                Catch ex As Exception
                End Try
            End If
        End If

        'CODIGO DE BARRAS
        If bImprimirCodigoBarras Then
            ' The barcode font is loaded from a file under the application start-up path, and its
            ' first family is used at size 35. The code is wrapped in DecodeString(35522) on both
            ' sides and drawn centred.
            Dim coleccionFuentes As New PrivateFontCollection()
            coleccionFuentes.AddFontFile(Application.StartupPath & DecodeString(35487))
            Dim familiaCodigo As FontFamily = coleccionFuentes.Families(0)
            Dim fuenteCodigo As New System.Drawing.Font(familiaCodigo, 35)
            Dim formatoCodigo As New StringFormat()
            formatoCodigo.Alignment = StringAlignment.Center
            iLineasPie = iLineasPie + 5
            DesplazaX = saporter.PageSettings.PrintableArea.Width / 2
            DesplazaY += 30
            Dim codigoBarras As String = ObtenerCodigoBarras(IDVenta)
            saporter.Graphics.DrawString(DecodeString(35522) & codigoBarras & DecodeString(35522), fuenteCodigo, Brushes.Black, DesplazaX, DesplazaY, formatoCodigo)
        End If

        'DATOS DE ENTREGA
        If bEsCuenta Then
            If sTipoPedido = DecodeString(32328) Or iIdSalon = 100 Then
                sLinea = LimpiarTexto(DecodeString(35525))
                DesplazaX = saporter.PageSettings.PrintableArea.Width / 2
                ' Every labelled line is drawn only when LimpiarTexto leaves some text. The label
                ' is part of the string, so lines usually print even when the value is empty.
                If sLinea.Length > 0 Then
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY, sCentro)
                End If
                DesplazaX = 0
                sLinea = LimpiarTexto(DecodeString(35578) & CStr(dTotalUnidades))
                If sLinea.Length > 0 Then
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                End If
                sLinea = LimpiarTexto(DecodeString(35611) & sNombreCliente)
                If sLinea.Length > 0 Then
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                End If
                sLinea = LimpiarTexto(DecodeString(35630) & sTelefonoCliente)
                If sLinea.Length > 0 Then
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                End If
                sLinea = LimpiarTexto(DecodeString(35651) & sTelefono2)
                If sLinea.Length > 0 Then
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                End If
                ' Customer remarks are wrapped to maxLetras. Like the third footer text, they
                ' advance once per Cr-separated part after the first draw.
                sTextoAux = AjustarTextoAncho(maxLetras, DecodeString(35666) & sObservacionesCliente)
                sLinea = LimpiarTexto(sTextoAux)
                If sLinea.Length > 0 Then
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                    Dim sLineasObservaciones() As String = sTextoAux.Split(ControlChars.Cr)
                    For Each sParte As String In sLineasObservaciones
                        iLineasPie = iLineasPie + 1
                        DesplazaY += margenDerecha
                    Next
                End If
                sLinea = LimpiarTexto(DecodeString(35689) & sCalle & DecodeString(35706) & sPiso & DecodeString(35721) & sPuerta)
                If sLinea.Length > 0 Then
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                End If
                sLinea = LimpiarTexto(DecodeString(35740) & sLocalidadCliente)
                If sLinea.Length > 0 Then
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                End If
                sLinea = LimpiarTexto(DecodeString(35761) & sProvincia)
                If sLinea.Length > 0 Then
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                End If
                sLinea = LimpiarTexto(DecodeString(35784) & sCodigoPostal)
                If sLinea.Length > 0 Then
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                End If
                sLinea = LimpiarTexto(DecodeString(35807) & sReferencia)
                If sLinea.Length > 0 Then
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                End If
                sLinea = LineaSeparadora(maxLetras)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                sLinea = DecodeString(35822)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                ' Order remarks are printed raw, without LimpiarTexto. The five repeated strings
                ' below follow them, and the payment method name is then looked up from
                ' iFormaPago, which is -1 when no order row was read.
                Dim sObservacionesPedido As String = TicketQueries.ObtenerObservacionesPedido(_connection, IDVenta)
                If sObservacionesPedido.Length > 0 Then
                    sLinea = sObservacionesPedido
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                End If
                sLinea = DecodeString(35853)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                sLinea = DecodeString(35853)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                sLinea = DecodeString(35853)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                sLinea = DecodeString(35853)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                sLinea = DecodeString(35853)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                sLinea = LimpiarTexto(DecodeString(35858) & TicketQueries.ObtenerNombreFormaPago(_connection, iFormaPago))
                If sLinea.Length > 0 Then
                    DesplazaY += margenDerecha
                    saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                End If
                sLinea = DecodeString(35883)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                sLinea = DecodeString(28706)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
                sLinea = DecodeString(28706)
                DesplazaY += margenDerecha
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Black, DesplazaX, DesplazaY)
            End If
        End If

        'AVANCE DE PAPEL
        Dim iLineasFinales As Integer = iLineasAvance
        For iLinea As Integer = 1 To iLineasFinales
            DesplazaY += margenDerecha
            If iLinea = iLineasFinales Then
                sLinea = DecodeString(35478)
            Else
                sLinea = DecodeString(33166)
            End If
            saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Yellow, DesplazaX, DesplazaY)
        Next
        If textoCorte.Length > 0 Then
            For iLinea As Integer = 1 To 8
                DesplazaY += margenDerecha
                If iLinea = 8 Then
                    sLinea = DecodeString(35478)
                Else
                    sLinea = DecodeString(33166)
                End If
                saporter.Graphics.DrawString(sLinea, RegularFontPeq, Brushes.Yellow, DesplazaX, DesplazaY)
            Next
        End If
        ' DesplazaX is left at 0 on exit. The cursor and fonts are local, so nothing else carries
        ' over to the next call besides the class fields changed above.
        DesplazaX = 0
    End Sub

End Class
