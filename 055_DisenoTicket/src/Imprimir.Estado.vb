' Lo que las partes de Imprimir usan (sus otros ficheros parciales): el estado del
' trabajo de impresión, las líneas de texto del ticket (anchos, columnas, separadores, centrado) y las consultas de la
' venta. Las tablas y columnas del motor están entre sus textos ocultos (ResourceStrings): las consultas de aquí no
' tienen SQL que enviar y responden como sin datos ("", 0, False); las opciones de diseño quedan en su valor de serie.
Imports System.Drawing.Printing
Imports UtilidadesNet

Partial Public Class Imprimir

#Region "Estado del trabajo"
    ' Venta, mesa, terminal y ancho de la impresión en curso.
    Private _terminal As String = ""
    ''' <summary>
    ''' codVenta, IDVenta and _Ventas hold the sale number as text and stay "-1" until a job sets
    ''' them. ImprimirVenta sets IDVenta and codVenta to the same value, and PrepararComanda sets
    ''' _Ventas and codVenta.
    ''' </summary>
    Private codVenta As String = "-1"
    Private IDVenta As String = "-1"
    Private _Ventas As String = "-1"
    ''' <summary>
    ''' PrepararComanda fills this with CLng(Val(numVenta)), so a sale number that is not numeric,
    ''' such as "abc", is stored as 0 rather than failing.
    ''' </summary>
    Private intVen As Long = -1
    ''' <summary>
    ''' ImprimirTicket sets this to "abono" or "factura" and ImprimirBoleta sets it to "boleta".
    ''' ImprimirVenta passes it to RenderTicket as the document type.
    ''' </summary>
    Private vgTipoVenta As String = ""
    ''' <summary>
    ''' The constructor sets this to the table number as text, e.g. 12 becomes "12". PrepararComanda
    ''' then replaces it with the table name of each comanda, and ObtenerNombreMesa returns whatever
    ''' it holds at that moment.
    ''' </summary>
    Private _Mesa As String = ""
    Private strMesaTick As String = ""
    Private strNombreC As String = ""
    Private strPieC As String = ""
    Private strCopiaTicket As String = ""
    ''' <summary>
    ''' PrepararComanda writes the zone name into both _QueEmpresa and strCopiaTicket.
    ''' </summary>
    Private _QueEmpresa As String = ""
    ''' <summary>
    ''' Holds the salon name from PrepararComanda, and ObtenerNombreSalon returns it for any id.
    ''' _CadenaCabecera2 and strNombreC hold the employee name, which a reprint sets to "".
    ''' </summary>
    Private _CadenaCabecera As String = ""
    Private _CadenaCabecera2 As String = ""
    ''' <summary>
    ''' Set from Val(idZona) and copied into codAlmacenTicket, so an id that is not numeric becomes
    ''' 0.
    ''' </summary>
    Private _IdImpresoraCocina As Long = -1
    Private codAlmacenTicket As Long = -1
    ''' <summary>
    ''' Only imprimirEnvioCocina sets this and the two reserva fields. ReimpresionEnvioCocina leaves
    ''' them as they are, so a reprint made after a comanda on the same instance keeps that
    ''' comanda's line filter and reserva data.
    ''' </summary>
    Private _IdLineaFiltro As Long = -1
    Private _PedidosReserva As Boolean
    Private _PedidosReserva_IdVenta As Long = -1
    ''' <summary>
    ''' Starts at 1 and takes the reprinted send number in ReimpresionEnvioCocina.
    ''' obtenerIdEnvioCocina and obtenerIndiceEnvioCocina return it.
    ''' </summary>
    Private DiferenciaEnvioElemento As Integer = 1
    Private NumeroSALP As Integer = 1
    Private TipoMarchaCComandas As Integer = -1
    Private bEsCocina As Boolean
    Private intNumPedido As Integer
    Private NumeroClienteCabecera As Long
    Private codClienteTicket As Integer
    Private importeEntregado As String = ""
    Private importeCambio As String = ""
    ''' <summary>
    ''' ImprimirVenta renders Math.Max(1, _copias) tickets, so a value of 0 or below still gives one
    ''' ticket.
    ''' </summary>
    Private _copias As Integer = 1

    ' Ancho en caracteres y letra de la impresora.
    Private maxLetras As Integer = 42
    ''' <summary>
    ''' PrepararComanda replaces numCaraXLinea and NumeroColumnasImpresora when given a positive
    ''' width, but leaves maxLetras alone. maxLetras sets the width of the sale ticket and of the
    ''' total-line helpers.
    ''' </summary>
    Private numCaraXLinea As Integer = 42
    Private NumeroColumnasImpresora As Integer = 42
    Private pwFuente As String = ""
    Private QueTamFuente As Single
    Private TamFuenteDetalle As Single
    ''' <summary>
    ''' This default is what ObtenerNombreFuente, ObtenerFuenteTicket and obtenerFuenteCocina
    ''' return.
    ''' </summary>
    Private strImpresHosteleria As String = "Arial"
    Private fuenteimpresHost As Single
    Private tamfuenteimpresHost As Single
    Private numLineasSalto As Integer
    Private bSaltoPendiente As Boolean
    Private saltoLineaPendiente As Boolean
    Private textoCorte As String = ""

    ' Logo.
    Private LogoGenerico As Image
    Private ancho As Integer
    Private alto As Integer
    Private logo_X As Integer
    Private logo_Y As Integer
    Private logo_uso As Integer

    ' Opciones del ticket (de la configuración oculta: quedan en su valor de serie).
    Private ocultarDatosExtra As Boolean
    Private usarDatosCliente As Boolean
    Private documentoSimplificado As Boolean
    Private _useAlternateTitle As Boolean
    Private UsarTituloAlternativo As Boolean
    Private _compactMode As Boolean
    Private _showPricePerPerson As Boolean
    Private mostrarPrecioPorComensal As Boolean
    ''' <summary>
    ''' The split count starts at 1 in both its fields, which means one share.
    ''' </summary>
    Private _splitCount As Integer = 1
    Private dividirCuentaEntre As Integer = 1
    Private _currencyName As String = ""
    Private monedaEnLetras As String = ""
    Private pwMoneda As String = ""
    Private mostrarDolares As Boolean
    Private mostrarEuros As Boolean
    Private mostrarOtraMoneda As Boolean
    Private MostrarTotalDolar As Boolean
    Private MostrarTotalEuro As Boolean
    Private MostrarTotalOtro As Boolean
    ''' <summary>
    ''' The exchange rates for the dollar, the euro and the other currency all start at 1.
    ''' </summary>
    Private valorDolar As Double = 1
    Private valorEuro As Double = 1
    Private valorOtro As Double = 1
    Private simboloOtro As String = ""
#End Region

    ''' <summary>
    ''' El motor de impresión de una caja: conexión, terminal (disco y procesador, o la impresora), decimales de los
    ''' importes, mesa, copias y si el trabajo es de cocina.
    ''' </summary>
    Public Sub New(ByVal conexion As ConexionNet, ByVal terminal As String, ByVal decimales As Integer, ByVal mesa As Long, ByVal copias As Integer, ByVal esCocina As Boolean)
        ' Stores the connection and the number of decimals for later jobs. The table number
        ' becomes text here, and the copy count is kept for ImprimirVenta.
        _connection = conexion
        _terminal = terminal
        _decimalPlaces = decimales
        _Mesa = CStr(mesa)
        _copias = copias
        bEsCocina = esCocina
    End Sub

#Region "Trabajos"
    ''' <summary>El ticket de una venta cobrada (o su abono) a la impresora de tickets.</summary>
    Public Sub ImprimirTicket(ByVal certificado As String, ByVal rutaCertificado As String, ByVal numVenta As Long, ByVal entrega As String, ByVal cambio As String,
                              ByVal formaPago As String, ByVal pagoMixto As String, ByVal sinPrecio As Boolean, ByVal esAbono As Boolean, ByVal esCopia As Boolean)
        ' A credit note prints as "abono". Any other sale prints as "factura", including one
        ' marked as a copy.
        vgTipoVenta = If(esAbono, "abono", "factura")
        ' The ticket and the boleta both end in ImprimirVenta, and only vgTipoVenta differs
        ' between them.
        ImprimirVenta(numVenta, entrega, cambio)
    End Sub

    ''' <summary>La boleta de una venta cobrada a la impresora de tickets.</summary>
    Public Sub ImprimirBoleta(ByVal certificado As String, ByVal rutaCertificado As String, ByVal numVenta As Long, ByVal entrega As String, ByVal cambio As String,
                              ByVal formaPago As String, ByVal pagoMixto As String)
        vgTipoVenta = "boleta"
        ImprimirVenta(numVenta, entrega, cambio)
    End Sub

    Private Sub ImprimirVenta(ByVal numVenta As Long, ByVal entrega As String, ByVal cambio As String)
        ' The sale number is kept in two text fields before rendering, with the same value in
        ' both.
        IDVenta = CStr(numVenta)
        codVenta = IDVenta
        importeEntregado = entrega
        importeCambio = cambio
        ' Each pass calls RenderTicket with identical arguments, so _copias = 3 prints the same
        ' ticket three times.
        For copia As Integer = 1 To Math.Max(1, _copias)
            ' The width comes from maxLetras, not from a comanda width set earlier, and numVenta
            ' is passed in two positions.
            RenderTicket(maxLetras, numVenta, _decimalPlaces, vgTipoVenta, _terminal, "", "", False, numVenta)
        Next
    End Sub

    ''' <summary>
    ''' La comanda de una venta para una cocina o barra: compone su texto (lo aún no enviado de la venta), lo manda a la
    ''' impresora de esa zona y lo devuelve.
    ''' </summary>
    Public Function imprimirEnvioCocina(ByVal caracteres As String, ByVal numVenta As String, ByVal decimales As String, ByVal nombreZona As String,
                                        ByVal impresora As String, ByVal idZona As String, ByVal codMesa As String, ByVal nomMesa As String,
                                        ByVal nomSalon As String, ByVal nomEmpleado As String, ByVal pedidoReserva As Boolean,
                                        ByVal idVentaReserva As Long, ByVal idLinea As Long) As String
        ' The zone, table and header state is prepared first. The reserva and line-filter fields
        ' are set next, and only then does EnviarComanda compose and send the text.
        PrepararComanda(caracteres, numVenta, nombreZona, impresora, idZona, nomMesa, nomSalon, nomEmpleado)
        _PedidosReserva = pedidoReserva
        _PedidosReserva_IdVenta = idVentaReserva
        _IdLineaFiltro = idLinea
        ' The composed text is returned even when it is empty. In that case no printer job was
        ' opened.
        Return EnviarComanda(impresora)
    End Function

    ''' <summary>Otra copia de la comanda ya enviada (el envío dado) para una cocina o barra.</summary>
    Public Sub ReimpresionEnvioCocina(ByVal caracteres As String, ByVal numVenta As String, ByVal decimales As String, ByVal nombreZona As String,
                                      ByVal ultimoEnvio As Integer, ByVal impresora As String, ByVal idZona As String, ByVal nomSalon As String)
        ' Passing _Mesa back as the table name keeps the table from the constructor or from the
        ' last comanda. The empty employee clears both employee fields.
        PrepararComanda(caracteres, numVenta, nombreZona, impresora, idZona, _Mesa, nomSalon, "")
        ' The reprinted send number goes into NumeroSALP and DiferenciaEnvioElemento. The envío
        ' lookups then report it instead of the default 1.
        NumeroSALP = ultimoEnvio
        DiferenciaEnvioElemento = ultimoEnvio
        EnviarComanda(impresora)
    End Sub

    Private Sub PrepararComanda(ByVal caracteres As String, ByVal numVenta As String, ByVal nombreZona As String, ByVal impresora As String,
                                ByVal idZona As String, ByVal nomMesa As String, ByVal nomSalon As String, ByVal nomEmpleado As String)
        ' Val reads leading digits, so "48" or "48col" gives 48. An empty, zero or non-numeric
        ' width keeps the current column count.
        If Val(caracteres) > 0 Then
            NumeroColumnasImpresora = CInt(Val(caracteres))
            numCaraXLinea = NumeroColumnasImpresora
        End If
        _Ventas = numVenta
        codVenta = numVenta
        ' CLng(Val(...)) turns a sale number that is not numeric into 0 instead of throwing.
        intVen = CLng(Val(numVenta))
        _QueEmpresa = nombreZona
        strCopiaTicket = nombreZona
        ' The zone id becomes both the kitchen printer id and codAlmacenTicket.
        _IdImpresoraCocina = CLng(Val(idZona))
        codAlmacenTicket = _IdImpresoraCocina
        _Mesa = nomMesa
        strMesaTick = nomMesa
        _CadenaCabecera = nomSalon
        _CadenaCabecera2 = nomEmpleado
        strNombreC = nomEmpleado
    End Sub

    Private Function EnviarComanda(ByVal impresora As String) As String
        ' The comanda text is built from the state that PrepararComanda and the caller have just
        ' set.
        Dim texto As String = BuildTicketText()
        ' An empty text skips the printer entirely, so a send with nothing to print opens no job.
        If texto.Length > 0 Then
            Dim ticket As New impresionTicket
            ' The job must be opened, written and closed in this order on a new impresionTicket
            ' for each comanda.
            ticket.InicioImpresion(impresora)
            ticket.ImprimirComando(texto)
            ticket.FinImpresion()
        End If
        Return texto
    End Function
#End Region

#Region "Líneas de texto"
    Private Function Separador(ByVal n As Integer) As String
        ' Math.Max turns a zero or negative width into an empty string. New String would throw on
        ' a negative count.
        Return New String("-"c, Math.Max(0, n))
    End Function

    Private Function Recortar(ByVal texto As String, ByVal n As Integer) As String
        ' A null text becomes "" and a negative width is treated as 0. For example, ("Cafe con
        ' leche", 4) gives "Cafe".
        texto = If(texto, "")
        If n < 0 Then n = 0
        Return If(texto.Length > n, texto.Substring(0, n), texto)
    End Function

    Private Function Centrar(ByVal texto As String, ByVal n As Integer) As String
        ' The text is trimmed and truncated to n, then padded on the left with half the spare
        ' columns using integer division. "TOTAL" with n = 12 has 7 spare columns, gets 3 spaces,
        ' and returns "   TOTAL" with no padding on the right.
        texto = Recortar(If(texto, "").Trim(), n)
        Return texto.PadLeft(texto.Length + (n - texto.Length) \ 2)
    End Function

    ''' <summary>El texto en líneas de n caracteres como mucho, partidas por los espacios.</summary>
    Private Function Partir(ByVal texto As String, ByVal n As Integer) As String
        ' With no usable width, the text comes back unwrapped, with null turned into "".
        If n <= 0 Then Return If(texto, "")
        Dim lineas As New List(Of String)
        ' CRLF is first normalised to LF, so each paragraph wraps on its own. An empty paragraph
        ' still yields one empty line.
        For Each parrafo As String In If(texto, "").Replace(vbCrLf, vbLf).Split(CChar(vbLf))
            Dim linea As String = ""
            ' Splitting on single spaces turns double spaces into empty words. These keep the
            ' extra space when it still fits on the line.
            For Each palabra As String In parrafo.Split(" "c)
                ' A word longer than n is cut into pieces of n characters, each on its own line,
                ' after the current line is flushed. The remainder of at most n characters is then
                ' handled as an ordinary word. "abcdefghijkl" with n = 5 gives "abcde", "fghij"
                ' and then "kl".
                Do While palabra.Length > n
                    If linea.Length > 0 Then lineas.Add(linea) : linea = ""
                    lineas.Add(palabra.Substring(0, n))
                    palabra = palabra.Substring(n)
                Loop
                If linea.Length = 0 Then
                    linea = palabra
                ElseIf linea.Length + 1 + palabra.Length <= n Then
                    linea &= " " & palabra
                Else
                    lineas.Add(linea)
                    linea = palabra
                End If
            Next
            ' The last line of each paragraph is always added, so the result never loses a
            ' trailing word.
            lineas.Add(linea)
        Next
        Return String.Join(vbCrLf, lineas)
    End Function

    ''' <summary>Izquierda y derecha en una línea de n caracteres; la izquierda se recorta si no caben.</summary>
    Private Function DosColumnas(ByVal n As Integer, ByVal izquierda As String, ByVal derecha As String) As String
        ' The right text is never cut. The left text is truncated to n minus the right text's
        ' length minus 1, which guarantees at least one space between them. With n = 10, "Propina
        ' sugerida" and "3,00" give "Propi" followed by one space and "3,00".
        izquierda = If(izquierda, "")
        derecha = If(derecha, "")
        izquierda = Recortar(izquierda, Math.Max(0, n - derecha.Length - 1))
        ' When the right text alone is as long as n, the left side becomes "" and the line exceeds
        ' n by the one forced space.
        Return izquierda & New String(" "c, Math.Max(1, n - izquierda.Length - derecha.Length)) & derecha
    End Function

    ''' <summary>Unidades, descripción, precio e importe en una línea de n caracteres.</summary>
    Private Function CuatroColumnas(ByVal n As Integer, ByVal unidades As String, ByVal descripcion As String, ByVal precio As String, ByVal importe As String, Optional ByVal conPrecio As Boolean = True) As String
        ' The units, price and amount columns have fixed widths of 5, 8 and 9. The description
        ' takes what remains, with a minimum of 1. For n = 42 the description gets 20 columns with
        ' a price and 28 without.
        Dim anchoImporte As Integer = 9
        Dim anchoPrecio As Integer = If(conPrecio, 8, 0)
        Dim anchoUnidades As Integer = 5
        Dim anchoDescripcion As Integer = Math.Max(1, n - anchoUnidades - anchoPrecio - anchoImporte)
        ' Units, description and price are cut one short of their width, which keeps a space after
        ' each. The amount is cut to its full width of 9 and right-aligned. If n is below the
        ' fixed columns, the line comes out wider than n.
        Dim linea As String = Recortar(If(unidades, "").Trim(), anchoUnidades - 1).PadRight(anchoUnidades) &
                              Recortar(If(descripcion, "").Trim(), anchoDescripcion - 1).PadRight(anchoDescripcion)
        If conPrecio Then linea &= Recortar(If(precio, "").Trim(), anchoPrecio - 1).PadLeft(anchoPrecio)
        Return linea & Recortar(If(importe, "").Trim(), anchoImporte).PadLeft(anchoImporte)
    End Function

    ''' <summary>
    ''' LineaSeparadora and the seven functions that follow each take only a width and return the
    ''' same row of dashes from Separador. Alinear also returns dashes, not aligned text.
    ''' </summary>
    Private Function LineaSeparadora(ByVal n As Integer) As String
        Return Separador(n)
    End Function
    Private Function LineaSeparacion(ByVal n As Integer) As String
        Return Separador(n)
    End Function
    Private Function SeparatorLine(ByVal n As Integer) As String
        Return Separador(n)
    End Function
    Private Function BuildSeparator(ByVal n As Integer) As String
        Return Separador(n)
    End Function
    Private Function Linea(ByVal n As Integer) As String
        Return Separador(n)
    End Function
    Private Function PoneLineaTicket(ByVal n As Integer) As String
        Return Separador(n)
    End Function
    Private Function TextoTicketLinea(ByVal n As Integer) As String
        Return Separador(n)
    End Function
    Private Function Alinear(ByVal n As Integer) As String
        Return Separador(n)
    End Function

    ''' <summary>
    ''' CenterText, CentrarTexto and TextoTicketCentrado give exactly Centrar's left-padded result.
    ''' </summary>
    Private Function CenterText(ByVal texto As String, ByVal n As Integer) As String
        Return Centrar(texto, n)
    End Function
    Private Function CentrarTexto(ByVal texto As String, ByVal n As Integer) As String
        Return Centrar(texto, n)
    End Function
    Private Function TextoTicketCentrado(ByVal texto As String, ByVal n As Integer) As String
        Return Centrar(texto, n)
    End Function
    ''' <summary>
    ''' AlinearDerecha and TextoTicketAlineadoDer pass their arguments unchanged to AlignRight.
    ''' </summary>
    Private Function AlinearDerecha(ByVal texto As String, ByVal n As Integer) As String
        Return AlignRight(texto, n)
    End Function
    Private Function TextoTicketAlineadoDer(ByVal texto As String, ByVal n As Integer) As String
        Return AlignRight(texto, n)
    End Function

    ''' <summary>
    ''' Takes the same arguments in the same order as FormatParagraph and returns its result.
    ''' </summary>
    Private Function AlinearTexto(ByVal texto As String, ByVal n As Integer, ByVal negrita As Boolean, ByVal alineacion As HorizontalAlignment) As String
        Return FormatParagraph(texto, n, negrita, alineacion)
    End Function

    ''' <summary>El texto partido en líneas de n caracteres, cada una alineada; en negrita con la orden ESC E.</summary>
    Private Function FormatParagraph(ByVal texto As String, ByVal n As Integer, ByVal negrita As Boolean, ByVal alineacion As HorizontalAlignment) As String
        ' Empty or null text returns "" with no line break, while any other text ends in vbCrLf.
        If String.IsNullOrEmpty(texto) Then Return ""
        Dim lineas As New List(Of String)
        ' Partir joins its lines with vbCrLf, so splitting on vbCrLf gets the wrapped lines back
        ' one by one.
        For Each l As String In Partir(texto, n).Split(New String() {vbCrLf}, StringSplitOptions.None)
            ' Center goes through Centrar and Right goes through AlignRight. Left and any other
            ' value keep the line as wrapped, with no padding.
            Select Case alineacion
                Case HorizontalAlignment.Center : lineas.Add(Centrar(l, n))
                Case HorizontalAlignment.Right : lineas.Add(AlignRight(l, n))
                Case Else : lineas.Add(l)
            End Select
        Next
        Dim resultado As String = String.Join(vbCrLf, lineas) & vbCrLf
        ' In bold, the ESC E on and off codes wrap the whole block, including its final line
        ' break.
        Return If(negrita, FormatBold(resultado), resultado)
    End Function

    Private Function FormatBold(ByVal texto As String) As String
        ' In the ESC/POS command set, ESC E followed by 1 turns emphasised printing on and ESC E
        ' followed by 0 turns it off.
        Return Chr(27) & "E" & Chr(1) & texto & Chr(27) & "E" & Chr(0)
    End Function

    ''' <summary>
    ''' AjustarAncho, AjustarLinea, FitText and trozos take (texto, n). AjustarTextoAncho, WrapText
    ''' and PartirTexto below take (n, texto). All seven return Partir's result.
    ''' </summary>
    Private Function AjustarAncho(ByVal texto As String, ByVal n As Integer) As String
        Return Partir(texto, n)
    End Function
    Private Function AjustarLinea(ByVal texto As String, ByVal n As Integer) As String
        Return Partir(texto, n)
    End Function
    Private Function FitText(ByVal texto As String, ByVal n As Integer) As String
        Return Partir(texto, n)
    End Function
    Private Function trozos(ByVal texto As String, ByVal n As Integer) As String
        Return Partir(texto, n)
    End Function
    Private Function AjustarTextoAncho(ByVal n As Integer, ByVal texto As String) As String
        Return Partir(texto, n)
    End Function
    Private Function WrapText(ByVal n As Integer, ByVal texto As String) As String
        Return Partir(texto, n)
    End Function
    Private Function PartirTexto(ByVal n As Integer, ByVal texto As String) As String
        Return Partir(texto, n)
    End Function
    Private Function DevoluMesaMarcharImp(ByVal n As Integer, ByVal mesa As String) As String
        ' The table name wraps like any other text, but its lines are joined with a bare CR
        ' instead of CRLF.
        Return Partir(mesa, n).Replace(vbCrLf, vbCr)
    End Function
    Private Function RellaenaEspacios(ByVal texto As String) As String
        ' The result is always exactly numCaraXLinea characters, truncated or padded on the right.
        ' The width follows the last comanda width, not a parameter.
        Return Recortar(texto, numCaraXLinea).PadRight(numCaraXLinea)
    End Function

    ''' <summary>
    ''' JoinColumns and FormatearEtiquetaValor keep DosColumnas' argument order of width, left,
    ''' right.
    ''' </summary>
    Private Function JoinColumns(ByVal n As Integer, ByVal izquierda As String, ByVal derecha As String) As String
        Return DosColumnas(n, izquierda, derecha)
    End Function
    Private Function FormatearEtiquetaValor(ByVal n As Integer, ByVal etiqueta As String, ByVal valor As String) As String
        Return DosColumnas(n, etiqueta, valor)
    End Function
    ''' <summary>
    ''' These three total helpers take the amount first, yet put the title on the left and the
    ''' amount on the right. Their width is always maxLetras.
    ''' </summary>
    Private Function FormatearImporte(ByVal importe As String, ByVal titulo As String) As String
        Return DosColumnas(maxLetras, titulo, importe)
    End Function
    Private Function LineaTotal(ByVal importe As String, ByVal titulo As String) As String
        Return DosColumnas(maxLetras, titulo, importe)
    End Function
    Private Function FormatTotalLine(ByVal importe As String, ByVal titulo As String) As String
        Return DosColumnas(maxLetras, titulo, importe)
    End Function

    ' Líneas de detalle: descripción, precio e importe (o unidades y descripción en las comandas).
    Private Function FormatearFila(ByVal descripcion As String, ByVal precio As String, ByVal importe As String, ByVal n As Integer) As String
        ' There is no units column, and the price column appears only when precio is non-empty.
        ' precio must not be Nothing, because its Length is read directly.
        Return CuatroColumnas(n, "", descripcion, precio, importe, precio.Length > 0)
    End Function
    Private Function FormatDetailLine(ByVal descripcion As String, ByVal precio As String, ByVal importe As String, ByVal n As Integer) As String
        Return FormatearFila(descripcion, precio, importe, n)
    End Function
    Private Function ProductoTicket(ByVal descripcion As String, ByVal precio As String, ByVal importe As String, ByVal n As Integer) As String
        Return FormatearFila(descripcion, precio, importe, n)
    End Function
    ''' <summary>
    ''' Here the price column is shown when estrecha is False, the reverse of the flag passed to
    ''' CuatroColumnas.
    ''' </summary>
    Private Function FormatItemLine(ByVal estrecha As Boolean, ByVal n As Integer, ByVal unidades As String, ByVal descripcion As String, ByVal precio As String, ByVal importe As String, ByVal derecha As Boolean) As String
        Return CuatroColumnas(n, unidades, descripcion, precio, importe, Not estrecha)
    End Function
    Private Function FormatearLineaDetalle(ByVal conPrecio As Boolean, ByVal n As Integer, ByVal unidades As String, ByVal descripcion As String, ByVal precio As String, ByVal importe As String, ByVal derecha As Boolean) As String
        ' FormatearLineaDetalle, FormatearLineaCabecera, FormatoLineaDetalle,
        ' FormatoLineaSinPedido and LineaColumnas pass their first flag straight through as
        ' conPrecio.
        Return CuatroColumnas(n, unidades, descripcion, precio, importe, conPrecio)
    End Function
    Private Function FormatearLineaCabecera(ByVal conPrecio As Boolean, ByVal n As Integer, ByVal unidades As String, ByVal descripcion As String, ByVal precio As String, ByVal importe As String, ByVal derecha As Boolean) As String
        Return CuatroColumnas(n, unidades, descripcion, precio, importe, conPrecio)
    End Function
    Private Function FormatoLineaDetalle(ByVal amplio As Boolean, ByVal n As Integer, ByVal unidades As String, ByVal descripcion As String, ByVal precio As String, ByVal importe As String, ByVal derecha As Boolean) As String
        Return CuatroColumnas(n, unidades, descripcion, precio, importe, amplio)
    End Function
    Private Function FormatoLineaSinPedido(ByVal amplio As Boolean, ByVal n As Integer, ByVal unidades As String, ByVal descripcion As String, ByVal precio As String, ByVal importe As String, ByVal derecha As Boolean) As String
        Return CuatroColumnas(n, unidades, descripcion, precio, importe, amplio)
    End Function
    Private Function LineaColumnas(ByVal ancha As Boolean, ByVal n As Integer, ByVal unidades As String, ByVal descripcion As String, ByVal precio As String, ByVal importe As String, ByVal derecha As Boolean) As String
        Return CuatroColumnas(n, unidades, descripcion, precio, importe, ancha)
    End Function
    Private Function ComponerCabeceraComanda(ByVal negrita As Boolean, ByVal n As Integer, ByVal unidades As String, ByVal descripcion As String, ByVal precio As String, ByVal importe As String, ByVal derecha As Boolean) As String
        ' Comanda headers never get a price column, so at n = 42 the description spans 28 columns.
        Return CuatroColumnas(n, unidades, descripcion, precio, importe, False)
    End Function
    Private Function ComponerLineaComanda(ByVal negrita As Boolean, ByVal n As Integer, ByVal unidades As String, ByVal descripcion As String) As String
        ' Comanda lines always use the wider indent of 5 columns, whatever negrita holds.
        Return LineaCantidadArticulo(True, n, unidades, descripcion)
    End Function
    ''' <summary>Las unidades y la descripción de una línea de comanda; la descripción sigue en las líneas de debajo si no cabe.</summary>
    Private Function LineaCantidadArticulo(ByVal ancha As Boolean, ByVal n As Integer, ByVal unidades As String, ByVal descripcion As String) As String
        ' The indent is 5 columns when ancha is set, otherwise 4. The description wraps to n minus
        ' the indent, with a minimum of 1.
        Dim sangria As Integer = If(ancha, 5, 4)
        Dim partes() As String = Partir(If(descripcion, "").Trim(), Math.Max(1, n - sangria)).Split(New String() {vbCrLf}, StringSplitOptions.None)
        For i As Integer = 0 To partes.Length - 1
            ' Only the first line carries the units, cut to indent - 1 and padded. Later lines
            ' start with blank indent so the text stays aligned. With n = 20, units "2" and
            ' "Entrecot al punto con patatas", the result is "2    Entrecot al", then "     punto
            ' con", then "     patatas".
            partes(i) = If(i = 0, Recortar(If(unidades, ""), sangria - 1).PadRight(sangria), New String(" "c, sangria)) & partes(i)
        Next
        Return String.Join(vbCrLf, partes)
    End Function

    ''' <summary>La sangría de las líneas que cuelgan de un producto (extras, modificadores).</summary>
    Private Function PrefijoLinea() As String
        ' The sub-line indent is two spaces, and GetDetailPrefix and TextoTicketSangria return the
        ' same value.
        Return "  "
    End Function
    Private Function GetDetailPrefix() As String
        Return PrefijoLinea()
    End Function
    Private Function TextoTicketSangria() As String
        Return PrefijoLinea()
    End Function

    ''' <summary>Texto para la impresora: sin comillas simples que rompan la orden que lo guarda.</summary>
    Private Function Conversion_SQLstring(ByVal texto As String) As String
        ' Each single quote is doubled, so "O'Neil" becomes "O''Neil", and null becomes "".
        Return If(texto, "").Replace("'", "''")
    End Function

    ''' <summary>Los datos de la empresa que el ticket lee de su tabla se guardan tal cual.</summary>
    Private Function LimpiarTexto(ByVal texto As String) As String
        ' After Descifrar, CR and LF become spaces and the ends are trimmed, so a multi-line value
        ' prints on one line.
        Return Descifrar(texto).Replace(vbCr, " ").Replace(vbLf, " ").Trim()
    End Function

    Private Function Descifrar(ByVal texto As String) As String
        ' Null becomes "" and any other text is returned unchanged.
        Return If(texto, "")
    End Function

    ''' <summary>El código de barras de un ticket, entre los delimitadores del código 39.</summary>
    Private Function CodigoBarras(ByVal numero As String) As String
        ' For example, "1234" becomes "*1234*". The asterisks are the start and stop characters of
        ' Code 39.
        Return "*" & numero & "*"
    End Function

    ''' <summary>Un texto que no cabe en una línea de la comanda, en varias líneas de n caracteres, bajando fAlto.</summary>
    Private Sub DibujarTextoMultilinea(ByVal g As Graphics, ByVal texto As String, ByVal fuente As Font, ByVal pincel As Brush, ByVal x As Single, ByRef y As Single, ByVal altoLinea As Integer, ByVal n As Integer)
        ' y is advanced before each draw, so the first line lands one altoLinea below the incoming
        ' y. Because y is ByRef, the caller continues below the last line. With y = 100, a line
        ' height of 20 and two lines, the text is drawn at 120 and 140, and y ends at 140.
        For Each l As String In Partir(texto, n).Split(New String() {vbCrLf}, StringSplitOptions.None)
            y += altoLinea
            g.DrawString(l, fuente, pincel, x, y)
        Next
    End Sub

    ''' <summary>Las plantillas de cabecera y pie: sus variables están entre los textos ocultos, el texto queda como está.</summary>
    Private Function SustituirCampos(ByVal texto As String, ByVal idVenta As Long, ByVal decimales As Integer, ParamArray opciones() As Boolean) As String
        Return If(texto, "")
    End Function
    Private Function ReemplazarVariables(ByVal texto As String, ByVal idVenta As Long, ByVal decimales As Integer, ParamArray opciones() As Boolean) As String
        ' ReemplazarVariables and ParsearLineasDePieTickets drop their options and return
        ' SustituirCampos' result. LineasConsistentes returns its text unchanged, with null turned
        ' into "".
        Return SustituirCampos(texto, idVenta, decimales)
    End Function
    Private Function ParsearLineasDePieTickets(ByVal texto As String, ByVal idVenta As Long, ByVal decimales As Integer, ParamArray opciones() As Boolean) As String
        Return SustituirCampos(texto, idVenta, decimales)
    End Function
    Private Function LineasConsistentes(ByVal texto As String, ByVal idVenta As Long, ByVal cif As Integer, ParamArray opciones() As Boolean) As String
        Return If(texto, "")
    End Function

    ''' <summary>Un importe en letras ("CIENTO VEINTE CON 50/100 EUROS").</summary>
    Private Function EnLetras(ByVal importe As String, ByVal moneda As String) As String
        ' The sign is dropped and a decimal comma becomes a point before Val reads the number, so
        ' "120,50" is read as 120.5. The amount must carry no thousands separator, because
        ' "1.234,50" would become "1.234.50", which Val reads as 1.234.
        Dim valor As Double = Math.Abs(Val(If(importe, "").Replace(",", ".")))
        Dim entero As Long = CLng(Math.Floor(valor))
        ' The cents are the rounded fraction times 100, so 120.5 gives entero 120 and centimos 50,
        ' printed as "50".
        Dim centimos As Integer = CInt(Math.Round((valor - entero) * 100))
        ' Trim removes the trailing space when no currency is given. "120,50" with "EUROS" gives
        ' "CIENTO VEINTE CON 50/100 EUROS".
        Return (NumeroEnLetras(entero) & " CON " & centimos.ToString("00") & "/100 " & If(moneda, "")).Trim()
    End Function

    ''' <summary>
    ''' Every number from 0 to 29 has its own word here, so NumeroEnLetras looks values below 30 up
    ''' directly.
    ''' </summary>
    Private Shared ReadOnly Unidades() As String = {"CERO", "UNO", "DOS", "TRES", "CUATRO", "CINCO", "SEIS", "SIETE", "OCHO", "NUEVE", "DIEZ",
        "ONCE", "DOCE", "TRECE", "CATORCE", "QUINCE", "DIECISEIS", "DIECISIETE", "DIECIOCHO", "DIECINUEVE", "VEINTE",
        "VEINTIUNO", "VEINTIDOS", "VEINTITRES", "VEINTICUATRO", "VEINTICINCO", "VEINTISEIS", "VEINTISIETE", "VEINTIOCHO", "VEINTINUEVE"}
    ''' <summary>
    ''' Entries 0 to 2 are empty because values below 30 never reach this table.
    ''' </summary>
    Private Shared ReadOnly Decenas() As String = {"", "", "", "TREINTA", "CUARENTA", "CINCUENTA", "SESENTA", "SETENTA", "OCHENTA", "NOVENTA"}
    ''' <summary>
    ''' Index 1 is "CIENTO", used for 101 to 199. Exactly 100 is handled separately as "CIEN".
    ''' </summary>
    Private Shared ReadOnly Centenas() As String = {"", "CIENTO", "DOSCIENTOS", "TRESCIENTOS", "CUATROCIENTOS", "QUINIENTOS", "SEISCIENTOS", "SETECIENTOS", "OCHOCIENTOS", "NOVECIENTOS"}

    ''' <summary>
    ''' The function builds the text recursively by scale. For example, 45 gives "CUARENTA Y CINCO",
    ''' 120 gives "CIENTO VEINTE" and 1000 gives "MIL".
    ''' </summary>
    Private Shared Function NumeroEnLetras(ByVal n As Long) As String
        If n < 30 Then Return Unidades(CInt(n))
        If n < 100 Then Return Decenas(CInt(n \ 10)) & If(n Mod 10 > 0, " Y " & Unidades(CInt(n Mod 10)), "")
        If n = 100 Then Return "CIEN"
        If n < 1000 Then Return Centenas(CInt(n \ 100)) & If(n Mod 100 > 0, " " & NumeroEnLetras(n Mod 100), "")
        If n < 1000000 Then
            Dim miles As Long = n \ 1000
            ' The thousands count is written first, and its "UNO" is shortened to "UN". 21000
            ' gives "VEINTIUN MIL" and 101000 gives "CIENTO UN MIL".
            Return If(miles = 1, "MIL", NumeroEnLetras(miles).Replace("UNO", "UN") & " MIL") & If(n Mod 1000 > 0, " " & NumeroEnLetras(n Mod 1000), "")
        End If
        Dim millones As Long = n \ 1000000
        ' Millions follow the same pattern. 2500000 gives "DOS MILLONES QUINIENTOS MIL", and
        ' exactly one million gives "UN MILLON".
        Return If(millones = 1, "UN MILLON", NumeroEnLetras(millones).Replace("UNO", "UN") & " MILLONES") & If(n Mod 1000000 > 0, " " & NumeroEnLetras(n Mod 1000000), "")
    End Function
#End Region

#Region "Consultas de la venta y de la configuración (SQL oculto: responden como sin datos)"
    Private Function CargarSugerenciasPropina() As Boolean
        Return False
    End Function
    Private Function PonerLineaPropina() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' porcentaje is reset to 0, but texto is left as the caller passed it.
    ''' </summary>
    Private Function ObtenerConceptoPropina(ByRef porcentaje As Double, ByRef texto As String) As String
        porcentaje = 0
        Return ""
    End Function
    Private Function ObtenerPorcentajePropina(ByVal sugerencia As Integer) As Double
        Return 0
    End Function
    Private Function ClienteGenericoActivo() As Boolean
        Return False
    End Function
    Private Function ImprimirCabeceraDetalle() As Boolean
        ' Of the Boolean lookups in this region, this is the only one that answers True.
        Return True
    End Function
    Private Function ImprimirCodigoBarras() As Boolean
        Return False
    End Function
    Private Function UsaNumeracionPedido() As Boolean
        Return False
    End Function
    Private Function UsesDocumentNumbering() As Boolean
        Return UsaNumeracionPedido()
    End Function
    Private Function ImprimeUnidadesSeparadas(ByVal codArticulo As String, ByVal codSalon As String) As Boolean
        Return False
    End Function
    ''' <summary>
    ''' The three font lookups all return strImpresHosteleria, which is "Arial" unless another part
    ''' of the class changes it.
    ''' </summary>
    Private Function ObtenerNombreFuente() As String
        Return strImpresHosteleria
    End Function
    Private Function ObtenerFuenteTicket() As String
        Return strImpresHosteleria
    End Function
    Private Function obtenerFuenteCocina() As String
        Return strImpresHosteleria
    End Function
    ' Tamaños de letra en décimas de punto.
    Private Function fuente_tamano_GrupoProducto() As Integer
        Return 100
    End Function
    Private Function fuente_tamano_Detalle() As Integer
        Return 90
    End Function
    Private Function ObtenerTamanoLetraTicket() As Integer
        Return 90
    End Function
    ''' <summary>
    ''' The kitchen sizes are Single values of 10 and 8, unlike the Integer sizes of 100 and 90
    ''' above.
    ''' </summary>
    Private Function obtenerTamanyoTextoCocina() As Single
        Return 10
    End Function
    Private Function obtenerTamanyoTextoCocinaPeq() As Single
        Return 8
    End Function
    Private Function ObtenerFilasTicket() As Integer
        Return 0
    End Function
    Private Function GetPrintCount(ByVal idVenta As Long, ByVal tipoDocumento As String) As Integer
        Return 0
    End Function
    ''' <summary>
    ''' These number lookups give the sale id as text, so sale 1234 prints as "1234".
    ''' </summary>
    Private Function GetTicketCode(ByVal idVenta As Long) As String
        Return CStr(idVenta)
    End Function
    Private Function ObtenerCodigoBarras(ByVal idVenta As String) As String
        Return CStr(idVenta)
    End Function
    Private Function ObtenerNumeroDocumento(ByVal idVenta As Long) As String
        Return CStr(idVenta)
    End Function
    Private Function ObtenerNumeroFactura(ByVal idVenta As Long) As String
        Return CStr(idVenta)
    End Function
    ''' <summary>
    ''' The order number is the sale id unchanged, whatever tipoVenta holds.
    ''' </summary>
    Private Function ObtenerNumeroPedido(ByVal idVenta As Integer, ByVal tipoVenta As String) As Integer
        Return idVenta
    End Function
    Private Function obtenerIdEnvioCocina(ByVal idVenta As Long) As Integer
        ' Both envío lookups report DiferenciaEnvioElemento, which is 1 unless a reprint set
        ' another send number.
        Return DiferenciaEnvioElemento
    End Function
    Private Function obtenerIndiceEnvioCocina(ByVal idVenta As Long) As Integer
        Return DiferenciaEnvioElemento
    End Function
    Private Function obtenerCodClientexNumventa(ByVal idVenta As Long) As Long
        ' The customer, waiter and salon codes come back as -1, the same "none" value the job
        ' fields start with.
        Return -1
    End Function
    Private Function ObtenerCodCamarero(ByVal idVenta As Long) As Long
        Return -1
    End Function
    Private Function ObtenerCodSalon(ByVal idVenta As Long) As Long
        Return -1
    End Function
    Private Function ObtenerNombreSalon(ByVal idSalon As Long) As String
        ' Ignores idSalon and returns the salon name that PrepararComanda last stored.
        Return _CadenaCabecera
    End Function
    Private Function ObtenerNombreMesa(ByVal idMesa As Long) As String
        ' Ignores idMesa and returns the current _Mesa, which is the constructor's table number or
        ' the last comanda's table name.
        Return _Mesa
    End Function
    Private Function ObtenerNombreRecargoSalon(ByVal idSalon As Long) As String
        Return ""
    End Function
    Private Function ObtenerRecargoSalon(ByVal idSalon As Long) As Double
        Return 0
    End Function
    Private Function ObtenerNombreClienteXCodigo(ByVal conexion As ConexionNet, ByVal codCliente As Long) As String
        Return ""
    End Function
    Private Function ObtenerObservacionesEntrega(ByVal conexion As ConexionNet, ByVal idVenta As Long) As String
        Return ""
    End Function
    Private Function ObtenerFechaPedidosReserva(ByVal idVenta As Long) As String
        Return ""
    End Function
    Private Function ObtenerCadenaRefFechaPieCocinaImp(ByVal idVenta As Long) As String
        Return ""
    End Function
    Private Function ObtenerDatosVenta(ByVal idVenta As String) As String
        Return ""
    End Function
    Private Function DescribeLocation(ByVal idUbicacion As Integer) As String
        Return ""
    End Function
    Private Function DescribeOrderType(ByVal tipoPedido As Integer) As String
        Return ""
    End Function
    Private Sub GuardarPlatosServidos(ByVal idCocina As Long, ByVal cantidad As Double)
    End Sub
#End Region

End Class
