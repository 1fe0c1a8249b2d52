' Builds the rows for a delivery-note printout of the sale identified by NumeroVentaImprimir, plus
' a second list for a sub-report, and hands both to the class fields listaResultado and
' listaSubInforme. It first reads the sale's line rows and keeps running totals. It then stamps
' translated labels on every row. Next it reads one header row and copies its totals, seller code,
' date, addresses and document identifiers into every line row. A separate query fills the
' sub-report rows before the connection is closed. Many choices depend on class state, chiefly
' EsVentaTablaVentas, CodigoVentaLarge, CantidadCopias and printing fields such as SerieFactura
' and NIFCliente.
Option Explicit On
Option Infer Off
Partial Public Class GenerarListadoVF
    ''' <summary>
    ''' Every row of listaResultado ends up carrying the same header values, so the report can read
    ''' them from any row; the values that differ per line are Texto18, Texto19 and Numerico2 to
    ''' Numerico6.
    ''' </summary>
    Public Sub CrearListadoNotaEntregaAlbaran()
        Dim tipoFactura As String = NumeroDocumentoImprimir
        Dim TieneImportesPositivos As Boolean = False
        Dim TieneImportesNegativos As Boolean = False
        Dim listadoImprimir As New List(Of DatosListados)

        Dim CodigoVendedor As String = ""
        ' Stays 0 unless the header row has a nonzero value in one of the two seller columns; the
        ' final TieneIRPF check depends on it.
        Dim CodigoVendedor2 As Double = 0
        Dim TotalIRPF As Double = 0
        Dim TotalImporte As Double = 0
        Dim TotalImporteRec As Double = 0

        Dim fechaFactura As DateTime = Now

        Dim textoUsuarioImpresion As String = ""
        Dim DireccionEmpresaAlbaran As String = ""

        ' Read once and written to each row's Texto16 further down.
        Dim textoPuerto As String = Funciones.devuelveStringIniciales(43648)
        Dim UsarDatosEnvioAlbaran As Boolean = False
        ' Chooses which set of header address columns the fallback branch uses when the sale has
        ' no separate shipping-address row.
        UsarDatosEnvioAlbaran = UsarDatosEnvio()
        Dim TextoPie As String = Funciones.devuelveStringIniciales(21080)
        ' Only the left side is upper-cased before the comparison; when it matches, the fixed
        ' footer replaces the default one written to each row's Texto36.
        If UCase(SerieFactura) = Funciones.devuelveStringIniciales(21089) Then
            TextoPie = Funciones.devuelveStringIniciales(21104)
        End If
        ' Stored in the class field, so later steps read it: it decides how Numerico6 is computed,
        ' whether the header amount is subtracted from the totals, the text put in Texto31 and
        ' which sub-report query runs.
        EsVentaTablaVentas = ConsultarVentaTablaVentas(Funciones.devuelveStringIniciales(37925), NumeroVentaImprimir)
        Dim SQL As String = Funciones.devuelveStringIniciales(37958) & NumeroVentaImprimir
        Dim DtVentas As DataTableReader = ConexionBD.ConsultaBD_DataTableReader(SQL)
        ' One DatosListados per returned line row; an empty result leaves listadoImprimir empty,
        ' and the later loops over it then do nothing.
        While DtVentas.Read
            Dim datoImprimir As New DatosListados
            datoImprimir.Numerico1 = NumeroVentaImprimir
            datoImprimir.Texto18 = CStr(DtVentas(Funciones.devuelveStringIniciales(21974)))
            datoImprimir.Texto19 = CStr(DtVentas(Funciones.devuelveStringIniciales(14100)))

            If Not TieneImportesPositivos Then
                ' Each flag is tested only until its first match, after which its Contains check
                ' is skipped for the remaining rows.
                If DtVentas(Funciones.devuelveStringIniciales(14100)).ToString.Contains(Funciones.devuelveStringIniciales(24360)) Then
                    TieneImportesPositivos = True
                End If
            End If
            If Not TieneImportesNegativos Then
                ' Calls a member of the Strings module chosen at run time by name, passing the
                ' column value, and searches the text of its result.
                If Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(Nothing, GetType(Strings), Funciones.devuelveStringIniciales(33171), New Object() {DtVentas(Funciones.devuelveStringIniciales(14100))}, Nothing, Nothing, Nothing).ToString.Contains(Funciones.devuelveStringIniciales(33182)) Then
                    TieneImportesNegativos = True
                End If
            End If
            datoImprimir.Numerico2 = CDbl(DtVentas(Funciones.devuelveStringIniciales(3664)))
            datoImprimir.Numerico3 = CDbl(DtVentas(Funciones.devuelveStringIniciales(14027)))
            ' Numerico4 to Numerico6 take the column value through implicit conversion rather than
            ' CDbl; a DBNull in any of these columns raises an InvalidCastException either way.
            datoImprimir.Numerico4 = DtVentas(Funciones.devuelveStringIniciales(14081))
            datoImprimir.Numerico5 = DtVentas(Funciones.devuelveStringIniciales(14056))
            datoImprimir.Numerico6 = DtVentas(Funciones.devuelveStringIniciales(14230))

            ' When the sale is not in the sales table, the header-level amount column is folded
            ' into each line's Numerico6; otherwise that amount is subtracted once from the totals
            ' after the header row is read.
            If Not EsVentaTablaVentas Then
                datoImprimir.Numerico6 = DtVentas(Funciones.devuelveStringIniciales(14230)) + DtVentas(Funciones.devuelveStringIniciales(10979))
            End If

            ' Worked example: two lines with 10 and 5 in the first column and 1 and 0.5 in the
            ' second give TotalIRPF 15, TotalImporte 16.5 and TotalImporteRec 1.5.
            TotalIRPF = TotalIRPF + DtVentas(Funciones.devuelveStringIniciales(14230))
            TotalImporte = TotalImporte + (DtVentas(Funciones.devuelveStringIniciales(14230)) + DtVentas(Funciones.devuelveStringIniciales(14081)))
            TotalImporteRec = TotalImporteRec + DtVentas(Funciones.devuelveStringIniciales(14081))

            listadoImprimir.Add(datoImprimir)
        End While
        ' Closed before the same variable is reused for the header query.
        DtVentas.Close()

        ' The labels are translated again for every row, so each row costs one traducirTexto call
        ' per label. They are set before the header row is read, so the document type (Texto31) and
        ' the addresses (Texto40 to Texto42) copied there keep their data over these labels.
        For Each dato As DatosListados In listadoImprimir
            dato.Texto48 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(34744))
            dato.Texto51 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(34757))
            dato.Texto29 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(28998))
            dato.Texto31 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(34780))
            dato.Texto52 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(34795))
            dato.Texto53 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(34806))
            dato.Texto45 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(8800))
            dato.Texto44 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(34817))
            dato.Texto47 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(28937))
            dato.Texto46 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(34840))
            dato.Texto37 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(28880))
            dato.Texto38 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(28897))
            dato.Texto39 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(28918))
            dato.Texto40 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(34867))
            dato.Texto43 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(34874))
            dato.Texto41 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(34885))
            dato.Texto42 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(34906))
            dato.Texto50 = traducirTexto(ConexionBD, Funciones.devuelveStringIniciales(35727))
        Next

        Dim strSerieAlmacen As String
        ' Default image path, replaced only when the logo file named by RutaLogoEmpresa exists
        ' under the startup folder; the chosen path goes into each row's Texto35.
        strSerieAlmacen = Application.StartupPath & Funciones.devuelveStringIniciales(33201)
        If IsDBNull(RutaLogoEmpresa) Or RutaLogoEmpresa.Length > 0 Then
            ' The candidate path is the startup folder, a fixed segment and RutaLogoEmpresa joined
            ' in that order.
            If System.IO.File.Exists(Application.StartupPath & Funciones.devuelveStringIniciales(26378) & RutaLogoEmpresa) Then
                strSerieAlmacen = Application.StartupPath & Funciones.devuelveStringIniciales(26378) & RutaLogoEmpresa
            End If
        End If

        Dim CodigoAlmacen As String = ""
        ' CodigoAlmacen is the empty string here, so it adds nothing between the two SQL
        ' fragments.
        SQL = Funciones.devuelveStringIniciales(43679) & CodigoAlmacen & Funciones.devuelveStringIniciales(40236) & NumeroVentaImprimir
        DtVentas = ConexionBD.ConsultaBD_DataTableReader(SQL)
        ' Only the first returned row is used. With no row the whole block is skipped, leaving
        ' every line row without the totals, seller code, date, addresses and identifiers set
        ' below.
        If DtVentas.Read Then
            If Not IsDBNull(DtVentas(Funciones.devuelveStringIniciales(16467))) Then
                ' A zero counts like a DBNull and leaves CodigoVendedor empty. The second column
                ' is checked after the first, so when both are nonzero its fixed text and value
                ' win.
                If DtVentas(Funciones.devuelveStringIniciales(16467)) <> 0 Then
                    CodigoVendedor = Funciones.devuelveStringIniciales(25979)
                    CodigoVendedor2 = DtVentas(Funciones.devuelveStringIniciales(16467))
                End If
            End If
            If Not IsDBNull(DtVentas(Funciones.devuelveStringIniciales(16436))) Then
                If DtVentas(Funciones.devuelveStringIniciales(16436)) <> 0 Then
                    CodigoVendedor = Funciones.devuelveStringIniciales(25988)
                    CodigoVendedor2 = DtVentas(Funciones.devuelveStringIniciales(16436))
                End If
            End If
            ' Example continued: with 2 in the header column, TotalImporte becomes 14.5 and
            ' TotalIRPF becomes 13. TotalIRPF is rounded to CantidadCopias decimals with halves
            ' away from zero; Math.Round accepts 0 to 15 digits and throws outside that range.
            If EsVentaTablaVentas Then
                TotalImporte = TotalImporte - DtVentas(Funciones.devuelveStringIniciales(10979))
                TotalIRPF = Math.Round(TotalIRPF - DtVentas(Funciones.devuelveStringIniciales(10979)), CantidadCopias, MidpointRounding.AwayFromZero)
            End If

            ' The reader still sits on the header row, so every DtVentas lookup in this loop reads
            ' that one row and each line row receives the same values.
            For Each datoUltimo As DatosListados In listadoImprimir
                ' Overwrites the translated label placed in Texto31 earlier with one of two fixed
                ' texts chosen by EsVentaTablaVentas.
                datoUltimo.Texto31 = IIf(EsVentaTablaVentas, Funciones.devuelveStringIniciales(468), Funciones.devuelveStringIniciales(13294))
                datoUltimo.Numerico30 = CantidadCopias
                datoUltimo.Numerico7 = TotalImporte
                datoUltimo.Numerico8 = TotalImporteRec
                datoUltimo.Numerico9 = TotalIRPF
                datoUltimo.Numerico10 = DtVentas(Funciones.devuelveStringIniciales(10979))
                datoUltimo.Numerico11 = DtVentas(Funciones.devuelveStringIniciales(10968))
                datoUltimo.Texto21 = CodigoVendedor
                datoUltimo.Numerico20 = CodigoVendedor2
                datoUltimo.Fecha1 = DtVentas(Funciones.devuelveStringIniciales(10909))
                datoUltimo.Texto20 = CodigoClienteFacturaImprimir
                Dim DireccionCliente As String = ""
                Dim CodigoPostalC As String = ""
                Dim PoblacionC As String = ""
                Dim ProvinciaC As String = ""
                Dim DireccionEnvioC As String = ""
                Dim CodigoPostalEnvio As String = ""
                Dim PoblacionEnvio As String = ""
                Dim ProvinciaEnvio As String = ""
                Dim TieneVentaDireccionEnvio As Boolean = False
                ' When CodigoVentaLarge is set, the extra address query runs once per line row
                ' rather than once per sale, and its reader is closed each time.
                If CodigoVentaLarge Then
                    Dim SQLDireccion As String = Funciones.devuelveStringIniciales(33626) & NumeroVentaImprimir & Funciones.devuelveStringIniciales(40538)
                    Dim DtVenta As DataTableReader = ConexionBD.ConsultaBD_DataTableReader(SQLDireccion)
                    If DtVenta.Read Then
                        ' Each address field falls back to the same fixed string when its column
                        ' is DBNull; IIf evaluates both arguments and returns Object, which is
                        ' converted back to String.
                        DireccionCliente = IIf(IsDBNull(DtVenta(Funciones.devuelveStringIniciales(12995))) = True, Funciones.devuelveStringIniciales(2243), DtVenta(Funciones.devuelveStringIniciales(12995)))
                        CodigoPostalC = IIf(IsDBNull(DtVenta(Funciones.devuelveStringIniciales(13478))) = True, Funciones.devuelveStringIniciales(2243), DtVenta(Funciones.devuelveStringIniciales(13478)))
                        PoblacionC = IIf(IsDBNull(DtVenta(Funciones.devuelveStringIniciales(34037))) = True, Funciones.devuelveStringIniciales(2243), DtVenta(Funciones.devuelveStringIniciales(34037)))
                        ProvinciaC = IIf(IsDBNull(DtVenta(Funciones.devuelveStringIniciales(34066))) = True, Funciones.devuelveStringIniciales(2243), DtVenta(Funciones.devuelveStringIniciales(34066)))
                        DireccionEnvioC = IIf(IsDBNull(DtVenta(Funciones.devuelveStringIniciales(13381))) = True, Funciones.devuelveStringIniciales(2243), DtVenta(Funciones.devuelveStringIniciales(13381)))
                        CodigoPostalEnvio = IIf(IsDBNull(DtVenta(Funciones.devuelveStringIniciales(13139))) = True, Funciones.devuelveStringIniciales(2243), DtVenta(Funciones.devuelveStringIniciales(13139)))
                        PoblacionEnvio = IIf(IsDBNull(DtVenta(Funciones.devuelveStringIniciales(13463))) = True, Funciones.devuelveStringIniciales(2243), DtVenta(Funciones.devuelveStringIniciales(13463)))
                        ProvinciaEnvio = IIf(IsDBNull(DtVenta(Funciones.devuelveStringIniciales(26072))) = True, Funciones.devuelveStringIniciales(2243), DtVenta(Funciones.devuelveStringIniciales(26072)))
                        TieneVentaDireccionEnvio = True
                    End If
                    DtVenta.Close()
                End If
                ' Only this branch leaves Texto40 to Texto42 untouched, so they keep the
                ' translated labels set in the label loop.
                If TieneVentaDireccionEnvio Then
                    datoUltimo.Texto8 = DireccionCliente
                    datoUltimo.Texto9 = DireccionEnvioC
                    datoUltimo.Texto10 = CodigoPostalC
                    datoUltimo.Texto11 = CodigoPostalEnvio
                    datoUltimo.Texto12 = ProvinciaEnvio
                    datoUltimo.Texto13 = PoblacionEnvio
                    datoUltimo.Texto14 = PoblacionC
                    datoUltimo.Texto15 = ProvinciaC
                Else
                    ' Fallback: Texto8, Texto9 and Texto11 come from the same header columns
                    ' whatever UsarDatosEnvioAlbaran says; only the remaining fields switch
                    ' between column sets.
                    datoUltimo.Texto8 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(12995))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(12995)))
                    datoUltimo.Texto9 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(13381))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(13381)))
                    datoUltimo.Texto11 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(13139))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(13139)))
                    If UsarDatosEnvioAlbaran Then
                        datoUltimo.Texto10 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(34095))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(34095)))
                        datoUltimo.Texto12 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(34122))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(34122)))
                        datoUltimo.Texto13 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(34139))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(34139)))
                        datoUltimo.Texto14 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(34152))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(34152)))
                        datoUltimo.Texto15 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(34179))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(34179)))
                        ' Texto40 falls back to the fixed string when either of its two columns is
                        ' DBNull, although only the second one is printed.
                        datoUltimo.Texto40 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(43406))) OrElse IsDBNull(DtVentas(Funciones.devuelveStringIniciales(43433))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(43433)))
                        datoUltimo.Texto41 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(43460))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(43460)))
                        datoUltimo.Texto42 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(43477))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(43477)))
                        Dim CPL As String = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(43498))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(43498)))
                        Dim CPS As String = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(43523))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(43523)))
                        ' Only a non-empty value replaces what was already placed in Texto8; the
                        ' same rule applies to Texto11 below.
                        If CPL.Length > 0 Then
                            datoUltimo.Texto8 = CPL
                        End If
                        If CPS.Length > 0 Then
                            datoUltimo.Texto11 = CPS
                        End If
                    Else
                        datoUltimo.Texto10 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(26043))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(26043)))
                        datoUltimo.Texto12 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(26072))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(26072)))
                        datoUltimo.Texto13 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(26091))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(26091)))
                        datoUltimo.Texto14 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(26106))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(26106)))
                        datoUltimo.Texto15 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(26135))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(26135)))
                        datoUltimo.Texto40 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(43548))) OrElse IsDBNull(DtVentas(Funciones.devuelveStringIniciales(43577))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(43577)))
                        datoUltimo.Texto41 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(43606))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(43606)))
                        datoUltimo.Texto42 = IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(43625))) = True, Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(43625)))
                    End If
                End If
                ' Texto26 is assigned again from Descripcion_Empresa a few lines down, so that
                ' later value is the one the row keeps.
                datoUltimo.Texto16 = textoPuerto
                datoUltimo.Texto26 = textoPuerto
                ' Each identifier falls back to its own fixed text when the corresponding class
                ' field is empty; these fields must not be Nothing, since Length is read on them.
                datoUltimo.Texto1 = IIf(tipoFactura.Length = 0, Funciones.devuelveStringIniciales(26426), tipoFactura)
                datoUltimo.Texto2 = IIf(SerieDocumentoImprimir.Length = 0, Funciones.devuelveStringIniciales(26467), SerieDocumentoImprimir)
                datoUltimo.Texto7 = IIf(NumeroPedidoReferenciaVenta.Length = 0, Funciones.devuelveStringIniciales(30564), NumeroPedidoReferenciaVenta)
                datoUltimo.Texto3 = IIf(SeriePedidoVenta.Length = 0, Funciones.devuelveStringIniciales(34229), SeriePedidoVenta)
                datoUltimo.Texto6 = IIf(NumeroPedidoVenta.Length = 0, Funciones.devuelveStringIniciales(26514), NumeroPedidoVenta)
                datoUltimo.Texto4 = IIf(AlbaranClienteImprimir.Length = 0, Funciones.devuelveStringIniciales(2243), AlbaranClienteImprimir)
                datoUltimo.Texto5 = IIf(SerieAlbaran.Length = 0, Funciones.devuelveStringIniciales(26556), SerieAlbaran)
                datoUltimo.Texto34 = NIFCliente
                datoUltimo.Texto35 = strSerieAlmacen
                datoUltimo.Texto36 = TextoPie
                ' IIf evaluates both arguments, so Year runs on the header date column even when
                ' TieneValorFecha is False, and a DBNull there fails regardless.
                datoUltimo.Texto17 = IIf(TieneValorFecha, Year(DtVentas(Funciones.devuelveStringIniciales(10909))), "")
                datoUltimo.Texto22 = Nombre_Cliente
                datoUltimo.Texto28 = Persona_Contacto
                datoUltimo.Texto25 = IIf(SerieFactura.Length = 0, "", SerieFactura)
                datoUltimo.Texto26 = IIf(Descripcion_Empresa.Length = 0, "", Descripcion_Empresa)
                datoUltimo.Texto27 = IIf(CifNIFEmpresa.Length = 0, "", CifNIFEmpresa)
                datoUltimo.Numerico29 = TotalEnvioEuros
                datoUltimo.Numerico28 = CodigoWebVenta

                ' Set only on a value of -1; any other value keeps the text from a previous
                ' iteration or the initial empty string.
                If Not IsDBNull(DtVentas(Funciones.devuelveStringIniciales(26594))) Then
                    If DtVentas(Funciones.devuelveStringIniciales(26594)) = -1 Then
                        textoUsuarioImpresion = Funciones.devuelveStringIniciales(26619)
                    End If
                End If

                ' Built anew for each line row from the header row. It joins a fixed prefix and
                ' the first column, then two optional parts, each preceded by the same separator
                ' when not DBNull, then a fixed text, and finally one column or, when that column
                ' is DBNull, the header date.
                DireccionEmpresaAlbaran = Funciones.devuelveStringIniciales(26634) & IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(26643))), Funciones.devuelveStringIniciales(2243), DtVentas(Funciones.devuelveStringIniciales(26643)))
                DireccionEmpresaAlbaran = DireccionEmpresaAlbaran & IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(26676))), Funciones.devuelveStringIniciales(2243), Funciones.devuelveStringIniciales(26709) & DtVentas(Funciones.devuelveStringIniciales(26676)))
                DireccionEmpresaAlbaran = DireccionEmpresaAlbaran & IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(26714))), Funciones.devuelveStringIniciales(2243), Funciones.devuelveStringIniciales(26709) & DtVentas(Funciones.devuelveStringIniciales(26714)))
                DireccionEmpresaAlbaran = DireccionEmpresaAlbaran & Funciones.devuelveStringIniciales(26747)
                DireccionEmpresaAlbaran = DireccionEmpresaAlbaran & IIf(IsDBNull(DtVentas(Funciones.devuelveStringIniciales(26798))), DtVentas(Funciones.devuelveStringIniciales(10909)), DtVentas(Funciones.devuelveStringIniciales(26798)))

            Next


        End If
        Dim listadoSubInforme As New List(Of DatosListados)
        ' Picks the sub-report query by the same EsVentaTablaVentas flag used for the line totals;
        ' the fixed suffix appended next is added in both cases.
        If Not EsVentaTablaVentas Then
            SQL = Funciones.devuelveStringIniciales(40563) & NumeroVentaImprimir
        Else
            SQL = Funciones.devuelveStringIniciales(40903) & NumeroVentaImprimir
        End If
        SQL = SQL & Funciones.devuelveStringIniciales(27410)
        DtVentas = ConexionBD.ConsultaBD_DataTableReader(SQL)
        ' Each sub-report row carries NIFCliente and CantidadCopias alongside its four numeric
        ' columns.
        While DtVentas.Read
            Dim datoImprimir As New DatosListados
            datoImprimir.Numerico1 = DtVentas(Funciones.devuelveStringIniciales(27457))
            datoImprimir.Numerico2 = CDbl(DtVentas(Funciones.devuelveStringIniciales(14896)))
            datoImprimir.Numerico3 = DtVentas(Funciones.devuelveStringIniciales(27472))
            datoImprimir.Numerico4 = DtVentas(Funciones.devuelveStringIniciales(27489))
            datoImprimir.Texto34 = NIFCliente
            datoImprimir.Numerico30 = CantidadCopias

            listadoSubInforme.Add(datoImprimir)
        End While
        ' Closed only after the sub-report reader has been consumed; this is the last database
        ' step of the method.
        CerrarConexion()
        Dim TieneImportesNegativo As Boolean = False
        ' Taken from the first sale line; when the first query returned no rows it is 0.
        Dim TipoIRPF As Double = If(listadoImprimir.Count > 0, listadoImprimir(0).Numerico11, 0.0)
        Dim PrimeraLinea As Boolean = False

        ' Both lists replace any previous contents of the class fields rather than being merged
        ' into them.
        listaResultado = listadoImprimir
        listaSubInforme = listadoSubInforme

        ' TieneIRPF is only ever set to True here and never cleared, so a True left from an
        ' earlier call stays when this sale has no seller value.
        If Not CodigoVendedor2 = 0 Then TieneIRPF = True

    End Sub
End Class
