' Builds the report rows for a delivery note of the sale numbered NumeroVentaImprimir, reading
' from the quote tables (cabpre/ivapre) when esPresupuesto is True and from the invoice tables
' (cabfac/ivafac) otherwise. The tax-line table gives one DatosListados row per line and the
' running totals. Translated labels are then written onto every row. Next, the single header row,
' joined with clientes, stamps totals, withholding, dates, shipping or contact data, client fields
' and the note number onto each row. A second read of the line table fills the sub-report list.
' The results go to listaResultado, listaSubInforme and TieneIRPF.
Partial Public Class GenerarListado

    Public Sub CrearListadoNotaEntrega()

        ' Taken once here and used later for Texto1, where an empty address falls back to the
        ' "Street:" placeholder.
        Dim direccion As String = direccionCliente

        Dim tieneNCF As Boolean = False
        Dim tieneRTN As Boolean = False
        Dim ListaDatosListados As New List(Of DatosListados)
        Dim TextoIrpf As String = ""
        Dim ValorIrpf As Double = 0
        Dim BaseImponibleTotal As Double = 0
        Dim TotalFinal As Double = 0
        Dim CuotaTotal As Double = 0
        Dim FechaFecUltimo As Date = Date.Now
        Dim Turno As String = ""
        Dim CodigoOriginal1 As String = ""
        Dim pReemplazoEuro As Boolean = False

        Dim pTabla = "cabpre"
        Dim pTablaAux = "ivapre"
        If esPresupuesto = False Then
            pTabla = "cabfac"
            pTablaAux = "ivafac"
        End If

        ' Decides whether the shipping columns (PROVEENVIO, CPENVIO, NOMBREENVIO...) or the
        ' client's own columns (PRO, POB, NOMBRECONTACTO...) fill the delivery block when no
        ' collas data is found.
        pReemplazoEuro = UsarDatosEnvio()

        ' Only copied into Texto36 on every row; both joins in this method still use CLIENTE.
        Dim pCampoJoinCliente = "CLIENTE"

        If UCase(PedidoCliente) = "GARANTIZAR" Then
            pCampoJoinCliente = "CODIGO"
        End If

        ' This flag changes four things below: whether line TOTAL is added into Numerico6, whether
        ' the header TOTAL is subtracted from the totals, the COPIA/ORIGINAL mark, and which
        ' column the sub-report reads as NOTA.
        esManipuladoLicencia = ManipuladoLicencia(pTabla, NumeroVentaImprimir)

        Dim Consulta = "SELECT NOM,DIR," & pTablaAux & ".PVP," & pTablaAux & ".TIPODTO," & pTablaAux & ".PORCENTA," & pTablaAux & ".CUOTAIVA," &
                       pTablaAux & ".BASEIMPO," & pTablaAux & ".TOTAL," & pTablaAux & ".NFACTU," & pTablaAux & ".NSERIE"

        If esPresupuesto = False Then
            ' These columns exist only in the invoice query, so the loop below reads them only
            ' under the same esPresupuesto = False test.
            Consulta = Consulta & ",MATRICULA1,CONDUCTOR,RUTA,NOMBRERUTA,OBS,OBS2,OBSERVA2"
        End If

        Consulta = Consulta & " FROM " & pTablaAux & " WHERE " & pTablaAux & ".NFACTU=" & NumeroVentaImprimir

        Dim pDataReader = cConexionNet.ConsultaBD_DataTableReader(Consulta)
        Do While pDataReader.Read

            Dim c As New DatosListados

            c.Numerico1 = NumeroVentaImprimir
            c.Texto18 = pDataReader("NOM")
            c.Texto19 = pDataReader("DIR")
            ' Each flag latches True as soon as any line's DIR holds the marker. The RTN test
            ' upper-cases DIR first, while the NCF test is case-sensitive.
            If tieneNCF = False Then
                If pDataReader("DIR").ToString.Contains("NCF:") Then
                    tieneNCF = True
                End If
            End If
            If tieneRTN = False Then
                If UCase(pDataReader("DIR")).ToString.Contains("RTN:") Then
                    tieneRTN = True
                End If
            End If
            c.Numerico2 = CDbl(pDataReader("PVP"))
            c.Numerico3 = CDbl(pDataReader("TIPODTO"))
            c.Numerico4 = CDbl(pDataReader("CUOTAIVA"))
            c.Numerico5 = CDbl(pDataReader("PORCENTA"))
            c.Numerico6 = CDbl(pDataReader("BASEIMPO"))
            ' Without the licence condition the base column carries BASEIMPO plus the line TOTAL,
            ' for example 100 + 5 = 105. With it, it keeps the plain 100 stored just above.
            If esManipuladoLicencia = False Then
                c.Numerico6 = pDataReader("BASEIMPO") + pDataReader("TOTAL")
            End If
            c.Texto30 = ""
            If esPresupuesto = False Then
                If IsDBNull(pDataReader("MATRICULA1")) = False Then
                    c.Texto30 = "DRIVER NAME: " & pDataReader("CONDUCTOR")
                    If IsDBNull(pDataReader("RUTA")) = False Then
                        c.Texto30 = c.Texto30 & " | ROUTE " & pDataReader("NOMBRERUTA")
                    End If
                End If
                ' A non-null OBS replaces any driver/route text built above rather than appending
                ' to it. For example, CONDUCTOR "J" with OBS "X" ends as "NOTES: X".
                If IsDBNull(pDataReader("OBS")) = False Then
                    c.Texto30 = "NOTES: " & pDataReader("OBS")
                    If IsDBNull(pDataReader("OBS2")) = False Then
                        c.Texto30 = c.Texto30 & " | ROUTE " & pDataReader("OBSERVA2")
                    End If
                End If
            End If

            ' These running sums feed every row later. Two lines of base 100 / VAT 21 and base 50
            ' / VAT 10.5 give a base of 150, VAT of 31.5 and TotalFinal of 181.5.
            BaseImponibleTotal = BaseImponibleTotal + pDataReader("BASEIMPO")
            TotalFinal = TotalFinal + (pDataReader("BASEIMPO") + pDataReader("CUOTAIVA"))
            CuotaTotal = CuotaTotal + pDataReader("CUOTAIVA")

            ListaDatosListados.Add(c)

        Loop

        pDataReader.Close()

        ' Called once, ahead of the label loop that calls traducirTexto for every row.
        CargarTraducciones()

        ' This loop runs before the header values are copied, so the copy or original mark (Texto31)
        ' and the shipping and contact fields (Texto40 to Texto42, Texto45) keep their data over
        ' these labels.
        For Each pData As DatosListados In ListaDatosListados
            pData.Texto48 = traducirTexto(cConexionNet, "ORDER")
            pData.Texto51 = traducirTexto(cConexionNet, "INVOICE")
            pData.Texto29 = traducirTexto(cConexionNet, "DOCUMENT")

            pData.Texto31 = traducirTexto(cConexionNet, "CLIENT")
            pData.Texto52 = traducirTexto(cConexionNet, "ORDERS")
            pData.Texto53 = traducirTexto(cConexionNet, "INVOICES")
            pData.Texto45 = traducirTexto(cConexionNet, "ARTICLE")
            pData.Texto44 = traducirTexto(cConexionNet, "DESCRIPTION")
            pData.Texto47 = traducirTexto(cConexionNet, "INVOICEN")
            pData.Texto46 = traducirTexto(cConexionNet, "DATE")

            pData.Texto37 = traducirTexto(cConexionNet, "BASE")
            pData.Texto38 = traducirTexto(cConexionNet, "VAT")
            pData.Texto39 = traducirTexto(cConexionNet, "TOTAL")
            pData.Texto40 = traducirTexto(cConexionNet, "TAX")
            pData.Texto43 = traducirTexto(cConexionNet, "CODE")
            pData.Texto41 = traducirTexto(cConexionNet, "TAXBASE")
            pData.Texto42 = traducirTexto(cConexionNet, "PERCENT")
            pData.Texto50 = traducirTexto(cConexionNet, "CUSTOMER")
        Next

        ' Texto35 receives this image path. The default signature file is used unless the file
        ' named by firmaNotaEntrega exists in the same Firmas folder.
        Dim fecha = Application.StartupPath & "\VistasRTF\notaentrega\Firmas\firmaNotaEntrega.jpg"
        If IsDBNull(firmaNotaEntrega) = False OrElse firmaNotaEntrega.Length > 0 Then
            If IO.File.Exists(Application.StartupPath & "\VistasRTF\notaentrega\Firmas\" & firmaNotaEntrega) Then
                fecha = Application.StartupPath & "\VistasRTF\notaentrega\Firmas\" & firmaNotaEntrega
            End If
        End If

        ' The quote-only column NOTAFPED and the invoice-only date columns are added by the same
        ' esPresupuesto test used when reading them. The LEFT JOIN still returns the header when
        ' no client matches, leaving client columns null, which every read below handles with
        ' IsDBNull.
        Consulta = "SELECT " & pTabla & ".NFACTU," & pTabla & ".NSERIE," & pTabla & ".FECHA," & pTabla & ".CLIENTE," &
             pTabla & ".TOTAL," & pTabla & ".TOTALPOR," & pTabla & ".DEBE," & pTabla & ".DEBE2,CAJON,PUNTOS," &
             If(esPresupuesto, pTabla & ".NOTAFPED,", "") &
             If(esPresupuesto = False, "PORCOMI,FECHAAPLAZ2,FECHAAPLAZ3,FECHAVTO,", "") &
             "DIRENVIO,ENTRECALLE," & pTabla & ".TELEFONO," &
             "PROVEENVIO,CPENVIO,POBLENVIO,TELEFONO2,PAISENVIO," &
             "NOMENVIO,NOMBREENVIO,HORARIOENVIO,OBSENVIO,DIRECCIONENVIO,TELEFONOENVIO," &
             "PRO,ELECTRAGT,POB,FAX,PAIS,NOMCONTACTO,NOMBRECONTACTO,HORARIO,OBSENTREGA,SACCOSREY" &
             " FROM " & pTabla & " LEFT JOIN clientes ON " & pTabla & ".CLIENTE=clientes.CODIGO" &
             " WHERE " & pTabla & ".NFACTU=" & NumeroVentaImprimir
        pDataReader = cConexionNet.ConsultaBD_DataTableReader(Consulta)


        ' Only the first header row is used. If none is found, the rows keep just their line data
        ' and translated labels.
        If pDataReader.Read Then
            If IsDBNull(pDataReader("DEBE")) = False Then
                If pDataReader("DEBE") <> 0 Then
                    TextoIrpf = "Importe Irpf (Rte em Fte)"
                    ValorIrpf = pDataReader("DEBE")
                End If
            End If

            ' DEBE2 is tested after DEBE, so when both are non-zero DEBE2's text and amount win.
            ' For example, DEBE 10 and DEBE2 4 leave ValorIrpf at 4.
            If IsDBNull(pDataReader("DEBE2")) = False Then
                If pDataReader("DEBE2") <> 0 Then
                    TextoIrpf = "Importe Irpf (Outros)"
                    ValorIrpf = pDataReader("DEBE2")
                End If
            End If
            ' Under the licence condition the header TOTAL is taken back off both totals, and the
            ' base is rounded to LineasCliente decimals away from zero. For example, base 150.005
            ' minus 20 with 2 decimals gives 130.01.
            If esManipuladoLicencia Then
                TotalFinal = TotalFinal - pDataReader("TOTAL")
                BaseImponibleTotal = Math.Round(BaseImponibleTotal - pDataReader("TOTAL"), LineasCliente, MidpointRounding.AwayFromZero)
            End If

            ' Header values are the same for every line, so they are copied onto each row so the
            ' report can print them from any row.
            For Each c In ListaDatosListados

                c.Texto31 = If(esManipuladoLicencia, "COPIA", "ORIGINAL")
                c.Numerico30 = LineasCliente
                c.Numerico7 = TotalFinal
                c.Numerico8 = CuotaTotal
                c.Numerico9 = BaseImponibleTotal
                c.Numerico10 = pDataReader("TOTAL")
                c.Numerico11 = pDataReader("TOTALPOR")
                c.Texto21 = TextoIrpf
                c.Numerico20 = ValorIrpf
                c.Fecha1 = pDataReader("FECHA")
                c.Texto20 = DecimalesFormatoLinea
                ' A positive CAJON selects real delivery data. Otherwise Texto8 gets a fixed
                ' banner, and Texto9 to Texto15 are blanked.
                If pDataReader("CAJON") > 0 Then
                    Dim mescollas As String = ""
                    Dim halleycollas As String = ""
                    Dim mccollas As String = ""
                    Dim harleycollas As String = ""
                    Dim kawacollas As String = ""
                    Dim enduracollas As String = ""
                    Dim rushcollas As String = ""
                    Dim electragtcollas As String = ""
                    Dim saccosreycollas As String = ""
                    Dim tieneCollas As Boolean = False
                    If pCollas Then
                        ' Runs once per line row inside this loop. Only the first collas row for
                        ' the sale with at least one non-zero marker column is read.
                        Dim Consulta1 = "SELECT DIRENVIO,HC,MC,HARLEY,ENTRECALLE,TELEFONO,RUSH,ELECTRAGT,SACCOSREY FROM collas WHERE NFACTU=" & NumeroVentaImprimir & " AND (HC<>0 OR MC<>0 OR HARLEY<>0 OR RUSH<>0 OR ELECTRAGT<>0 OR SACCOSREY<>0)"
                        Dim useerCollas As DataTableReader
                        useerCollas = cConexionNet.ConsultaBD_DataTableReader(Consulta1)
                        If useerCollas.Read Then

                            mescollas = If(IsDBNull(useerCollas("DIRENVIO")), "", useerCollas("DIRENVIO"))
                            halleycollas = If(IsDBNull(useerCollas("HC")), "", useerCollas("HC"))
                            mccollas = If(IsDBNull(useerCollas("MC")), "", useerCollas("MC"))
                            harleycollas = If(IsDBNull(useerCollas("HARLEY")), "", useerCollas("HARLEY"))
                            kawacollas = If(IsDBNull(useerCollas("ENTRECALLE")), "", useerCollas("ENTRECALLE"))
                            enduracollas = If(IsDBNull(useerCollas("TELEFONO")), "", useerCollas("TELEFONO"))
                            rushcollas = If(IsDBNull(useerCollas("RUSH")), "", useerCollas("RUSH"))
                            electragtcollas = If(IsDBNull(useerCollas("ELECTRAGT")), "", useerCollas("ELECTRAGT"))
                            saccosreycollas = If(IsDBNull(useerCollas("SACCOSREY")), "", useerCollas("SACCOSREY"))
                            tieneCollas = True

                        End If
                        useerCollas.Close()
                    End If

                    ' The collas values replace the header's delivery data entirely, including
                    ' Texto45.
                    If tieneCollas Then
                        c.Texto8 = mescollas
                        c.Texto9 = kawacollas
                        c.Texto10 = halleycollas
                        c.Texto11 = enduracollas
                        c.Texto12 = electragtcollas
                        c.Texto13 = rushcollas
                        c.Texto14 = mccollas
                        c.Texto15 = harleycollas
                        c.Texto45 = saccosreycollas
                    Else

                        c.Texto8 = If(IsDBNull(pDataReader("DIRENVIO")), "", pDataReader("DIRENVIO"))
                        c.Texto9 = If(IsDBNull(pDataReader("ENTRECALLE")), "", pDataReader("ENTRECALLE"))
                        c.Texto11 = If(IsDBNull(pDataReader("TELEFONO")), "", pDataReader("TELEFONO"))
                        ' The shipping name, hours and notes go to Texto40 to Texto42. A non-empty
                        ' DIRECCIONENVIO or TELEFONOENVIO then overrides the address and phone
                        ' already taken from DIRENVIO and TELEFONO.
                        If pReemplazoEuro = True Then
                            c.Texto10 = If(IsDBNull(pDataReader("PROVEENVIO")), "", pDataReader("PROVEENVIO"))
                            c.Texto12 = If(IsDBNull(pDataReader("CPENVIO")), "", pDataReader("CPENVIO"))
                            c.Texto13 = If(IsDBNull(pDataReader("POBLENVIO")), "", pDataReader("POBLENVIO"))
                            c.Texto14 = If(IsDBNull(pDataReader("TELEFONO2")), "", pDataReader("TELEFONO2"))
                            c.Texto15 = If(IsDBNull(pDataReader("PAISENVIO")), "", pDataReader("PAISENVIO"))
                            c.Texto40 = If(IsDBNull(pDataReader("NOMBREENVIO")), "", pDataReader("NOMBREENVIO"))
                            c.Texto41 = If(IsDBNull(pDataReader("HORARIOENVIO")), "", pDataReader("HORARIOENVIO"))
                            c.Texto42 = If(IsDBNull(pDataReader("OBSENVIO")), "", pDataReader("OBSENVIO"))
                            Dim direccionEnvio As String = If(IsDBNull(pDataReader("DIRECCIONENVIO")), "", pDataReader("DIRECCIONENVIO"))
                            Dim telefonoEnvio As String = If(IsDBNull(pDataReader("TELEFONOENVIO")), "", pDataReader("TELEFONOENVIO"))
                            If direccionEnvio.Length > 0 Then
                                c.Texto8 = direccionEnvio
                            End If
                            If telefonoEnvio.Length > 0 Then
                                c.Texto11 = telefonoEnvio
                            End If
                        Else
                            c.Texto10 = If(IsDBNull(pDataReader("PRO")), "", pDataReader("PRO"))
                            c.Texto12 = If(IsDBNull(pDataReader("ELECTRAGT")), "", pDataReader("ELECTRAGT"))
                            c.Texto13 = If(IsDBNull(pDataReader("POB")), "", pDataReader("POB"))
                            c.Texto14 = If(IsDBNull(pDataReader("FAX")), "", pDataReader("FAX"))
                            c.Texto15 = If(IsDBNull(pDataReader("PAIS")), "", pDataReader("PAIS"))
                            c.Texto40 = If(IsDBNull(pDataReader("NOMBRECONTACTO")), "", pDataReader("NOMBRECONTACTO"))
                            c.Texto41 = If(IsDBNull(pDataReader("HORARIO")), "", pDataReader("HORARIO"))
                            c.Texto42 = If(IsDBNull(pDataReader("OBSENTREGA")), "", pDataReader("OBSENTREGA"))
                        End If
                        ' SACCOSREY is copied in both branches of the delivery-data choice.
                        c.Texto45 = If(IsDBNull(pDataReader("SACCOSREY")), "", pDataReader("SACCOSREY"))
                    End If
                Else
                    c.Texto8 = "***** ALL GINS *****"
                    c.Texto9 = ""
                    c.Texto10 = ""
                    c.Texto11 = ""
                    c.Texto12 = ""
                    c.Texto13 = ""
                    c.Texto14 = ""
                    c.Texto15 = ""
                End If
                c.Texto16 = "PLACE"

                ' Each empty client field prints its label instead. The NCF array, order, work
                ' option and old delivery-note fields print blank instead of a label.
                c.Texto1 = If(direccion.Length = 0, "Street:", direccion)
                c.Texto2 = If(poblacionCliente.Length = 0, "Population:", poblacionCliente)
                c.Texto7 = If(cpCliente.Length = 0, "Email:", cpCliente)
                c.Texto3 = If(provinciaCliente.Length = 0, "Province:", provinciaCliente)
                c.Texto6 = If(nifCliente.Length = 0, "NPI:", nifCliente)
                c.Texto4 = If(nofiscalArray.Length = 0, "", nofiscalArray)
                c.Texto5 = If(serieArray.Length = 0, "Series:", serieArray)
                c.Texto25 = If(PedidoCliente.Length = 0, "", PedidoCliente)
                c.Texto26 = If(opcionTrabajoCliente.Length = 0, "", opcionTrabajoCliente)
                c.Texto27 = If(albaranAntiguoCliente.Length = 0, "", albaranAntiguoCliente)

                c.Texto34 = UsuarioVisualizador
                c.Texto35 = fecha 'rutaFirma
                c.Texto36 = pCampoJoinCliente

                ' With mostrarAnioEnNumero set, the year of FECHA starts the number text. Quotes
                ' stop here, while invoices also get prefijoNumeroNota, "NOTA: " and zero padding.
                c.Texto17 = If(mostrarAnioEnNumero, Year(pDataReader("FECHA")) & "NOTA: ", "")
                If esPresupuesto = False Then
                    c.Texto17 = c.Texto17 & prefijoNumeroNota
                    If c.Texto17.Length > 0 Then
                        c.Texto17 = c.Texto17 & "NOTA: "

                        ' Str adds a leading space for positive numbers, so for sale 1234 the
                        ' length is 5 and the loop runs 0 to 3, appending four zeros. The sale
                        ' number itself is not appended here.
                        For a = 0 To (8 - Str(NumeroVentaImprimir).Length)
                            c.Texto17 = c.Texto17 & "0"
                        Next
                    End If
                End If

                c.Texto22 = textoAutofactura
                c.Texto28 = CambioDeDia
                c.Numerico29 = ClientePaisFactura
                c.Numerico28 = CambioDeDiaDto
                ' Turno becomes "CASH PAYMENT" only when PUNTOS is -1. Otherwise it keeps its
                ' earlier value, which starts empty.
                If IsDBNull(pDataReader("PUNTOS")) = False Then
                    If pDataReader("PUNTOS") = -1 Then
                        Turno = "CASH PAYMENT"
                    End If
                End If

                ' Builds the deferred-payment text: null second or third dates are skipped with
                ' their separators, and a null FECHAVTO falls back to FECHA. For example, PORCOMI
                ' "A" with both extra dates null gives "POSTPONED DATE: A - DUE: " followed by
                ' FECHA.
                If esPresupuesto = False Then
                    CodigoOriginal1 = "POSTPONED DATE: " & If(IsDBNull(pDataReader("PORCOMI")), "", pDataReader("PORCOMI"))
                    CodigoOriginal1 = CodigoOriginal1 & If(IsDBNull(pDataReader("FECHAAPLAZ2")), "", " / " & pDataReader("FECHAAPLAZ2"))
                    CodigoOriginal1 = CodigoOriginal1 & If(IsDBNull(pDataReader("FECHAAPLAZ3")), "", " / " & pDataReader("FECHAAPLAZ3"))
                    CodigoOriginal1 = CodigoOriginal1 & " - DUE: "
                    CodigoOriginal1 = CodigoOriginal1 & If(IsDBNull(pDataReader("FECHAVTO")), pDataReader("FECHA"), pDataReader("FECHAVTO"))
                End If

                ' For quotes with a NOTAFPED value, a fixed payment-conditions sentence and that
                ' value are appended to the self-billing text already in Texto22.
                If esPresupuesto AndAlso IsDBNull(pDataReader("NOTAFPED")) = False Then
                    c.Texto22 = c.Texto22 & " El servicio de Pronto Pago está sujeto a las condiciones de Transportadora Prosegur." & pDataReader("NOTAFPED")
                End If

                ' Memo1 is left untouched when there is no order summary.
                If textoResumenPedido.Length > 0 Then
                    c.Memo1 = textoResumenPedido
                End If

            Next

        End If

        Dim listasubrerporte As New List(Of DatosListados)

        ' The sub-report's NOTA comes from NOMBRECLIENTE under the licence condition and from the
        ' line's own NOTA otherwise. The alias keeps the read below the same for both.
        If esManipuladoLicencia = False Then

            Consulta = "SELECT NFACTU,NSERIE,CANTIDAD,PATH,NOTA FROM " & pTablaAux & " WHERE NFACTU=" & NumeroVentaImprimir
        Else
            Consulta = "SELECT NFACTU,NSERIE,CANTIDAD,PATH,NOMBRECLIENTE AS NOTA FROM " & pTablaAux & " WHERE NFACTU=" & NumeroVentaImprimir
        End If
        Consulta = Consulta & " ORDER BY NFACTU"

        pDataReader = cConexionNet.ConsultaBD_DataTableReader(Consulta)
        Do While pDataReader.Read
            Dim c As New DatosListados
            ' One sub-report row per line-table row, ordered by NFACTU. Each row repeats the
            ' viewer and decimal settings so the sub-report can format on its own.
            c.Numerico1 = pDataReader("NFACTU")
            c.Numerico2 = pDataReader("NSERIE")
            c.Numerico3 = pDataReader("CANTIDAD")
            c.Numerico4 = pDataReader("PATH")
            c.Texto1 = If(IsDBNull(pDataReader("NOTA")), "", pDataReader("NOTA"))
            c.Texto34 = UsuarioVisualizador
            c.Numerico30 = LineasCliente
            listasubrerporte.Add(c)
        Loop

        Dim hayNotaManipuladoLicencia As Boolean = False

        ' The method's results are handed over through these class fields rather than a return
        ' value.
        listaResultado = ListaDatosListados
        listaSubInforme = listasubrerporte

        ' TieneIRPF is only ever set to True here, never cleared, so a True from an earlier call
        ' stays.
        If ValorIrpf <> 0 Then
            TieneIRPF = True
        End If

    End Sub

End Class
