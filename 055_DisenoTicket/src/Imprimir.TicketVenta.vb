' Builds and prints a sales ticket through an impresionTicket object. The ticket has a header from
' the company row and an order block with date, time, salon, mesa and customer data. It then
' prints the item lines and a totals chain of subtotal, discount, recargo, tip, extra amount and
' total. After that come an optional total in words, a tax breakdown, totals in other currencies,
' a footer and a barcode. Printing runs between InicioImpresion and FinImpresion, and LineaTicket
' serves both as the current line and as a text buffer that is returned. Amounts are kept as
' formatted strings and read back with CDbl at each step, so the order of steps decides every
' printed figure. Class state such as _connection, _rightAlign, pwFuente and the currency settings
' is read or written along the way.
Imports System.IO.Ports
Imports UtilidadesNet.Impresora
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports ThoughtWorks.QRCode
Imports System.Security
Imports Resources

Partial Public Class Imprimir


    ''' <summary>
    ''' Numero is the usable character width and is reduced by font before use. idPedido selects the
    ''' order and tipoDocumento selects the tables and titles. crlf is handed to InicioImpresion.
    ''' ImprimeCodBarras, numeroTicket and logo control the optional barcode and image. letra,
    ''' subLetra and primeraLetra are not read in this body.
    ''' </summary>
    Private Function RenderTicket(ByVal Numero As Integer, ByVal idPedido As Long, ByVal decimales As Integer, _
                                  ByVal tipoDocumento As String, ByVal crlf As String, ByVal letra As String, _
                                  ByVal subLetra As String, ByVal ImprimeCodBarras As Boolean, _
                                  Optional ByVal numeroTicket As Long = -1, Optional ByVal primeraLetra As Boolean = False, _
                                  Optional ByVal logo As Image = Nothing) As String

        ' The font name and both sizes are read on every call, so configuration changes apply to
        ' the next ticket without a restart.
        pwFuente = ObtenerNombreFuente()
        QueTamFuente = Convert.ToSingle(fuente_tamano_GrupoProducto())
        ' The configured sizes are stored ten times larger: a stored 85 becomes 8.5 here, and the
        ' same applies to TamFuenteDetalle below.
        QueTamFuente /= 10
        TamFuenteDetalle = Convert.ToSingle(fuente_tamano_Detalle())
        TamFuenteDetalle /= 10

        ' The font decides how many columns are taken off the width. For example, 42 becomes 41
        ' for the matching font and 39 for any other. Every truncation, wrap and total line after
        ' this uses the reduced value.
        If pwFuente = ResourceStrings.DecodeString(14095) Then
            Numero -= 1
        Else
            Numero -= 3
        End If

        ' ElTicket receives every printed element. LineaTicket is overwritten per line and, in
        ' some branches, appended to as a plain-text copy.
        Dim ElTicket As New impresionTicket
        Dim LineaAux As String = ""
        Dim LineaTicket As String = ""

        ' This query is run again later as dsEmpresa. The first read supplies only the header
        ' texts and the order block.
        Dim ds As DataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(8460))

        Dim TablaCab As String
        Dim TablaLin As String
        Dim CampoId As String
        Dim EsTipoAlternativo As Boolean
        Dim AplicaRecargo As Boolean
        Dim ConCabecera As Boolean
        Dim MostrarSubtotal As Boolean
        Dim TextoImpuesto As String
        Dim TextoTotal As String
        Dim TextoAux1 As String
        Dim TextoAux2 As String
        Dim TotalEnLetras As Boolean
        Dim DesgloseImpuestos As Boolean
        Dim CabImpuesto1 As String
        Dim CabImpuesto2 As String
        Dim TextoPie1 As String
        Dim TextoPie2 As String
        Dim TextoPie3 As String
        Dim TextoPie4 As String
        Dim LineasFinales As Integer
        Dim ConPrefijo As Boolean
        Dim FormatoAmplio As Boolean
        Dim Espaciado As Integer
        Dim dsEmpresa As DataTableReader
        Dim Subtotal As String
        Dim ImporteExtra As String
        Dim Descuento As String
        Dim Total As String
        Dim NumDocumento As String
        Dim Recargo As String
        Dim LineasImpuestos As String
        Dim TotalIncluido As Boolean
        Dim SalonId As Long
        Dim PorcPropina As Double
        Dim TextoPropina As String
        Dim ConceptoPropina As String
        Dim ImportePropina As Double
        Dim NumLineas As Integer

        ' If the configuration row is missing, the whole header block is skipped, and so are
        ' InicioImpresion and the font setup.
        If ds.Read Then

            ' InicioImpresion must come before any write. Font name and size are set right after
            ' it, so the first header line uses the group-product size.
            ElTicket.InicioImpresion(crlf)
            ElTicket.FontName = pwFuente
            ElTicket.AsignarTamFuente(QueTamFuente)

            'Si tenemos logo a imprimir.
            If Not IsNothing(logo) Then
                ' logo_X, logo_Y and logo_uso are class fields, so position and mode come from
                ' shared state rather than from the caller.
                ElTicket.ImprimirImagen(logo, logo_X, logo_Y, logo_uso)
            End If

            ' Design 2 is selected before the header lines so that they use it.
            ElTicket.EscogerDiseno(2)

            ElTicket.Bold = True
            ElTicket.AlignCenter()
            ' The first header line is printed bold at QueTamFuente. Every following line is
            ' printed at TamFuenteDetalle. Each of these seven columns is printed only if its text
            ' is non-empty after Descifrar; a DBNull value becomes "" and is skipped.
            LineaTicket = Descifrar(IIf(IsDBNull(ds(ResourceStrings.DecodeString(5505))), "", ds(ResourceStrings.DecodeString(5505))))
            If LineaTicket <> "" Then
                ElTicket.EscribirLinea(LineaTicket)
            End If
            ElTicket.AsignarTamFuente(TamFuenteDetalle)
            ElTicket.Bold = False

            LineaTicket = Descifrar(IIf(IsDBNull(ds(ResourceStrings.DecodeString(4449))), "", ds(ResourceStrings.DecodeString(4449))))
            If LineaTicket <> "" Then
                ElTicket.EscribirLinea(LineaTicket)
            End If

            LineaTicket = Descifrar(IIf(IsDBNull(ds(ResourceStrings.DecodeString(4468))), "", ds(ResourceStrings.DecodeString(4468))))
            If LineaTicket <> "" Then
                ElTicket.EscribirLinea(LineaTicket)
            End If

            LineaTicket = Descifrar(IIf(IsDBNull(ds(ResourceStrings.DecodeString(4487))), "", ds(ResourceStrings.DecodeString(4487))))
            If LineaTicket <> "" Then
                ElTicket.EscribirLinea(LineaTicket)
            End If

            LineaTicket = Descifrar(IIf(IsDBNull(ds(ResourceStrings.DecodeString(4523))), "", ds(ResourceStrings.DecodeString(4523))))
            If LineaTicket <> "" Then
                ElTicket.EscribirLinea(LineaTicket)
            End If

            LineaTicket = Descifrar(IIf(IsDBNull(ds(ResourceStrings.DecodeString(4530))), "", ds(ResourceStrings.DecodeString(4530))))
            If LineaTicket <> "" Then
                ElTicket.EscribirLinea(LineaTicket)
            End If

            LineaTicket = Descifrar(IIf(IsDBNull(ds(ResourceStrings.DecodeString(4506))), "", ds(ResourceStrings.DecodeString(4506))))
            If LineaTicket <> "" Then
                ElTicket.EscribirLinea(LineaTicket)
            End If

            LineaTicket = Descifrar(IIf(IsDBNull(ds(ResourceStrings.DecodeString(4537))), "", ds(ResourceStrings.DecodeString(4537))))
            If LineaTicket <> "" Then
                ElTicket.EscribirLinea(LineaTicket)
            End If

            ' These defaults apply when there is no order or the order row is not found: the
            ' current date and time, and the default mesa and client texts.
            Dim fechatexto As String = Date.Now.ToString(ResourceStrings.DecodeString(29732))
            Dim horatexto As String = Date.Now.ToString(ResourceStrings.DecodeString(29721))
            Dim desmesa As String = ResourceStrings.DecodeString(29765)
            Dim DatoCliente1 As String = ResourceStrings.DecodeString(29792)
            Dim DatoCliente2 As String = ResourceStrings.DecodeString(29835)
            Dim DatoCliente3 As String = ResourceStrings.DecodeString(22499)
            Dim DatoCliente4 As String = ResourceStrings.DecodeString(29856)
            Dim DatoCliente5 As String = ResourceStrings.DecodeString(29931)
            Dim ConCliente As Boolean = False
            Dim ClienteGenerico As Boolean = False
            Dim salon As Integer
            Dim nombreSalon As String = ""
            Dim mesa As Integer
            Dim nombreMesa As String = ""
            Dim TituloDoc As String

            ' The order block needs idPedido > 0, while the item lines further down use idPedido >
            ' -1. With idPedido = 0, lines may print but date, salon and client stay at their
            ' defaults.
            If idPedido > 0 Then

                ' The order query is built by splicing tipoDocumento between fixed fragments
                ' several times, so tipoDocumento must be a valid name fragment for that query.
                Dim sqlPedido As String = ResourceStrings.DecodeString(29984) & tipoDocumento & ResourceStrings.DecodeString(29999) & tipoDocumento &
                    ResourceStrings.DecodeString(30032) & tipoDocumento & ResourceStrings.DecodeString(30063) & tipoDocumento &
                    ResourceStrings.DecodeString(30131) & tipoDocumento & ResourceStrings.DecodeString(30166) & tipoDocumento &
                    ResourceStrings.DecodeString(30241) & tipoDocumento & ResourceStrings.DecodeString(36965) & tipoDocumento &
                    ResourceStrings.DecodeString(31322) & tipoDocumento & ResourceStrings.DecodeString(31369) & tipoDocumento &
                    ResourceStrings.DecodeString(31462) & tipoDocumento & ResourceStrings.DecodeString(31505) & CStr(idPedido)

                Dim dsPedido As DataTableReader = _connection.ConsultaBD_DataTableReader(sqlPedido)
                If dsPedido.Read Then

                    ' A DBNull date is formatted as an empty string, so the printed date is blank
                    ' rather than today's date. A missing time keeps the current time set above.
                    fechatexto = Format(IIf(IsDBNull(dsPedido(ResourceStrings.DecodeString(31583))), "", dsPedido(ResourceStrings.DecodeString(31583))), ResourceStrings.DecodeString(37545))
                    If Not IsDBNull(dsPedido(ResourceStrings.DecodeString(31615))) Then
                        horatexto = Format(dsPedido(ResourceStrings.DecodeString(31615)), ResourceStrings.DecodeString(29721))
                    End If

                    ' A DBNull salon or mesa becomes -1. A name is looked up only for positive
                    ' ids, so nombreSalon and nombreMesa stay empty otherwise.
                    salon = IIf(IsDBNull(dsPedido(ResourceStrings.DecodeString(31624))), -1, dsPedido(ResourceStrings.DecodeString(31624)))
                    If salon > 0 Then nombreSalon = ObtenerNombreSalon(salon)
                    mesa = IIf(IsDBNull(dsPedido(ResourceStrings.DecodeString(31645))), -1, dsPedido(ResourceStrings.DecodeString(31645)))
                    If mesa > 0 Then nombreMesa = ObtenerNombreMesa(mesa)

                    ' When the tested count is positive, desmesa takes the order's own text.
                    ' Otherwise it takes a fixed label.
                    desmesa = IIf(dsPedido(ResourceStrings.DecodeString(5712)) > 0, dsPedido(ResourceStrings.DecodeString(31654)), ResourceStrings.DecodeString(31677))

                    ' A client id of -1 counts as the generic client only while
                    ' ClienteGenericoActivo() is true. Otherwise only a positive id prints
                    ' customer data, and 0 or a disabled generic client prints none. The generic
                    ' branch uses fallback texts for missing name and second field.
                    If ClienteGenericoActivo() And dsPedido(ResourceStrings.DecodeString(5729)) = -1 Then
                        ClienteGenerico = True
                        DatoCliente1 = IIf(IsDBNull(dsPedido(ResourceStrings.DecodeString(31694))), ResourceStrings.DecodeString(31715), dsPedido(ResourceStrings.DecodeString(31694)))
                        DatoCliente2 = IIf(IsDBNull(dsPedido(ResourceStrings.DecodeString(17410))), ResourceStrings.DecodeString(31748), dsPedido(ResourceStrings.DecodeString(17410)))
                        DatoCliente3 = IIf(IsDBNull(dsPedido(ResourceStrings.DecodeString(17314))), "", dsPedido(ResourceStrings.DecodeString(17314)))
                        DatoCliente4 = IIf(IsDBNull(dsPedido(ResourceStrings.DecodeString(4449))), "", dsPedido(ResourceStrings.DecodeString(4449)))
                        DatoCliente5 = IIf(IsDBNull(dsPedido(ResourceStrings.DecodeString(17483))), "", dsPedido(ResourceStrings.DecodeString(17483)))
                    ElseIf dsPedido(ResourceStrings.DecodeString(5729)) > 0 Then
                        ConCliente = True
                        DatoCliente1 = IIf(IsDBNull(dsPedido(ResourceStrings.DecodeString(31694))), ResourceStrings.DecodeString(31775), dsPedido(ResourceStrings.DecodeString(31694)))
                        DatoCliente2 = IIf(IsDBNull(dsPedido(ResourceStrings.DecodeString(17410))), "", dsPedido(ResourceStrings.DecodeString(17410)))
                        DatoCliente3 = IIf(IsDBNull(dsPedido(ResourceStrings.DecodeString(17314))), "", dsPedido(ResourceStrings.DecodeString(17314)))
                        DatoCliente4 = IIf(IsDBNull(dsPedido(ResourceStrings.DecodeString(4449))), "", dsPedido(ResourceStrings.DecodeString(4449)))
                        DatoCliente5 = IIf(IsDBNull(dsPedido(ResourceStrings.DecodeString(17483))), "", dsPedido(ResourceStrings.DecodeString(17483)))
                    End If

                End If
            End If

            ' The title from the configuration row is replaced for four document types. The
            ' comparison lower-cases tipoDocumento, so any casing matches here.
            TituloDoc = IIf(IsDBNull(ds(ResourceStrings.DecodeString(5693))), "", ds(ResourceStrings.DecodeString(5693)))
            If LCase(tipoDocumento) = ResourceStrings.DecodeString(31875) Then
                TituloDoc = ResourceStrings.DecodeString(31908)
            ElseIf LCase(tipoDocumento) = ResourceStrings.DecodeString(31925) Then
                TituloDoc = ResourceStrings.DecodeString(37562)
            ElseIf LCase(tipoDocumento) = ResourceStrings.DecodeString(26852) Then
                TituloDoc = IIf(UsarTituloAlternativo, ResourceStrings.DecodeString(31979), ResourceStrings.DecodeString(31994))
            ElseIf LCase(tipoDocumento) = ResourceStrings.DecodeString(32009) Then
                TituloDoc = ResourceStrings.DecodeString(32052)
            End If

            ' The title and date block is left-aligned and not bold, whatever state the header
            ' lines left behind.
            ElTicket.AlignLeft()
            ElTicket.Bold = False
            ElTicket.IrTabs(1)

            ' With order numbering enabled, the series value 1 to 4 picks the title. Any other
            ' value keeps TituloDoc. Title with number and the date then go on separate lines.
            If UsaNumeracionPedido() Then
                Dim dsNumero As DataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(32073) & CStr(idPedido))
                If dsNumero.Read Then
                    If Not IsDBNull(dsNumero(ResourceStrings.DecodeString(32172))) Then
                        Select Case dsNumero(ResourceStrings.DecodeString(32172))
                            Case 1
                                TituloDoc = ResourceStrings.DecodeString(32181)
                            Case 2
                                TituloDoc = ResourceStrings.DecodeString(32212)
                            Case 3
                                TituloDoc = ResourceStrings.DecodeString(32241)
                            Case 4
                                TituloDoc = ResourceStrings.DecodeString(32272)
                        End Select
                    End If
                    ' If the numbering table has no number, idPedido is printed in its place.
                    Dim numeroTexto As String = IIf(IsDBNull(dsNumero(ResourceStrings.DecodeString(32291))), idPedido, dsNumero(ResourceStrings.DecodeString(32291)))
                    LineaTicket = Descifrar(TituloDoc & numeroTexto)
                    ElTicket.EscribirLinea(LineaTicket)
                    LineaTicket = Descifrar(ResourceStrings.DecodeString(32298) & fechatexto)
                    ElTicket.EscribirLinea(LineaTicket)
                Else
                    ' If no numbering row exists, title and id are written without a line break.
                    ' IrColum(50) then places the date on the same printed line.
                    LineaTicket = Descifrar(TituloDoc & CStr(idPedido))
                    ElTicket.EscribirLetras(LineaTicket)
                    ElTicket.IrColum(50)
                    LineaTicket = Descifrar(fechatexto)
                    ElTicket.EscribirLetras(LineaTicket)
                End If
                dsNumero.Close()
            Else
                LineaTicket = Descifrar(TituloDoc & CStr(idPedido))
                ElTicket.EscribirLetras(LineaTicket)
                ElTicket.IrColum(50)
                LineaTicket = Descifrar(fechatexto)
                ElTicket.EscribirLetras(LineaTicket)
            End If

            ' EscribirLinea("") ends the pending title/date line before the mesa and time line is
            ' written.
            ElTicket.EscribirLinea("")
            ' The row's prefix, desmesa, the separator text and the time are joined into one line.
            LineaTicket = Descifrar(IIf(IsDBNull(ds(ResourceStrings.DecodeString(32311))), "", ds(ResourceStrings.DecodeString(32311))) & desmesa & ResourceStrings.DecodeString(28706) & horatexto)
            ElTicket.EscribirLinea(LineaTicket)

            ' The salon line is printed only when a salon name was found. The mesa part is
            ' appended only when a mesa name exists too.
            If nombreSalon.Length > 0 Then
                LineaTicket = Descifrar(nombreSalon & ResourceStrings.DecodeString(28706) & IIf(nombreMesa.Length > 0, ResourceStrings.DecodeString(32845) & nombreMesa, ""))
                ElTicket.EscribirLinea(LineaTicket)
            End If

            ' Customer lines are cut to Numero characters so they never wrap. The address line
            ' goes to Escribirdireccion uncut, leaving the wrapping to that method.
            If ConCliente Then
                Dim lineaCliente1 As String = IIf(IsDBNull(ds(ResourceStrings.DecodeString(2523))), "", ds(ResourceStrings.DecodeString(2523))) & DatoCliente1
                ' Example: with Numero 39, a 45-character label plus name keeps its first 39
                ' characters.
                If lineaCliente1.Length > Numero Then lineaCliente1 = lineaCliente1.Substring(0, Numero)
                LineaTicket = Descifrar(lineaCliente1)
                ElTicket.EscribirLinea(LineaTicket)

                ' The second line joins two labelled values, the second field and the third field,
                ' with a fixed separator between them before truncation.
                Dim lineaCliente2 As String = IIf(IsDBNull(ds(ResourceStrings.DecodeString(32860))), "", ds(ResourceStrings.DecodeString(32860))) & DatoCliente2 &
                    ResourceStrings.DecodeString(32881) & IIf(IsDBNull(ds(ResourceStrings.DecodeString(8509))), "", ds(ResourceStrings.DecodeString(8509))) & DatoCliente3
                If lineaCliente2.Length > Numero Then lineaCliente2 = lineaCliente2.Substring(0, Numero)
                ElTicket.IrTabs(1)
                LineaTicket = Descifrar(lineaCliente2)
                ElTicket.EscribirLinea(LineaTicket)

                Dim lineaCliente3 As String = IIf(IsDBNull(ds(ResourceStrings.DecodeString(32888))), "", ds(ResourceStrings.DecodeString(32888))) & DatoCliente4
                LineaTicket = Descifrar(lineaCliente3)
                ElTicket.Escribirdireccion(LineaTicket)

                Dim lineaCliente4 As String = IIf(IsDBNull(ds(ResourceStrings.DecodeString(32909))), "", ds(ResourceStrings.DecodeString(32909))) & DatoCliente5
                If lineaCliente4.Length > Numero Then lineaCliente4 = lineaCliente4.Substring(0, Numero)
                LineaTicket = Descifrar(lineaCliente4)
                ElTicket.EscribirLinea(LineaTicket)
            ElseIf ClienteGenerico Then
                ' The generic client prints only the name and second-field lines. Address and last
                ' field are not printed for it.
                Dim lineaCliente1 As String = IIf(IsDBNull(ds(ResourceStrings.DecodeString(2523))), "", ds(ResourceStrings.DecodeString(2523))) & DatoCliente1
                If lineaCliente1.Length > Numero Then lineaCliente1 = lineaCliente1.Substring(0, Numero)
                LineaTicket = Descifrar(lineaCliente1)
                ElTicket.EscribirLinea(LineaTicket)

                Dim lineaCliente2 As String = IIf(IsDBNull(ds(ResourceStrings.DecodeString(32860))), "", ds(ResourceStrings.DecodeString(32860))) & DatoCliente2
                If lineaCliente2.Length > Numero Then lineaCliente2 = lineaCliente2.Substring(0, Numero)
                ElTicket.IrTabs(1)
                LineaTicket = Descifrar(lineaCliente2)
                ElTicket.EscribirLinea(LineaTicket)
            End If

            ' The reader is closed only inside this branch, after the header block has finished
            ' reading it.
            ElTicket.FeedPaper(1)
            ds.Close()
        End If

        ' The default header table, line table and key column are used unless tipoDocumento
        ' matches one of the four types below. EsTipoAlternativo is set but not read later in this
        ' method.
        TablaCab = ResourceStrings.DecodeString(26791)
        TablaLin = ResourceStrings.DecodeString(32942)
        CampoId = ResourceStrings.DecodeString(32973)
        EsTipoAlternativo = False
        AplicaRecargo = False

        ' Unlike the title selection, tipoDocumento is compared here without LCase. It must match
        ' the resource text exactly, or the default tables are used while the title may still
        ' change.
        If tipoDocumento = ResourceStrings.DecodeString(31925) Then
            TablaCab = ResourceStrings.DecodeString(31925)
            TablaLin = ResourceStrings.DecodeString(32996)
            CampoId = ResourceStrings.DecodeString(33023)
            EsTipoAlternativo = True
        ElseIf tipoDocumento = ResourceStrings.DecodeString(31875) Then
            TablaCab = ResourceStrings.DecodeString(31875)
            TablaLin = ResourceStrings.DecodeString(33042)
            CampoId = ResourceStrings.DecodeString(33073)
        ElseIf tipoDocumento = ResourceStrings.DecodeString(26852) Then
            TablaCab = ResourceStrings.DecodeString(26852)
            TablaLin = ResourceStrings.DecodeString(33096)
            CampoId = ResourceStrings.DecodeString(33073)
        ElseIf tipoDocumento = ResourceStrings.DecodeString(32009) Then
            TablaCab = ResourceStrings.DecodeString(32009)
            TablaLin = ResourceStrings.DecodeString(33125)
            CampoId = ResourceStrings.DecodeString(33073)
            ' Only this document type sets AplicaRecargo. That turns on the salon surcharge,
            ' prevents Recargo from being added to Total twice, and enables the tip placeholder
            ' line.
            AplicaRecargo = True
        End If

        ' LineaTicket starts the text buffer with a fixed resource text. The print branches below
        ' overwrite it, so it survives only when the lines that follow append to it.
        LineaTicket = ResourceStrings.DecodeString(33166)
        ConCabecera = False
        MostrarSubtotal = False
        TextoImpuesto = ""
        TextoTotal = ""
        TextoAux1 = ""
        TextoAux2 = ""
        TotalEnLetras = False
        DesgloseImpuestos = False
        CabImpuesto1 = ""
        CabImpuesto2 = ""
        TextoPie1 = ""
        TextoPie2 = ""
        TextoPie3 = ""
        TextoPie4 = ""
        LineasFinales = 0
        ConPrefijo = False
        FormatoAmplio = False
        ' _rightAlign is a class field reset here. It may only turn true from the configuration
        ' row below and then affects every detail line.
        _rightAlign = False
        Espaciado = 2

        ' The same configuration query is repeated so the layout flags, footer texts and column
        ' titles are read from a fresh reader. The first one is already closed.
        dsEmpresa = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(8460))
        If dsEmpresa.Read Then
            ConCabecera = dsEmpresa(ResourceStrings.DecodeString(33173))
            MostrarSubtotal = dsEmpresa(ResourceStrings.DecodeString(33192))
            TextoImpuesto = dsEmpresa(ResourceStrings.DecodeString(6134))
            TextoTotal = dsEmpresa(ResourceStrings.DecodeString(33223))
            TextoAux1 = dsEmpresa(ResourceStrings.DecodeString(18893))
            TextoAux2 = dsEmpresa(ResourceStrings.DecodeString(6089))
            TotalEnLetras = dsEmpresa(ResourceStrings.DecodeString(33244))
            ' The stored flag is compared with -1, the numeric form of True. Right alignment also
            ' needs at least 32 usable columns after the font reduction, so narrow paper always
            ' stays left-aligned.
            If dsEmpresa(ResourceStrings.DecodeString(5819)) = -1 And Numero >= 32 Then _rightAlign = True
            DesgloseImpuestos = dsEmpresa(ResourceStrings.DecodeString(33281))
            CabImpuesto1 = dsEmpresa(ResourceStrings.DecodeString(6102))
            CabImpuesto2 = dsEmpresa(ResourceStrings.DecodeString(6125))
            TextoPie1 = dsEmpresa(ResourceStrings.DecodeString(33316))
            TextoPie3 = dsEmpresa(ResourceStrings.DecodeString(33335))
            TextoPie2 = dsEmpresa(ResourceStrings.DecodeString(33350))
            TextoPie4 = dsEmpresa(ResourceStrings.DecodeString(33387))
            LineasFinales = dsEmpresa(ResourceStrings.DecodeString(33418))
            ConPrefijo = dsEmpresa(ResourceStrings.DecodeString(5597))
            FormatoAmplio = dsEmpresa(ResourceStrings.DecodeString(5642))

            ' The column header line is laid out by FormatoLineaDetalle with the configured
            ' captions, in the same layout as the item lines. The description caption gets the
            ' separator text in front.
            LineaTicket = FormatoLineaDetalle(FormatoAmplio, Numero, dsEmpresa(ResourceStrings.DecodeString(5983)),
                                              ResourceStrings.DecodeString(28706) & dsEmpresa(ResourceStrings.DecodeString(6000)),
                                              dsEmpresa(ResourceStrings.DecodeString(33449)), dsEmpresa(ResourceStrings.DecodeString(6042)), _rightAlign)
            ElTicket.Bold = True
            ElTicket.IrTabs(1)
            ElTicket.EscribirLetras(LineaTicket)
            ElTicket.Bold = False
            ElTicket.EscribirLinea("")
            ElTicket.DrawLine()
            dsEmpresa.Close()
        End If

        ' These are the totals used when there are no order totals. Subtotal and Total start from
        ' the same resource text and are later parsed with CDbl.
        Subtotal = ResourceStrings.DecodeString(33468)
        ImporteExtra = ResourceStrings.DecodeString(33487)
        Descuento = ""
        Total = ResourceStrings.DecodeString(33468)
        NumDocumento = ResourceStrings.DecodeString(33500)
        Recargo = ""
        LineasImpuestos = ""
        TotalIncluido = True
        SalonId = -1

        ' Any idPedido of 0 or more loads item lines and totals. A negative id prints a single
        ' sample line instead.
        If idPedido > -1 Then
            NumDocumento = ObtenerNumeroDocumento(idPedido)

            ' The line query joins TablaLin and TablaCab on CampoId and filters by idPedido, so
            ' the table choice made above decides which rows appear.
            Dim sqlLineas As String = ResourceStrings.DecodeString(33515) & TablaLin & ResourceStrings.DecodeString(33544) & TablaLin &
                ResourceStrings.DecodeString(33567) & TablaLin & ResourceStrings.DecodeString(33789) & TablaCab &
                ResourceStrings.DecodeString(33814) & TablaLin & ResourceStrings.DecodeString(315) & CampoId &
                ResourceStrings.DecodeString(33823) & TablaCab & ResourceStrings.DecodeString(33830) & CampoId &
                ResourceStrings.DecodeString(33823) & CStr(idPedido)

            ds = _connection.ConsultaBD_DataTableReader(sqlLineas)
            While ds.Read
                ' Price and amount are read as Double and formatted to the caller's decimales,
                ' whatever the stored precision.
                Dim importe As Double = ds(ResourceStrings.DecodeString(33911))
                Dim precio As Double = ds(ResourceStrings.DecodeString(33924))
                Dim descripcion As String = ds(ResourceStrings.DecodeString(6000))
                ' With ConPrefijo, the article name is placed before the description with a
                ' separator. An empty article name leaves the description unchanged and adds no
                ' separator.
                If ConPrefijo Then
                    Dim prefijo As String = ObtenerNombreArticulo(CLng(ds(ResourceStrings.DecodeString(26500))))
                    descripcion = IIf(prefijo.Length > 0, prefijo & ResourceStrings.DecodeString(33953), "") & descripcion
                End If
                ' Each item is written, then ended with EscribirLinea(""), because EscribirLetras
                ' does not break the line itself.
                LineaTicket = FormatoLineaDetalle(FormatoAmplio, Numero, ds(ResourceStrings.DecodeString(33894)), descripcion,
                                                  FormatNumber(precio, decimales), FormatNumber(importe, decimales), _rightAlign)
                ElTicket.IrTabs(1)
                ElTicket.EscribirLetras(LineaTicket)
                ElTicket.EscribirLinea("")
            End While

            ' SalonId comes from the totals row and stays -1 when the row or the field is missing.
            ' ObtenerRecargoSalon later receives that value.
            Dim dsTotales As DataTableReader = _connection.ConsultaBD_DataTableReader(ResourceStrings.DecodeString(33977) & TablaCab & ResourceStrings.DecodeString(34006) & CStr(idPedido))
            If dsTotales.Read Then
                SalonId = IIf(IsDBNull(dsTotales(ResourceStrings.DecodeString(31624))), -1, dsTotales(ResourceStrings.DecodeString(31624)))
                Total = FormatNumber(dsTotales(ResourceStrings.DecodeString(6042)), decimales)
                ' When the included flag is False, the extra amount is added to Total and
                ' TotalIncluido turns false. Example: stored total 100 and extra 20 give Total
                ' 120, while Subtotal stays 100.
                If dsTotales(ResourceStrings.DecodeString(34071)) = False Then
                    ImporteExtra = dsTotales(ResourceStrings.DecodeString(33960))
                    Total = FormatNumber(dsTotales(ResourceStrings.DecodeString(6042)) + ImporteExtra, decimales)
                    TotalIncluido = False
                    MostrarSubtotal = True
                End If
                ' Subtotal is rebuilt from the stored total: discount is added back and surcharge
                ' removed. Example: total 90, discount 10, surcharge 5 gives Subtotal 95.
                Subtotal = FormatNumber(dsTotales(ResourceStrings.DecodeString(6042)), decimales)
                ' Any non-zero discount or surcharge forces the subtotal line, so the adjustments
                ' have a base to be read against.
                If dsTotales(ResourceStrings.DecodeString(34104)) <> 0 Then
                    MostrarSubtotal = True
                    Descuento = FormatNumber(dsTotales(ResourceStrings.DecodeString(34104)), decimales)
                    Subtotal = FormatNumber(dsTotales(ResourceStrings.DecodeString(6042)) + dsTotales(ResourceStrings.DecodeString(34104)), decimales)
                End If
                If dsTotales(ResourceStrings.DecodeString(34123)) <> 0 Then
                    MostrarSubtotal = True
                    Recargo = FormatNumber(dsTotales(ResourceStrings.DecodeString(34123)), decimales)
                    Subtotal = FormatNumber(dsTotales(ResourceStrings.DecodeString(6042)) + dsTotales(ResourceStrings.DecodeString(34104)) - dsTotales(ResourceStrings.DecodeString(34123)), decimales)
                End If
            End If
        Else
            ' With no order, the header caption changes with ConPrefijo, and the line closes with
            ' the same terminator used for every text line.
            Dim textoCab As String = ResourceStrings.DecodeString(7392)
            If ConPrefijo Then textoCab = ResourceStrings.DecodeString(7238)
            LineaTicket = FormatoLineaSinPedido(FormatoAmplio, Numero, ResourceStrings.DecodeString(34138), textoCab,
                                                ResourceStrings.DecodeString(34143), ResourceStrings.DecodeString(33468), _rightAlign) & ResourceStrings.DecodeString(23585)
            ElTicket.EscribirLetras(LineaTicket)
            ElTicket.EscribirLinea("")
        End If

        ElTicket.DrawLine()

        ' PorcPropina is 0 on entry to this step. The tip is applied only if
        ' ObtenerConceptoPropina returns a non-empty concept and PorcPropina is positive
        ' afterwards.
        TextoPropina = ResourceStrings.DecodeString(34160)
        ImportePropina = 0
        ConceptoPropina = ResourceStrings.DecodeString(25789)
        ConceptoPropina = ObtenerConceptoPropina(PorcPropina, TextoPropina)
        If Len(ConceptoPropina) > 0 And PorcPropina > 0 Then
            ' The tip is a percentage of Subtotal, not of Total. Example: Subtotal 95 at 10% gives
            ' 9.5, which is added to Total. Tax breakdown is then turned off for this ticket.
            ImportePropina = CDbl(Subtotal) * (PorcPropina / 100)
            Total = FormatNumber(ImportePropina + CDbl(Total), decimales)
            MostrarSubtotal = True
            DesgloseImpuestos = False
        End If

        If AplicaRecargo Then
            Dim porcRecargo As Double = 0
            Dim importeRecargo As Double = 0
            ' The surcharge percentage depends on SalonId. It is applied to Subtotal and,
            ' separately, to the extra amount.
            porcRecargo = ObtenerRecargoSalon(SalonId)
            If porcRecargo > 0 Then
                ' Example: Subtotal 100, extra 20, rate 10%. Recargo becomes 10 and recargoExtra
                ' 2. With TotalIncluido false, Total goes from 120 to 132 and ImporteExtra becomes
                ' 22.
                Dim recargoExtra As Double = CDbl(ImporteExtra) * (porcRecargo / 100)
                importeRecargo = CDbl(Subtotal) * (porcRecargo / 100)
                Recargo = FormatNumber(importeRecargo, decimales)
                ' This overwrites any surcharge read from the totals row. Recargo now holds only
                ' the salon amount.
                If TotalIncluido Then
                    Total = FormatNumber(CDbl(Recargo) + CDbl(Total), decimales)
                Else
                    Total = FormatNumber(CDbl(Recargo) + CDbl(Total) + recargoExtra, decimales)
                    ImporteExtra = FormatNumber(CDbl(ImporteExtra) + recargoExtra, decimales)
                End If
                MostrarSubtotal = True
            End If
        End If

        ' The breakdown lines print in a fixed order: subtotal, discount, surcharge, tip, extra.
        ' Each line is padded by AjustarLinea to Numero and ended with an empty EscribirLinea.
        If MostrarSubtotal Then
            ElTicket.IrTabs(1)
            LineaAux = LineaTotal(Subtotal, ResourceStrings.DecodeString(23928))
            LineaTicket = AjustarLinea(LineaAux, Numero)
            ElTicket.EscribirLetras(LineaTicket)
            ElTicket.EscribirLinea("")
        End If

        If Descuento.Length > 0 Then
            ElTicket.IrTabs(1)
            ' The discount is stored positive and negated only for display. Example: "10.00"
            ' prints as -10.
            LineaAux = LineaTotal(CStr(-CDbl(Descuento)), ResourceStrings.DecodeString(34169))
            LineaTicket = AjustarLinea(LineaAux, Numero)
            ElTicket.EscribirLetras(LineaTicket)
            ElTicket.EscribirLinea("")
        End If

        If Recargo.Length > 0 Then
            ElTicket.IrTabs(1)
            LineaAux = LineaTotal(Recargo, ResourceStrings.DecodeString(19838))
            LineaTicket = AjustarLinea(LineaAux, Numero)
            ElTicket.EscribirLetras(LineaTicket)
            ElTicket.EscribirLinea("")
        End If

        ' The tip line shows ConceptoPropina as its label, so it appears only when the tip step
        ' above produced an amount.
        If ImportePropina > 0 Then
            ElTicket.IrTabs(1)
            LineaAux = LineaTotal(FormatNumber(ImportePropina, decimales), ConceptoPropina)
            LineaTicket = AjustarLinea(LineaAux, Numero)
            ElTicket.EscribirLetras(LineaTicket)
            ElTicket.EscribirLinea("")
        End If

        ' The extra amount is printed only when it was not included in the stored total.
        ' TotalIncluido false always sets MostrarSubtotal, so the first condition holds in that
        ' case.
        If MostrarSubtotal And Not TotalIncluido Then
            ElTicket.IrTabs(1)
            LineaAux = LineaTotal(FormatNumber(ImporteExtra, decimales), ResourceStrings.DecodeString(34188))
            LineaTicket = AjustarLinea(LineaAux, Numero)
            ElTicket.EscribirLetras(LineaTicket)
            ElTicket.EscribirLinea("")
        End If

        ' Discount is taken off Total here. Recargo is added only outside AplicaRecargo, because
        ' that branch already put it into Total. The result is plain CStr text, not FormatNumber
        ' output.
        If Descuento.Length > 0 Then Total = CStr(CDbl(Total) - CDbl(Descuento))
        If Not AplicaRecargo Then
            If Recargo.Length > 0 Then Total = CStr(CDbl(Total) + CDbl(Recargo))
        End If

        ' The final total prints bold with the configured label TextoTotal, followed by two blank
        ' lines.
        ElTicket.IrTabs(1)
        ElTicket.Bold = True
        LineaAux = LineaTotal(Total, TextoTotal)
        LineaTicket = AjustarLinea(LineaAux, Numero)
        ElTicket.EscribirLetras(LineaTicket)
        ElTicket.Bold = False
        ElTicket.EscribirLinea("")
        ElTicket.EscribirLinea("")

        ' With AplicaRecargo and PonerLineaPropina(), a fixed line is printed. It uses the same
        ' text that ConceptoPropina is set to before ObtenerConceptoPropina is called.
        If AplicaRecargo Then
            If PonerLineaPropina() Then
                ElTicket.EscribirLinea("")
                ElTicket.IrTabs(1)
                LineaAux = LineaTotal(ResourceStrings.DecodeString(34205), ResourceStrings.DecodeString(25789))
                LineaTicket = AjustarLinea(LineaAux, Numero)
                ElTicket.EscribirLetras(LineaTicket)
                ElTicket.EscribirLinea("")
            End If
        End If

        ' The total in words is appended to the text buffer marker and then printed. The printed
        ' text is LineaAux after PartirTexto wraps it to Numero. The AlinearTexto result goes only
        ' into LineaTicket.
        If TotalEnLetras Then
            LineaTicket &= ResourceStrings.DecodeString(33166)
            Dim totalTexto As String = FormatNumber(Total, decimales)
            ' The first Replace removes every occurrence of one resource text. The second turns
            ' another into that first text, so the number reaches EnLetras with one fixed
            ' separator form.
            totalTexto = Replace(totalTexto, ResourceStrings.DecodeString(315), "")
            totalTexto = Replace(totalTexto, ResourceStrings.DecodeString(10646), ResourceStrings.DecodeString(315))
            LineaAux = EnLetras(totalTexto, pwMoneda)
            LineaAux = PartirTexto(Numero, LineaAux)
            LineaTicket = AlinearTexto(LineaAux, Numero, False, HorizontalAlignment.Left)
            ElTicket.EscribirLinea(LineaAux)
        End If

        ' The tax breakdown prints a header, one row per tax, and a closing line. Text copies of
        ' the separator and header are also added to LineaTicket.
        If DesgloseImpuestos Then
            LineaTicket = LineaTicket & LineaSeparadora(Numero) & ResourceStrings.DecodeString(23585)
            LineaTicket = LineaTicket & FormatTicketLine(Numero, CabImpuesto1, CabImpuesto2, TextoImpuesto) & ResourceStrings.DecodeString(23585)
            ElTicket.FeedPaper(1)
            ElTicket.CabeceraImpuestos(CabImpuesto1, CabImpuesto2, TextoImpuesto)

            ' Without an order, a single sample tax row made of fixed texts is printed.
            If idPedido = -1 Then
                LineasImpuestos = FormatTicketLine(Numero, ResourceStrings.DecodeString(19233), ResourceStrings.DecodeString(19201), ResourceStrings.DecodeString(34260)) & ResourceStrings.DecodeString(23585)
                ElTicket.DetalleImpuestos(ResourceStrings.DecodeString(19233), ResourceStrings.DecodeString(19201), ResourceStrings.DecodeString(34260))
            Else
                ' The tax query uses the same table choice and join as the item lines, with a
                ' further fixed clause at the end.
                Dim sqlImpuestos As String = ResourceStrings.DecodeString(34271) & TablaLin & ResourceStrings.DecodeString(34322) & TablaLin &
                    ResourceStrings.DecodeString(34431) & TablaLin & ResourceStrings.DecodeString(34502) & TablaLin &
                    ResourceStrings.DecodeString(33789) & TablaCab & ResourceStrings.DecodeString(33814) & TablaLin &
                    ResourceStrings.DecodeString(315) & CampoId & ResourceStrings.DecodeString(34605) & TablaCab &
                    ResourceStrings.DecodeString(34608) & TablaLin & ResourceStrings.DecodeString(315) & CampoId &
                    ResourceStrings.DecodeString(33823) & CStr(idPedido) & ResourceStrings.DecodeString(34637)

                Dim dsImpuestos As DataTableReader = _connection.ConsultaBD_DataTableReader(sqlImpuestos)
                While dsImpuestos.Read
                    Dim cuota As Double = dsImpuestos(ResourceStrings.DecodeString(34777))
                    Dim baseImponible As Double
                    ' When the flag field is 0, the base is amount plus one field minus another.
                    ' Otherwise the tax quota is also removed from the base, as the amount already
                    ' contains it.
                    If dsImpuestos(ResourceStrings.DecodeString(34071)) = 0 Then
                        baseImponible = dsImpuestos(ResourceStrings.DecodeString(6042)) + dsImpuestos(ResourceStrings.DecodeString(34802)) - dsImpuestos(ResourceStrings.DecodeString(34827))
                    Else
                        baseImponible = dsImpuestos(ResourceStrings.DecodeString(6042)) + dsImpuestos(ResourceStrings.DecodeString(34802)) - dsImpuestos(ResourceStrings.DecodeString(34827)) - cuota
                    End If
                    baseImponible = 100 * baseImponible / 100
                    ' Assigning the FormatNumber text back to a Double rounds the base to
                    ' decimales. For example, 12.345 with 2 decimals becomes 12.35.
                    baseImponible = FormatNumber(baseImponible, decimales)
                    ' Rows whose rounded base is zero are not printed.
                    If Not baseImponible = 0 Then
                        LineasImpuestos = LineasImpuestos & FormatTicketLine(Numero, dsImpuestos(ResourceStrings.DecodeString(34856)) & ResourceStrings.DecodeString(15292),
                                                                           FormatNumber(baseImponible, decimales), FormatNumber(cuota, decimales)) & ResourceStrings.DecodeString(23585)
                        ElTicket.DetalleImpuestos(dsImpuestos(ResourceStrings.DecodeString(34856)) & ResourceStrings.DecodeString(15292),
                                                  FormatNumber(baseImponible, decimales), FormatNumber(cuota, decimales))
                    End If
                End While
            End If

            ElTicket.DrawLine()
        End If

        ' Each extra currency total divides the final Total by its rate and prints it bold. It
        ' then runs a fixed write statement through GrabacionBD, whose result is not read.
        If MostrarTotalDolar Then
            ElTicket.EscribirLinea("")
            ElTicket.IrTabs(1)
            ElTicket.Bold = True
            Dim totalDolar As Double = FormatNumber(CDbl(Total) / valorDolar, decimales)
            LineaAux = LineaTotal(CStr(totalDolar), ResourceStrings.DecodeString(34881))
            LineaTicket = AjustarLinea(LineaAux, Numero)
            ElTicket.EscribirLetras(LineaTicket)
            ElTicket.Bold = False
            ElTicket.EscribirLinea("")
            Dim filasDolar As Integer = _connection.GrabacionBD(ResourceStrings.DecodeString(34902))
        End If

        ' The euro total works like the dollar total but uses valorEuro and its own label.
        If MostrarTotalEuro Then
            ElTicket.EscribirLinea("")
            ElTicket.IrTabs(1)
            ElTicket.Bold = True
            Dim totalEuro As Double = FormatNumber(CDbl(Total) / valorEuro, decimales)
            LineaAux = LineaTotal(CStr(totalEuro), ResourceStrings.DecodeString(35023))
            LineaTicket = AjustarLinea(LineaAux, Numero)
            ElTicket.EscribirLetras(LineaTicket)
            ElTicket.Bold = False
            ElTicket.EscribirLinea("")
            _connection.GrabacionBD(ResourceStrings.DecodeString(35040))
        End If

        ' The label for this currency is a fixed text followed by simboloOtro.
        If MostrarTotalOtro Then
            ElTicket.EscribirLinea("")
            ElTicket.IrTabs(1)
            ElTicket.Bold = True
            Dim totalOtro As Double = FormatNumber(CDbl(Total) / valorOtro, decimales)
            LineaAux = LineaTotal(CStr(totalOtro), ResourceStrings.DecodeString(35157) & simboloOtro)
            LineaTicket = AjustarLinea(LineaAux, Numero)
            ElTicket.EscribirLetras(LineaTicket)
            ElTicket.Bold = False
            ElTicket.EscribirLinea("")
            Dim filasOtro As Integer = _connection.GrabacionBD(ResourceStrings.DecodeString(35164))
        End If

        ' From here LineaTicket collects the text result that is returned. Its final content
        ' depends on the footer branch taken below.
        LineaTicket &= ResourceStrings.DecodeString(33166)

        ' This document type never prints a barcode, even when the caller passes ImprimeCodBarras
        ' True.
        If LCase(tipoDocumento) = ResourceStrings.DecodeString(32009) Then
            ImprimeCodBarras = False
        ElseIf LCase(tipoDocumento) = ResourceStrings.DecodeString(31875) Then
            ' This type adds its footer only to the returned text: blank lines, a fixed text, a
            ' separator, then date and time.
            LineaTicket &= ResourceStrings.DecodeString(23585)
            LineaTicket &= ResourceStrings.DecodeString(23585)
            LineaTicket &= ResourceStrings.DecodeString(23585)
            LineaTicket &= ResourceStrings.DecodeString(35409)
            LineaTicket = LineaTicket & LineaSeparadora(Numero) & ResourceStrings.DecodeString(23585)
            Dim fechaCorta As String = Date.Now.ToShortDateString()
            Dim horaCorta As String = Format(Date.Now, ResourceStrings.DecodeString(29721))
            ' The time is padded on the left with the separator text until its length reaches
            ' Numero minus the date length. This places the time against the right edge of a
            ' Numero-wide line.
            While horaCorta.Length < Numero - fechaCorta.Length
                horaCorta = ResourceStrings.DecodeString(28706) & horaCorta
            End While
            LineaTicket = LineaTicket & fechaCorta & horaCorta & ResourceStrings.DecodeString(23585)
        Else
            ' Every other type prints the footer centred. The first line always holds TextoPie1
            ' with NumDocumento, and the others only when non-empty.
            ElTicket.AlignCenter()
            LineaTicket = Descifrar(TextoPie1 & NumDocumento)
            ElTicket.EscribirLinea(LineaTicket)
            LineaTicket = Descifrar(TextoPie2)
            If LineaTicket.Length > 0 Then ElTicket.EscribirLinea(LineaTicket)
            LineaTicket = Descifrar(TextoPie3)
            If LineaTicket.Length > 0 Then ElTicket.EscribirLinea(LineaTicket)
            ' TextoPie4 is wrapped to Numero by PartirTexto before Descifrar, unlike the other
            ' footer texts.
            LineaAux = PartirTexto(Numero, TextoPie4)
            LineaTicket = Descifrar(LineaAux)
            If LineaTicket.Length > 0 Then ElTicket.EscribirLinea(LineaTicket)
            ' LineaTicket is reset here, so for these types the return value holds only the
            ' trailing terminators added below.
            LineaTicket = ""
            ElTicket.AlignLeft()
            ElTicket.IrTabs(1)
        End If

        ' LineasFinales comes from the configuration row and stays 0 when that row is missing.
        ' Each trailing line appends one terminator to the returned text.
        NumLineas = LineasFinales
        For linea As Integer = 1 To NumLineas
            LineaTicket &= ResourceStrings.DecodeString(23585)
        Next

        If ImprimeCodBarras Then
            ' A missing ticket number (-1) is printed as 9999 in the barcode.
            If numeroTicket = -1 Then numeroTicket = 9999
            Dim codigo As String = CodigoBarras(numeroTicket.ToString())
            ElTicket.FeedPaper(1)
            ElTicket.AlignCenter()
            ' The barcode needs its own font and size 35, which replace pwFuente for the rest of
            ' the printout.
            ElTicket.FontName = ResourceStrings.DecodeString(37575)
            ElTicket.FontSize = 35
            ElTicket.ImprimirCodBarras(codigo)
        End If

        ' FinImpresion closes the print job. It runs even when the configuration row was not found
        ' and InicioImpresion was never called.
        ElTicket.FinImpresion()

        ' The caller receives the text buffer, not the printed content. For most document types
        ' this is only the trailing terminators.
        Return LineaTicket

    End Function


End Class
