' Builds the data behind a delivery-note report for the sale in NumeroVentaImprimir. A first query
' reads the sale lines into DatosListados rows and sums three running totals. A header query then
' stamps the same totals, customer, company and footer data onto every row. Further queries fill a
' per-note sub-report list and, from payment rows, the shared listaObservaciones. The rows are
' handed over through listaResultado and listaSubInforme. Query texts, column names and labels all
' come from ConsultaDevuelveUnDato lookups, so the order in which the readers are opened and
' closed matters.
Imports System.Data.OleDb
Imports System.IO
Imports System.Net.Mail
Imports Microsoft.VisualBasic.CompilerServices

Partial Public Class GenerarListado

    ''' <summary>
    ''' Fills listaResultado with one row per sale line and listaSubInforme with one row per note,
    ''' adds lines to listaObservaciones, and may set TieneIRPF; it relies on NumeroVentaImprimir,
    ''' NumeroDecimales and the company and customer fields being loaded before the call.
    ''' </summary>
    Sub CrearListadoAlbaran()
        Dim datoRazonSocial As String = RazonSocialEmpresa
        Dim tieneIVA As Boolean = False
        Dim tieneRegEsp As Boolean = False
        ' One row per sale line; every later step mutates these same objects, so the report sees
        ' all the header data copied onto each line.
        Dim listaLineas As New List(Of DatosListados)
        Dim CodigoIRPF As String = ""
        ' A Double assigned Nothing starts at 0, so these accumulators can be summed straight
        ' away.
        Dim ImporteIRPF As Double = Nothing
        Dim Base As Double = Nothing
        Dim ImporteIVA As Double = Nothing
        Dim TotalFactura As Double = Nothing
        Dim FechaActual As DateTime = DateTime.Now
        Dim copias As String = ""
        Dim Observaciones As String = ""
        Dim literal1 As String = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(36243)
        Dim tieneRLT As Boolean = False
        ' Chooses which of two header column sets supplies the customer address when no special
        ' shipping record is found.
        tieneRLT = UsarDatosEnvio()
        Dim datoProvincia As String = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(18105)
        Dim CadenaSQL As String

        ' The page text is compared case-insensitively on its left side only; on a match the
        ' province text shown on the report is swapped.
        If UCase(m_NumPagina) = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(18114) Then
            datoProvincia = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(18129)
        End If

        ' Must run before the line loop, because it decides how Numerico6 is built and whether the
        ' header adjustment is later subtracted from the totals.
        HayOfertas = SiHayOfertas(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(36258), NumeroVentaImprimir)

        CadenaSQL = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(36291) & NumeroVentaImprimir
        Dim cConsulta3 As OleDbDataReader
        cConsulta3 = CConexion.ConsultaBD(CadenaSQL)
        While cConsulta3.Read
            Dim DatosLineas As New DatosListados
            DatosLineas.Numerico1 = NumeroVentaImprimir
            DatosLineas.Texto18 = cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(18999))
            DatosLineas.Texto19 = cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(11498))
            If Not tieneIVA Then
                ' Each flag is tested only while still False, so once any line matches it stays
                ' True for the rest of the loop.
                If cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(11498)).ToString.Contains(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(21385)) = True Then tieneIVA = True
            End If

            If tieneRegEsp = False Then
                ' Late-bound call to the shared Microsoft.VisualBasic.Strings member whose name is
                ' looked up, passing the line column; the result is converted to text and searched
                ' for a substring.
                If NewLateBinding.LateGet(Nothing, GetType(Strings), CDataBaseLocalGlobal.ConsultaDevuelveUnDato(29711), New Object() {cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(11498))}, Nothing, Nothing, Nothing).ToString.Contains(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(29722)) = True Then tieneRegEsp = True
            End If

            DatosLineas.Numerico2 = cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(2691))
            DatosLineas.Numerico3 = cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(11425))
            DatosLineas.Numerico4 = cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(11479))
            DatosLineas.Numerico5 = cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(11454))
            DatosLineas.Numerico6 = cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(11628))
            ' Without offers the displayed amount adds column 8787 to column 11628; with offers it
            ' keeps column 11628 alone.
            If HayOfertas = False Then DatosLineas.Numerico6 = cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(11628)) + cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(8787))
            ' For two lines with (11628, 11479) = (10, 2.1) and (5, 1.05): Base = 15, ImporteIVA =
            ' 18.15, TotalFactura = 3.15.
            Base = Base + cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(11628))
            ImporteIVA = ImporteIVA + (cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(11628)) + cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(11479)))
            TotalFactura = TotalFactura + cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(11479))
            listaLineas.Add(DatosLineas)
        End While
        ' The reader is closed before the variable is reused for the header query.
        cConsulta3.Close()
        ' The default logo path; it is replaced below only when the company logo file is actually
        ' found on disk.
        Dim Logo = Application.StartupPath + CDataBaseLocalGlobal.ConsultaDevuelveUnDato(29741)

        If (IsDBNull(LogoEmpresa) = True) Or (LogoEmpresa.Length > 0) Then
            If File.Exists(Application.StartupPath + CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23412) + LogoEmpresa) = True Then
                Logo = Application.StartupPath + CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23412) + LogoEmpresa
            End If
        End If

        Dim CodigoQR As String = ""

        If tieneRegistroEspecial Then
        End If
        ' The sale number is appended last, so the looked-up text before it must end where the
        ' number belongs.
        CadenaSQL = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(36957) + CodigoQR + CDataBaseLocalGlobal.ConsultaDevuelveUnDato(38569) & NumeroVentaImprimir
        cConsulta3 = CConexion.ConsultaBD(CadenaSQL)
        ' Only the first header row is used; if none is found, the lines keep their per-line
        ' values and get no totals, customer data or footer fields.
        If (cConsulta3.Read) Then

            If IsDBNull(cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23004))) = False Then
                If cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23004)) <> 0 Then
                    CodigoIRPF = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23013)
                    ImporteIRPF = cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23004))
                End If
            End If
            If IsDBNull(cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(13796))) = False Then
                ' If both columns are non-zero, this second one wins, because it overwrites the
                ' code and amount set just above.
                If cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(13796)) <> 0 Then
                    CodigoIRPF = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23022)
                    ImporteIRPF = cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(13796))
                End If
            End If
            If HayOfertas = True Then
                ' With offers, header column 8787 is removed from both totals. Base is rounded
                ' away from zero, so with NumeroDecimales = 0 a result of 2.5 becomes 3 rather
                ' than 2.
                ImporteIVA = ImporteIVA - cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(8787))
                Base = Math.Round(Base - cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(8787)), NumeroDecimales, MidpointRounding.AwayFromZero)
            End If

            ' The totals and header values are fixed before this loop, so every row receives
            ' identical copies of them.
            For Each Fila As DatosListados In listaLineas

                ' This value is overwritten by the translated label in the final loop.
                Fila.Texto31 = IIf(HayOfertas = True, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(483), CDataBaseLocalGlobal.ConsultaDevuelveUnDato(10820))
                Fila.Numerico30 = NumeroDecimales
                Fila.Numerico7 = ImporteIVA
                Fila.Numerico8 = TotalFactura
                Fila.Numerico9 = Base
                Fila.Numerico10 = cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(8787))
                Fila.Numerico11 = cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(8776))
                Fila.Texto21 = CodigoIRPF
                Fila.Numerico20 = ImporteIRPF
                Fila.Fecha1 = cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(8717))

                Fila.Texto20 = TextoPie

                Dim nombre As String = ""
                Dim apellido1 As String = ""
                Dim apellido2 As String = ""
                Dim dir As String = ""
                Dim tlf As String = ""
                Dim localidad As String = ""
                Dim provincia As String = ""
                Dim pais As String = ""
                Dim hayDatos As Boolean = False

                ' The shipping query runs once per line inside this loop and returns the same
                ' record each time.
                If tieneRegistroEspecial Then

                    ' The sale number sits between two looked-up fragments, so the second fragment
                    ' must continue the statement.
                    Dim SQLDatosEnvio As String = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30131) & NumeroVentaImprimir & CDataBaseLocalGlobal.ConsultaDevuelveUnDato(38871)
                    Dim cConsultaRE As OleDbDataReader = CConexion.ConsultaBD(SQLDatosEnvio)
                    ' Only the first matching record is read, and each null column becomes an
                    ' empty string so the text fields never hold DBNull.
                    If cConsultaRE.Read Then
                        nombre = IIf(IsDBNull(cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(10526))) = True, "", cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(10526)))
                        apellido1 = IIf(IsDBNull(cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30542))) = True, "", cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30542)))
                        apellido2 = IIf(IsDBNull(cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30571))) = True, "", cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30571)))
                        dir = IIf(IsDBNull(cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30600))) = True, "", cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30600)))
                        localidad = IIf(IsDBNull(cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(15352))) = True, "", cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(15352)))
                        tlf = IIf(IsDBNull(cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(10670))) = True, "", cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(10670)))
                        provincia = IIf(IsDBNull(cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30629))) = True, "", cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30629)))
                        pais = IIf(IsDBNull(cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23106))) = True, "", cConsultaRE.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23106)))
                        hayDatos = True
                    End If

                    cConsultaRE.Close()
                End If

                ' Shipping-record values take priority. Without them the address comes from the
                ' header row, from the column set chosen by tieneRLT.
                If hayDatos = True Then
                    Fila.Texto8 = nombre
                    Fila.Texto9 = localidad
                    Fila.Texto10 = apellido1
                    Fila.Texto11 = tlf
                    Fila.Texto12 = pais
                    Fila.Texto13 = provincia
                    Fila.Texto14 = apellido2
                    Fila.Texto15 = dir
                Else

                    Fila.Texto8 = IIf(IsDBNull(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(10526))) = True, "", cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(10526)))
                    Fila.Texto9 = IIf(IsDBNull(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(15352))) = True, "", cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(15352)))
                    Fila.Texto11 = IIf(IsDBNull(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(10670))) = True, "", cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(10670)))
                    If tieneRLT Then
                        Fila.Texto10 = IIf(IsDBNull(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30644))) = True, "", cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30644)))
                        Fila.Texto12 = IIf(IsDBNull(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30671))) = True, "", cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30671)))
                        Fila.Texto13 = IIf(IsDBNull(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30688))) = True, "", cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30688)))
                        Fila.Texto14 = IIf(IsDBNull(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30701))) = True, "", cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30701)))
                        Fila.Texto15 = IIf(IsDBNull(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30728))) = True, "", cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30728)))
                    Else
                        Fila.Texto10 = IIf(IsDBNull(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23077))) = True, "", cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23077)))
                        Fila.Texto12 = IIf(IsDBNull(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23106))) = True, "", cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23106)))
                        Fila.Texto13 = IIf(IsDBNull(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23125))) = True, "", cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23125)))
                        Fila.Texto14 = IIf(IsDBNull(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23140))) = True, "", cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23140)))
                        Fila.Texto15 = IIf(IsDBNull(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23169))) = True, "", cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23169)))
                    End If
                End If

                ' Texto26 is assigned again further down, and that later value is the one that
                ' remains.
                Fila.Texto16 = literal1
                Fila.Texto26 = literal1

                ' Each company or customer field falls back to a looked-up default text when
                ' empty; only the e-mail falls back to an empty string.
                Fila.Texto1 = IIf(datoRazonSocial.Length = 0, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23460), datoRazonSocial)
                Fila.Texto2 = IIf(datoNombreComercial.Length = 0, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23501), datoNombreComercial)
                Fila.Texto7 = IIf(datoRazonSocialCli.Length = 0, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(27595), datoRazonSocialCli)
                Fila.Texto3 = IIf(datoNombreComercialCli.Length = 0, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30778), datoNombreComercialCli)
                Fila.Texto6 = IIf(datoTlf.Length = 0, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23548), datoTlf)
                Fila.Texto4 = IIf(datoEmail.Length = 0, "", datoEmail)
                Fila.Texto5 = IIf(datoNIF.Length = 0, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23590), datoNIF)


                Fila.Texto34 = datoDireccion
                Fila.Texto35 = Logo
                Fila.Texto36 = datoProvincia
                ' The year is taken from the same date column used for Fecha1, or left blank when
                ' MostrarAno is False.
                Fila.Texto17 = IIf(MostrarAno, Year(cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(8717))), "")
                Fila.Texto22 = CuentaBancaria
                Fila.Texto28 = cuentaBancariaPropia
                Fila.Texto25 = IIf(m_NumPagina.Length = 0, "", m_NumPagina)
                Fila.Texto26 = IIf(datoContactoCli.Length = 0, "", datoContactoCli)
                Fila.Texto27 = IIf(datoPais.Length = 0, "", datoPais)
                Fila.Numerico29 = CopiasFacturas
                Fila.Numerico28 = unidadFactura

                ' copias is set only when the flag column equals -1, and is never cleared, so it
                ' stays set once found.
                If (IsDBNull(cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23625))) = False) Then
                    If cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23625)) = -1 Then
                        copias = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23650)
                    End If
                End If
                ' Rebuilt from scratch on each pass from the same header row, so every iteration
                ' yields the same text. Optional parts are added with their separator only when
                ' the column is not null.
                Observaciones = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23665) & IIf(IsDBNull(cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23674))), "", cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23674)))
                Observaciones = Observaciones & IIf(IsDBNull(cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23707))), "", CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23740) & cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23707)))
                Observaciones = Observaciones & IIf(IsDBNull(cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23745))), "", CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23740) & cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23745)))
                Observaciones = Observaciones + CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23778)
                ' Ends with column 23829, or with the date column 8717 when that column is null.
                Observaciones = Observaciones & IIf(IsDBNull(cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23829))), cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(8717)), cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(23829)))

            Next
        End If
        ' This closes the header reader.
        cConsulta3.Close()

        'Para hacer las cabeceras por cada albaran
        Dim listaDeAlbaranes As New List(Of DatosListados)

        ' The sub-report query depends on whether the sale has offers, and both variants get the
        ' same trailing clause appended.
        If HayOfertas = False Then
            CadenaSQL = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(38896) & NumeroVentaImprimir
        Else
            CadenaSQL = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(39236) & NumeroVentaImprimir
        End If

        CadenaSQL = CadenaSQL + CDataBaseLocalGlobal.ConsultaDevuelveUnDato(24441)

        cConsulta3 = CConexion.ConsultaBD(CadenaSQL)

        While cConsulta3.Read
            Dim DatosLineas As New DatosListados
            ' One row per note for the sub-report, each carrying the company address and the
            ' decimal count used for formatting.
            DatosLineas.Numerico1 = cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(24488))
            DatosLineas.Numerico2 = cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(12294))
            DatosLineas.Numerico3 = cConsulta3.Item(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(24503))
            DatosLineas.Numerico4 = cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(24520))
            DatosLineas.Texto34 = datoDireccion
            DatosLineas.Numerico30 = NumeroDecimales
            listaDeAlbaranes.Add(DatosLineas)
        End While
        cConsulta3.Close()

        ' Runs after the sub-report reader is closed and before the payment checks.
        CargaListadoAuxiliar()

        Dim salir = False
        ' With no sale lines the starting value is 0. Otherwise it is column 8776 of the header
        ' row, or 0 if that row was not read.
        Dim CabeceraOk = If(listaLineas.Count > 0, listaLineas(0).Numerico11, 0)

        Dim linCabOk = False
        'Si hay alguna línea
        CadenaSQL = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(39576) & NumeroVentaImprimir
        cConsulta3 = CConexion.ConsultaBD(CadenaSQL)

        ' If no row comes back, neither flag changes, and the default observations further down
        ' are added.
        If (cConsulta3.Read) Then

            ' A zero in this column enables the payment-line lookup; any other value suppresses
            ' the default observations straight away.
            If cConsulta3(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(24763)) = 0 Then
                linCabOk = True
            Else
                salir = True
            End If
        End If
        cConsulta3.Close()

        If linCabOk Then
            'tiene líneas
            CadenaSQL = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(39808) & NumeroVentaImprimir & CDataBaseLocalGlobal.ConsultaDevuelveUnDato(40432)
            CadenaSQL = CadenaSQL + CDataBaseLocalGlobal.ConsultaDevuelveUnDato(25558)
            Dim dCabeceras As DataTable = CConexion.ConsultaBD_DataTable(CadenaSQL)
            ' Any payment row suppresses the default observations added further down.
            If dCabeceras.Rows.Count > 0 Then
                salir = True
                For Each row As DataRow In dCabeceras.Rows
                    ' Running remainder: starting from 100 with rows of 30 and 25 gives 70, then
                    ' 45. Each step is rounded to NumeroDecimales away from zero, and each
                    ' observation line ends with the remainder after its own row.
                    CabeceraOk = Math.Round(CabeceraOk - row(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(25603)), NumeroDecimales, MidpointRounding.AwayFromZero)
                    Dim DatosLineas As New DatosListados
                    DatosLineas.Texto1 = row(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(8717)) & CDataBaseLocalGlobal.ConsultaDevuelveUnDato(25614) & row(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(25603)) &
                        CDataBaseLocalGlobal.ConsultaDevuelveUnDato(25639) & row(CDataBaseLocalGlobal.ConsultaDevuelveUnDato(25644)) & CDataBaseLocalGlobal.ConsultaDevuelveUnDato(25661) & CabeceraOk
                    listaObservaciones.Add(DatosLineas)
                Next


            End If
        End If

        If MuestraPagos = True Then
            For Each Fila As DatosListados In listaLineas
                ' Overrides on every line the literal1 text set earlier.
                Fila.Texto16 = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(40515)

            Next
        End If


        If salir = False Then


            ' With the copy flag set, two observation lines are added (copies, then the built
            ' observations); otherwise a single looked-up line is added.
            If copias.Length > 0 Then
                Dim DatosLineas1 As New DatosListados
                DatosLineas1.Texto1 = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(30974) + copias
                listaObservaciones.Add(DatosLineas1)
                DatosLineas1 = New DatosListados
                DatosLineas1.Texto1 = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(31011) + Observaciones
                listaObservaciones.Add(DatosLineas1)
            Else
                Dim DatosLineas As New DatosListados
                DatosLineas.Texto1 = CDataBaseLocalGlobal.ConsultaDevuelveUnDato(40564)
                listaObservaciones.Add(DatosLineas)
            End If
        End If

        ' Labels are translated through the same connection for every line, so each row carries
        ' its own copy of the captions.
        For Each lin As DatosListados In listaLineas
            lin.Texto48 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(31254))
            lin.Texto51 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(31267))
            lin.Texto29 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(26029))
            lin.Texto31 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(31290))
            lin.Texto52 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(31305))
            lin.Texto53 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(31316))
            lin.Texto45 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(6744))
            lin.Texto44 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(31327))
            lin.Texto47 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(25968))
            lin.Texto46 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(31350))
            lin.Texto37 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(25911))
            lin.Texto38 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(25928))
            lin.Texto39 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(25949))
            lin.Texto40 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(31377))
            lin.Texto43 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(31384))
            lin.Texto41 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(31395))
            lin.Texto42 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(31416))
            lin.Texto50 = traducirTexto(CConexion, CDataBaseLocalGlobal.ConsultaDevuelveUnDato(32171))
        Next

        ' These class fields hand the built lists to the report; nothing else in this method
        ' returns them.
        listaResultado = listaLineas
        listaSubInforme = listaDeAlbaranes

        ' TieneIRPF is only ever set to True here and is never reset when the amount is zero.
        If ImporteIRPF <> 0 Then
            TieneIRPF = True
        End If

    End Sub

End Class
