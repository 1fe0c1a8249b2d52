' Builds the data for a workshop quote or invoice report for the sale in NumeroVentaImprimir, with
' esPresupuesto choosing between quote mode and invoice mode. A detail query creates one
' DatosListados per line and accumulates totals. A single header row then copies those totals,
' customer, vehicle, date and payment values onto every line. A further query fills the subreport
' list, payment and IRPF observation lines are appended after CrearLineasObservaciones, and for
' invoices with TicketbaiActivado a QR image is written to disk. The method depends on many class
' fields (customer data, cSerie, bConnatPafToPDF, MuestraPagos) and sets bSinCoste,
' listaResultado, listaSubInforme and TieneIRPF.
Imports System.Data.OleDb
Imports System.IO
Imports ThoughtWorks.QRCode.Codec

Partial Public Class GenerarListado

    Public Sub CrearListadoPresupuestoTalleres()
        ' The document number is captured first and is used later as Texto1 of every line, with a
        ' fixed fallback when it is empty.
        Dim llApuntaNumVenta As String = cNumDocumento

        Dim listaDatos As New List(Of DatosListados)


        Dim cDatosPago As String = ""
        Dim dIRPF As Double = 0
        Dim dImporteRectificada As Double = 0
        Dim dImporteIBService As Double = 0
        Dim dImporteFrog As Double = 0
        Dim cDesgEntregaOld = Date.Now
        Dim cDesgIRPFOld As Date = cDesgEntregaOld
        Dim sDesgNumVenta As String = ""
        Dim sTextoIRPF As String = ""
        Dim flagIBService As Boolean = False
        ' The table names are spliced into every query below. Only sTabla01 changes in invoice
        ' mode; sTablaCab keeps the same value in both modes.
        Dim sTabla01 As String = StrReplicate("x", 31)
        Dim sTablaCab As String = StrReplicate("x", 31)

        If esPresupuesto = False Then
            sTabla01 = StrReplicate("X", 8)
            sTablaCab = StrReplicate("x", 31)
        End If

        If esPresupuesto Then
            ' flagIBService is only evaluated for quotes. It stays False for invoices, so the
            ' alternate vehicle columns read further down are only used in quote mode.
            flagIBService = UsarDatosEnvio()
        End If

        Dim cCampoCP_FV As String = StrReplicate("x", 11)

        ' Series "Q" (compared case-insensitively) gets a different value here, which ends up in
        ' Texto36 of every line.
        If UCase(cSerie) = "Q" Then
            cCampoCP_FV = StrReplicate("x", 13)
        End If

        ' bSinCoste is a class field. It later decides whether Numerico6 includes the extra
        ' amount, whether the header amount is subtracted from the totals, which subreport query
        ' runs and which label goes into Texto31.
        bSinCoste = EsVentaSinCoste(sTabla01, NumeroVentaImprimir)

        ' The detail query is built by string concatenation with the table name repeated. The sale
        ' number is appended last, after the invoice-only EmitirFactura condition has been
        ' inserted.
        Dim cSQl As String = StrReplicate("x", 31) & sTablaCab & StrReplicate("x", 19) & sTablaCab & StrReplicate("x", 97) & sTablaCab & StrReplicate("x", 21) & sTablaCab & StrReplicate("x", 24) & sTablaCab & StrReplicate("x", 28) & sTablaCab & StrReplicate("x", 44) & sTablaCab & StrReplicate("x", 29) & sTablaCab & StrReplicate("x", 25)

        If esPresupuesto = False Then
            cSQl &= ") And EmitirFactura"
        End If

        cSQl = cSQl & StrReplicate("x", 90) & sTablaCab & StrReplicate("x", 96) & sTablaCab & StrReplicate("x", 70) & NumeroVentaImprimir

        Dim DR As OleDbDataReader
        Dim lRectificativa As Boolean = False

        DR = oConexion.ConsultaBD(cSQl)

        ' Each detail row becomes one DatosListados, and the three running totals are accumulated
        ' from the same row values.
        While DR.Read
            Dim DL As New DatosListados
            DL.Numerico1 = NumeroVentaImprimir
            DL.Texto18 = CStr(DR(StrReplicate("X", 19)))

            DL.Texto19 = DR((StrReplicate("X", 4)))

            ' lRectificativa latches: once any row's text contains the search string, later rows
            ' skip the check.
            If (lRectificativa = False) Then
                If DR(StrReplicate("X", 4)).ToString.Contains(StrReplicate("X", 57)) Then
                    lRectificativa = True
                End If
            End If

            DL.Numerico2 = DR((StrReplicate("X", 6)))
            DL.Numerico3 = DR((StrReplicate("X", 5)))
            DL.Numerico4 = DR((StrReplicate("X", 20)))
            DL.Numerico5 = DR(StrReplicate("X", 7))
            DL.Numerico6 = DR((StrReplicate("X", 10)))
            If (bSinCoste = False) Then
                ' Outside the no-cost case, the line amount also includes the header-side amount
                ' that is later subtracted from the totals when bSinCoste is True.
                DL.Numerico6 = DR((StrReplicate("X", 10))) + DR(StrReplicate("x", 23))
            End If

            DL.Texto30 = ""
            If esPresupuesto = False Then
                If Not IsDBNull(DR(StrReplicate("X", 27))) Then
                    DL.Texto30 = StrReplicate("x", 4) & DR(StrReplicate("X", 21))
                    If Not IsDBNull(DR(StrReplicate("X", 31))) Then
                        DL.Texto30 = DL.Texto30 & StrReplicate("x", 5) & DR(StrReplicate("X", 25))
                    End If
                End If


                ' This block runs after the one above, so when its column is non-null it
                ' overwrites Texto30 rather than appending to it.
                If Not IsDBNull(DR(StrReplicate("X", 26))) Then
                    DL.Texto30 = StrReplicate("x", 6) & DR((StrReplicate("X", 26)))
                    If Not IsDBNull(DR(StrReplicate("X", 28))) Then
                        DL.Texto30 = DL.Texto30 & StrReplicate("x", 5) & DR(StrReplicate("X", 30))
                    End If
                End If
            End If

            ' Example: two rows with base amounts 100 and 50 and second amounts 21 and 10.5 give
            ' dImporteFrog 150, dImporteIBService 181.5 and dImporteRectificada 31.5.
            dImporteFrog += DR(StrReplicate("X", 10))
            dImporteIBService += DR(StrReplicate("X", 10)) + DR(StrReplicate("X", 20))
            dImporteRectificada += DR(StrReplicate("X", 20))

            listaDatos.Add(DL)
        End While
        DR.Close()

        ' The default report image is used unless a file named by cRutaImagenPdf exists under the
        ' same folder, in which case that file replaces it.
        Dim cRutaImagen As String = Application.StartupPath & Configuration.ImagenReport
        If Not IsDBNull(cRutaImagenPdf) OrElse cRutaImagenPdf.Length > 0 Then
            If File.Exists(Application.StartupPath & Configuration.ImagenReport & cRutaImagenPdf) Then
                cRutaImagen = Application.StartupPath & Configuration.ImagenReport & cRutaImagenPdf
            End If
        End If

        ' The header query includes one segment only for quotes and a different one only for
        ' invoices, chosen by the two IIf calls, before the common tail and the sale number.
        cSQl = StrReplicate("x", 31) & sTabla01 & StrReplicate("x", 155) & sTabla01 & StrReplicate("x", 26) & sTabla01 & StrReplicate("x", 61) & sTabla01 & StrReplicate("x", 42) & sTabla01 & StrReplicate("x", 34) & sTabla01 & StrReplicate("x", 144) & sTabla01 & StrReplicate("x", 37) & sTabla01 & StrReplicate("x", 29) & sTabla01 & StrReplicate("x", 46) & sTabla01 & StrReplicate("x", 36) & sTabla01 & StrReplicate("x", 53) &
            IIf(esPresupuesto, sTabla01 & StrReplicate("x", 237), "") &
            IIf(esPresupuesto = False, StrReplicate("x", 102), "") &
            StrReplicate("x", 45) & sTabla01 & StrReplicate("x", 32) & StrReplicate("x", 52) & StrReplicate("x", 16) & StrReplicate("x", 40) & StrReplicate("x", 63) & StrReplicate("x", 54) & StrReplicate("x", 48) & StrReplicate("x", 49) &
            StrReplicate("x", 62) & StrReplicate("x", 64) & StrReplicate("x", 65) & StrReplicate("x", 66) & StrReplicate("x", 67) & StrReplicate("x", 68) & StrReplicate("x", 69) &
            StrReplicate("x", 71) & StrReplicate("x", 72) & StrReplicate("x", 73) & StrReplicate("x", 74) &
            StrReplicate("x", 90) & sTabla01 & StrReplicate("x", 75) & sTabla01 & StrReplicate("x", 76) & StrReplicate("x", 96) & sTabla01 & StrReplicate("x", 77) & NumeroVentaImprimir
        DR = oConexion.ConsultaBD(cSQl)

        ' Only the first header row is used. If there is none, the detail lines keep only the
        ' values set in the first loop and no payment or IRPF text is built.
        If DR.Read Then

            If IsDBNull(DR(StrReplicate("X", 12))) = False Then
                If DR(StrReplicate("X", 12)) <> 0 Then
                    sDesgNumVenta = StrReplicate("x", 25)
                    dIRPF = DR(StrReplicate("X", 12))
                End If
            End If

            ' When both IRPF columns are non-zero, this second check wins and overwrites both
            ' sDesgNumVenta and dIRPF.
            If IsDBNull(DR(StrReplicate("X", 40))) = False Then
                If DR((StrReplicate("X", 40))) <> 0 Then
                    sDesgNumVenta = StrReplicate("x", 38)
                    dIRPF = (DR((StrReplicate("X", 40))))
                End If
            End If

            ' Example: with dImporteIBService 181.5, dImporteFrog 150 and a header amount of 5,
            ' the results are 176.5 and 145, the latter rounded to nDecimalesImportes digits.
            If bSinCoste Then
                dImporteIBService = dImporteIBService - DR(StrReplicate("x", 23))
                dImporteFrog = Math.Round((dImporteFrog - DR(StrReplicate("x", 23))), nDecimalesImportes, MidpointRounding.AwayFromZero)
            End If

            ' A null key is passed as -1 to obtnerNombreAseguradora.
            Dim sNombreAseguradora As String = obtnerNombreAseguradora(IIf(IsDBNull(DR(StrReplicate("X", 22))) = True, -1, DR(StrReplicate("X", 22))))

            ' Every line receives the same totals and header values, which is why later code can
            ' take shared values from the first line.
            For Each DL As DatosListados In listaDatos
                DL.Texto31 = IIf(bSinCoste = True, Configuration.SinCoste, Configuration.VentaEnGarantia)
                DL.Numerico30 = nDecimalesImportes
                DL.Numerico7 = dImporteIBService
                DL.Numerico8 = dImporteRectificada
                DL.Numerico9 = dImporteFrog
                DL.Numerico10 = DR(StrReplicate("x", 23))
                DL.Numerico11 = DR(StrReplicate("X", 41))
                DL.Texto21 = sDesgNumVenta
                DL.Numerico20 = dIRPF
                DL.Fecha1 = DR(StrReplicate("X", 43))
                DL.Texto20 = cDecribirIRPF
                DL.Texto41 = sNombreAseguradora
                DL.Texto42 = IIf(IsDBNull(DR(StrReplicate("X", 37))), "", DR((StrReplicate("X", 37))))
                ' A positive value in this column enables the vehicle block. Otherwise the lines
                ' show the fixed "Falta número de orden" text and empty vehicle fields, and
                ' Texto45 is left as it was.
                If DR((StrReplicate("X", 45))) > 0 Then

                    Dim cBastidor As String = ""
                    Dim cKilometros As String = ""
                    Dim cMatricula As String = ""
                    Dim cMarca As String = ""
                    Dim cModelo As String = ""
                    Dim cColor As String = ""
                    Dim cEncastre As String = ""
                    Dim cPotencia As String = ""
                    Dim cCilindrada As String = ""
                    Dim bMuestraDatosVehiculo As Boolean = False

                    If esVehiculoAutomoción Then
                        ' This vehicle query runs once for each line in listaDatos, and every run
                        ' uses the same sale number.
                        Dim cSQL_Veh As String = StrReplicate("x", 33) & NumeroVentaImprimir & StrReplicate("x", 27)
                        Dim DR_Veh As OleDbDataReader

                        DR_Veh = oConexion.ConsultaBD(cSQL_Veh)
                        If DR_Veh.Read Then

                            cMatricula = IIf(IsDBNull(DR_Veh(StrReplicate("X", 11))) = True, "", DR_Veh(StrReplicate("X", 11)))
                            cBastidor = IIf(IsDBNull(DR_Veh(StrReplicate("X", 46))) = True, "", DR_Veh(StrReplicate("X", 46)))
                            cModelo = IIf(IsDBNull(DR_Veh(StrReplicate("X", 17))) = True, "", DR_Veh(StrReplicate("X", 17)))
                            cCilindrada = IIf(IsDBNull(DR_Veh(StrReplicate("X", 47))) = True, "", DR_Veh(StrReplicate("X", 47)))
                            cKilometros = IIf(IsDBNull(DR_Veh(StrReplicate("X", 14))) = True, "", DR_Veh(StrReplicate("X", 14)))
                            cMarca = IIf(IsDBNull(DR_Veh(StrReplicate("X", 16))) = True, "", DR_Veh(StrReplicate("X", 16)))
                            cPotencia = IIf(IsDBNull(DR_Veh(StrReplicate("X", 48))) = True, "", DR_Veh(StrReplicate("X", 48)))
                            cEncastre = IIf(IsDBNull(DR_Veh(StrReplicate("X", 18))) = True, "", DR_Veh(StrReplicate("X", 18)))
                            cColor = IIf(IsDBNull(DR_Veh(StrReplicate("X", 29))) = True, "", DR_Veh(StrReplicate("X", 29)))
                            bMuestraDatosVehiculo = True
                        End If

                        DR_Veh.Close()
                    End If

                    ' Values from the vehicle query take precedence. When that query is skipped or
                    ' returns no row, the fields fall back to header columns.
                    If bMuestraDatosVehiculo Then
                        DL.Texto8 = cMatricula
                        DL.Texto9 = cKilometros
                        DL.Texto10 = cBastidor
                        DL.Texto11 = cMarca
                        DL.Texto12 = cEncastre
                        DL.Texto13 = cPotencia
                        DL.Texto14 = cModelo
                        DL.Texto15 = cCilindrada
                        DL.Texto45 = cColor
                    Else
                        DL.Texto8 = IIf(IsDBNull(DR(StrReplicate("X", 11))) = True, "", DR(StrReplicate("X", 11)))
                        DL.Texto9 = IIf(IsDBNull(DR(StrReplicate("X", 14))) = True, "", DR(StrReplicate("X", 14)))
                        DL.Texto11 = IIf(IsDBNull(DR(StrReplicate("X", 16))) = True, "", DR(StrReplicate("X", 16)))
                        ' Quotes that use shipping data read the frame, engine and model fields
                        ' from a different set of header columns.
                        If esPresupuesto And flagIBService Then

                            DL.Texto10 = IIf(IsDBNull(DR(StrReplicate("X", 33))) = True, "", DR(StrReplicate("X", 33)))
                            DL.Texto12 = IIf(IsDBNull(DR(StrReplicate("X", 35))) = True, "", DR(StrReplicate("X", 35)))
                            DL.Texto13 = IIf(IsDBNull(DR(StrReplicate("X", 36))) = True, "", DR(StrReplicate("X", 36)))
                            DL.Texto14 = IIf(IsDBNull(DR(StrReplicate("X", 49))) = True, "", DR(StrReplicate("X", 49)))
                            DL.Texto15 = IIf(IsDBNull(DR(StrReplicate("X", 50))) = True, "", DR(StrReplicate("X", 50)))
                        Else
                            DL.Texto10 = IIf(IsDBNull(DR(StrReplicate("X", 13))) = True, "", DR(StrReplicate("X", 13)))
                            DL.Texto12 = IIf(IsDBNull(DR((StrReplicate("X", 18)))) = True, "", DR((StrReplicate("X", 18))))
                            DL.Texto13 = IIf(IsDBNull(DR((StrReplicate("X", 15)))) = True, "", DR((StrReplicate("X", 15))))
                            DL.Texto14 = IIf(IsDBNull(DR((StrReplicate("X", 66)))) = True, "", DR((StrReplicate("X", 66))))
                            DL.Texto15 = IIf(IsDBNull(DR((StrReplicate("X", 52)))) = True, "", DR((StrReplicate("X", 52))))
                        End If
                        DL.Texto45 = IIf(IsDBNull(DR(StrReplicate("X", 29))) = True, "", (DR(StrReplicate("X", 29))))
                    End If
                Else

                    DL.Texto8 = "Falta número de orden"
                    DL.Texto9 = ""
                    DL.Texto10 = ""
                    DL.Texto11 = ""
                    DL.Texto12 = ""
                    DL.Texto13 = ""
                    DL.Texto14 = ""
                    DL.Texto15 = ""

                End If

                ' Empty class-level values are replaced by fixed fallback strings for the number,
                ' account, notes, address, day and month. The hour, series, seller and note fields
                ' become empty instead.
                DL.Texto16 = IIf(esPresupuesto, Configuration.PresupuestoSinRealizar, Configuration.PresupuestoTaller)
                DL.Texto1 = IIf(llApuntaNumVenta.Length = 0, StrReplicate("x", 29), llApuntaNumVenta)
                DL.Texto2 = IIf(cCuenta.Length = 0, StrReplicate("0", 20), cCuenta)
                DL.Texto7 = IIf(cObservaciones.Length = 0, StrReplicate("0", 24), cObservaciones)
                DL.Texto3 = IIf(cDireccion.Length = 0, StrReplicate("0", 51), cDireccion)
                DL.Texto6 = IIf(dFechaFact.Length = 0, StrReplicate("0", 8), dFechaFact)
                DL.Texto4 = IIf(hFechaFact.Length = 0, "", hFechaFact)
                DL.Texto5 = IIf(mFechaFact.Length = 0, StrReplicate("0", 6), mFechaFact)
                DL.Texto25 = IIf(cSerie.Length = 0, "", cSerie)
                DL.Texto26 = IIf(cVendedor.Length = 0, "", cVendedor)
                DL.Texto27 = IIf(cNota.Length = 0, "", cNota)
                DL.Texto34 = cFiscalName
                DL.Texto35 = cRutaImagen
                DL.Texto36 = cCampoCP_FV

                ' Texto17 starts with the header date's year plus a fixed suffix only when
                ' bConnatPafToPDF is set. Otherwise it starts empty.
                DL.Texto17 = IIf(bConnatPafToPDF, Year(DR(StrReplicate("X", 43))) & StrReplicate("x", 3), "")

                If ((esPresupuesto = False)) Then
                    DL.Texto17 = DL.Texto17 & cPrefijoNumero
                    If (DL.Texto17.Length > 0) Then
                        DL.Texto17 = DL.Texto17 & StrReplicate("x", 3)
                        ' Str puts a leading space before a non-negative number, so sale 123 gives
                        ' length 4 and the loop runs for i = 0 to 4, appending five padding
                        ' characters. Padding is added only when Texto17 is non-empty after
                        ' cPrefijoNumero is appended.
                        For i As Integer = 0 To 8 - Str(NumeroVentaImprimir).Length Step 1
                            DL.Texto17 = DL.Texto17 & StrReplicate("X", 1)
                        Next
                    End If
                End If

                If IsDBNull(DR(StrReplicate("X", 42))) = False Then
                    If DR(StrReplicate("X", 44)) > 0 Then

                        ' CargarDatosVehiculo runs before the next assignments, so those fields
                        ' reflect whatever that call leaves in the class fields.
                        CargarDatosVehiculo(DR(StrReplicate("X", 44)))

                        DL.Texto48 = IIf(cModelo.Length = 0, StrReplicate("0", 23), cModelo)
                        DL.Texto43 = IIf(cNumMotor.Length = 0, StrReplicate("0", 20), cNumMotor)
                        DL.Texto44 = IIf(cNumBastidor.Length = 0, StrReplicate("0", 57), cNumBastidor)
                        DL.Texto47 = IIf(cModeloDeVehiculo.Length = 0, "", cModeloDeVehiculo)
                        DL.Texto46 = IIf(cBastidorDeVehiculo.Length = 0, "", cBastidorDeVehiculo)
                        DL.Texto69 = IIf(cIdClienteActiva.Length = 0, "", cIdClienteActiva)
                    End If
                End If
                DL.Texto22 = cPoblacion
                DL.Texto28 = cProvincia
                DL.Numerico29 = cCodigoPostal
                DL.Numerico28 = nTelefonoCentral
                ' A value of -1 in this column selects the IRPF observation text used when no
                ' payment lines are added.
                If IsDBNull(DR(StrReplicate("X", 79))) = False Then
                    If DR(StrReplicate("X", 79)) = -1 Then
                        sTextoIRPF = StrReplicate("x", 15)
                    End If
                End If
                If (esPresupuesto = False) Then
                    ' The payment text is rebuilt on each pass from the same header row. Each
                    ' optional value is preceded by 20 spaces and is dropped when null, and the
                    ' final part falls back to the header date when its own column is null.
                    cDatosPago = StrReplicate("X", 128) & IIf(IsDBNull(DR(StrReplicate("X", 126))) = True, "", DR(StrReplicate("X", 126)))

                    cDatosPago = cDatosPago & IIf(IsDBNull(DR(StrReplicate("X", 53))) = True, "", StrReplicate(" ", 20) & DR(StrReplicate("X", 53)))

                    cDatosPago = cDatosPago & IIf(IsDBNull(DR(StrReplicate("x", 26))) = True, "", StrReplicate(" ", 20) & DR(StrReplicate("x", 26)))

                    cDatosPago = cDatosPago & StrReplicate("X", 51)

                    cDatosPago = cDatosPago & IIf(IsDBNull(DR(StrReplicate("X", 55))), DR(StrReplicate("X", 43)), DR(StrReplicate("X", 55)))
                End If

                ' For quotes, a non-null value is appended to the town text, after a fixed
                ' separator.
                If esPresupuesto AndAlso IsDBNull(DR(StrReplicate("X", 112))) = False Then
                    DL.Texto22 = DL.Texto22 & StrReplicate("X", 23) & DR(StrReplicate("X", 112))
                End If
            Next
        End If

        DR.Close()

        Dim listaSub As New List(Of DatosListados)()

        ' bSinCoste chooses between two subreport queries. Both filter by the sale number and
        ' share the same tail.
        If bSinCoste = False Then
            cSQl = StrReplicate("x", 17) & sTablaCab & StrReplicate("x", 20) & NumeroVentaImprimir
        Else
            cSQl = StrReplicate("x", 44) & sTablaCab & StrReplicate("x", 20) & NumeroVentaImprimir
        End If
        cSQl = cSQl & StrReplicate("x", 122)

        DR = oConexion.ConsultaBD(cSQl)

        ' Each subreport row carries four numeric values, plus the fiscal name and the decimal
        ' count used for formatting.
        While DR.Read()
            Dim DL As New DatosListados

            DL.Numerico1 = DR(StrReplicate("X", 62))
            DL.Numerico2 = (DR(StrReplicate("X", 63)))
            DL.Numerico3 = DR(StrReplicate("X", 64))
            DL.Numerico4 = DR((StrReplicate("X", 65)))
            DL.Texto34 = cFiscalName
            DL.Numerico30 = nDecimalesImportes
            listaSub.Add(DL)
        End While

        DR.Close()

        ' CrearLineasObservaciones runs before the payment and IRPF lines below, so those lines
        ' are added to listaObservaciones after it runs.
        CrearLineasObservaciones()
        Dim bHayPago As Boolean = False
        If esPresupuesto = False Then
            ' The running amount starts from the first line's Numerico11, which every line shares,
            ' or from zero when listaDatos is empty.
            Dim dDescuento As Double = If(listaDatos.Count > 0, listaDatos(0).Numerico11, 0.0)
            Dim bAplicado As Boolean = False
            cSQl = StrReplicate("x", 18) & NumeroVentaImprimir
            DR = oConexion.ConsultaBD(cSQl)
            If DR.Read Then
                ' A zero in this column means payments were applied, and the list of payments is
                ' loaded next. Any other value counts as a payment already present. With no row,
                ' neither flag is set.
                If DR(StrReplicate("X", 60)) = 0 Then
                    bAplicado = True
                Else
                    bHayPago = True
                End If
            End If
            DR.Close()

            If bAplicado Then
                Dim bUsarPresupuesto As Boolean = True

                ' Inside this branch sTabla01 was set on the invoice path, so this evaluates to
                ' False. The Boolean is concatenated into the SQL as its text form.
                If sTabla01 = StrReplicate("X", 8) Then
                    bUsarPresupuesto = False
                Else
                    bUsarPresupuesto = True
                End If

                cSQl = StrReplicate("x", 29) & NumeroVentaImprimir & StrReplicate("x", 80) & bUsarPresupuesto & StrReplicate("x", 8)
                cSQl = cSQl & StrReplicate("x", 51)
                DR = oConexion.ConsultaBD(cSQl)
                DR.Close()

                Dim dtCambios = oConexion.ConsultaBD_DataTable(cSQl)

                If dtCambios.Rows.Count > 0 Then
                    bHayPago = True
                    For Each dr2 As DataRow In dtCambios.Rows
                        ' Example: starting at 200 with payments of 50 and 30.25 and two decimals,
                        ' the balance goes to 150 and then to 119.75. Each payment line shows its
                        ' date, amount, number and running balance.
                        dDescuento = Math.Round(dDescuento - dr2(StrReplicate("X", 56)), nDecimalesImportes, MidpointRounding.AwayFromZero)
                        Dim DL2 As New DatosListados
                        DL2.Texto1 = dr2(StrReplicate("X", 43)) & " " & dr2(StrReplicate("X", 56)) & " FT/" & dr2(StrReplicate("X", 58)) & StrReplicate("x", 12) & dDescuento
                        listaObservaciones.Add(DL2)
                    Next
                End If
                ' MuestraPagos replaces the document title in Texto16 on every line.
                If MuestraPagos Then
                    For Each DL As DatosListados In listaDatos
                        DL.Texto16 = StrReplicate("X", 86)
                    Next
                End If


            End If
        End If

        ' When no payment was found, IRPF cases get two observation lines (the IRPF note and the
        ' payment text built above). Otherwise a single line with the quote or workshop label is
        ' added.
        If bHayPago = False Then
            If sTextoIRPF.Length > 0 Then
                Dim DL As New DatosListados
                DL.Texto1 = Configuration.ObservacionesPago & sTextoIRPF
                listaObservaciones.Add(DL)
                DL = New DatosListados
                DL.Texto1 = StrReplicate("x", 14) & cDatosPago
                listaObservaciones.Add(DL)
            Else
                Dim DL As New DatosListados
                DL.Texto1 = IIf(esPresupuesto, Configuration.PresupuestoSinRealizar, Configuration.PresupuestoTaller) & Configuration.DDPPdTA
                listaObservaciones.Add(DL)
            End If
        End If

        If esPresupuesto = False Then
            If TicketbaiActivado Then
                Dim cFirmaQRPNG As String = ""
                Dim cFrase As String = ""
                If TicketbaiActivado Then
                    Dim DR_TBAI As OleDbDataReader
                    ' The TicketBAI row supplies the legal phrase, which is copied to every line
                    ' when non-empty, and the QR payload. Missing columns become empty strings.
                    DR_TBAI = oConexion.ConsultaBD(StrReplicate("X", 102) & NumeroVentaImprimir)
                    If DR_TBAI.Read Then
                        cFrase = IIf(IsDBNull(DR_TBAI(StrReplicate("X", 23))) = True, "", DR_TBAI(StrReplicate("X", 23)))
                        cFirmaQRPNG = IIf(IsDBNull(DR_TBAI(StrReplicate("X", 61))) = True, "", DR_TBAI(StrReplicate("X", 61)))
                    End If
                    DR_TBAI.Close()

                    If cFrase.Length > 0 Then
                        For Each DL As DatosListados In listaDatos
                            DL.Texto32 = cFrase
                        Next
                    End If

                    Dim nSizeQR As Single = 30

                    If cFirmaQRPNG.Length > 0 Then

                        ' The QR is drawn black on an opaque white background in byte mode at
                        ' scale 3, with the payload encoded as UTF-8.
                        Dim BackGroundQR As Integer = System.Drawing.Color.FromArgb(255, 255, 255, 255).ToArgb()
                        Dim ForeGroundQR As Integer = System.Drawing.Color.FromArgb(255, 0, 0, 0).ToArgb()
                        Dim qrEncoder As New QRCodeEncoder()
                        qrEncoder.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                        qrEncoder.QRCodeScale = Integer.Parse(3)
                        qrEncoder.QRCodeVersion = 0
                        qrEncoder.QRCodeBackgroundColor = System.Drawing.Color.FromArgb(BackGroundQR)
                        qrEncoder.QRCodeForegroundColor = System.Drawing.Color.FromArgb(ForeGroundQR)
                        Try
                            Dim imagenQR As System.Drawing.Image
                            imagenQR = qrEncoder.Encode(cFirmaQRPNG, System.Text.Encoding.UTF8)
                            nSizeQR = imagenQR.Height
                            ' The PNG is saved to one fixed path under the startup folder, so each
                            ' run replaces the previous image, and every line points to that same
                            ' file.
                            imagenQR.Save(Application.StartupPath & Configuration.ImagenQRTBAI, System.Drawing.Imaging.ImageFormat.Png)
                            imagenQR.Dispose()
                            For Each DL As DatosListados In listaDatos
                                ' If encoding or saving throws, the exception is shown and
                                ' Texto33 stays unset, so the report prints without the QR path.
                                DL.Texto33 = Application.StartupPath & Configuration.ImagenQRTBAI
                            Next
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If

        End If
        ' Each of the 22 labels is translated once per line, so the number of traducirTexto calls
        ' grows with the number of lines.
        For Each DL As DatosListados In listaDatos
            DL.Texto58 = traducirTexto(oConexion, StrReplicate("x", 11))
            DL.Texto51 = traducirTexto(oConexion, StrReplicate("x", 12))
            DL.Texto59 = traducirTexto(oConexion, Configuration.CCCDMDFCACCADDIFDC)
            DL.Texto60 = traducirTexto(oConexion, StrReplicate("x", 21))
            DL.Texto52 = traducirTexto(oConexion, StrReplicate("x", 4))
            DL.Texto53 = traducirTexto(oConexion, StrReplicate("x", 22))
            DL.Texto54 = traducirTexto(oConexion, Configuration.CCCDTDADDMPADDI)

            DL.Texto55 = traducirTexto(oConexion, StrReplicate("x", 15))
            DL.Texto56 = traducirTexto(oConexion, StrReplicate("x", 9))
            DL.Texto57 = traducirTexto(oConexion, StrReplicate("x", 10))
            DL.Texto37 = traducirTexto(oConexion, StrReplicate("x", 14))
            DL.Texto38 = traducirTexto(oConexion, Configuration.CCCDN)
            DL.Texto39 = traducirTexto(oConexion, Configuration.CCCDVDtDFCADDII)

            DL.Texto40 = traducirTexto(oConexion, StrReplicate("x", 5))
            DL.Texto63 = traducirTexto(oConexion, Configuration.CCCDRDtDA)
            DL.Texto61 = traducirTexto(oConexion, StrReplicate("x", 17))
            DL.Texto62 = traducirTexto(oConexion, StrReplicate("x", 8))
            DL.Texto50 = traducirTexto(oConexion, StrReplicate("x", 3))
            DL.Texto64 = traducirTexto(oConexion, StrReplicate("x", 33))
            DL.Texto66 = traducirTexto(oConexion, StrReplicate("x", 47))
            DL.Texto67 = traducirTexto(oConexion, Configuration.CCCD_Matricula)
            DL.Texto68 = traducirTexto(oConexion, StrReplicate("x", 30))
            DL.Texto65 = traducirTexto(oConexion, StrReplicate("x", 16))
        Next
        ' The class fields receive the same list instances that were filled here, not copies.
        listaResultado = listaDatos
        listaSubInforme = listaSub

        ' TieneIRPF is only ever set to True here, when an IRPF percentage was found. A zero value
        ' leaves the field unchanged.
        If dIRPF = 0 Then
        Else
            TieneIRPF = True
        End If
    End Sub

End Class
