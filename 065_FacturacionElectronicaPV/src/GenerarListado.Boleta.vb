' Builds the report rows for printing the invoice or budget of sale NumeroVentaImprimir. Each
' product line of the sale becomes one DatosListados row. When the sale header is found, its
' header, tax, customer and footer values are copied onto each of those rows. The header query
' runs after the lines loop because it adjusts the running totals and fills rows already in
' listaResultado. Return lines go to a separate sub-report list, and voucher and payment notes are
' appended to listaObservaciones. The rows then get translated captions, are published through
' Me.listaResultado and listaSubInforme, and a nonzero retention sets TieneIRPF.
Partial Public Class GenerarListado
    Public Sub CrearListadoBoleta()
        Dim Fichero As String = FileName
        Dim Primera As Boolean = False
        Dim PrimeraCredito As Boolean = False
        Dim listaResultado As New List(Of DatosListados)
        Dim Matricula As String = ""
        ' Holds the amount of the retention chosen from the header. A nonzero value at the end of
        ' the method sets TieneIRPF.
        Dim bases As Double = 0
        Dim IVAS As Double = 0
        ' TOTAL, ivaa and IVAS are running sums over the product lines. Each row copies them later
        ' as footer values.
        Dim TOTAL As Double = 0
        Dim ivaa As Double = 0
        Dim fechaIniVigor = Date.Now
        ' Stays empty unless a header FORMAPAGO of -1 sets it to CONTADO. A non-empty value
        ' selects the thank-you observation when the sale was not paid by voucher.
        Dim bucketVentas = ""
        Dim cadUltimosvalesVendidos = ""
        Dim aplicaIRPF As Boolean = False
        Dim TablaCabecera As String = tc1_TipoVenta
        Dim TablaLineas As String = tl1_TipoVenta
        Dim sql As String
        Dim DatosTabla As DataTableReader
        Dim DatosTabla0 As DataTableReader
        Dim listaSubDevoluciones As List(Of DatosListados)
        ' A non-budget sale reads the fixed tables razon_social_empresas_tienda and lineastemp. A
        ' budget keeps the tables named by tc1_TipoVenta and tl1_TipoVenta.
        If esPresupuesto = False Then
            TablaCabecera = "razon_social_empresas_tienda"
            TablaLineas = "lineastemp"
        End If
        If esPresupuesto Then
            ' IRPF only matters for budgets. Later, a budget with aplicaIRPF set fills the tax
            ' texts from the IRPF columns instead of the IVA1/IVA2 columns.
            aplicaIRPF = UsarDatosEnvio()
        End If

        Dim opcionAutorizada As String = "t_tickets"

        If UCase(tipoListado) = "AUTORIZADA_CERRADA" Then opcionAutorizada = "t_ticketsc"

        ' The bottle mode decides three things: whether line amounts include PRECIOBOTELLAIVA,
        ' whether the header total subtracts it, and which returns table is read.
        Me.facturarPorEnvasados = FichadoBotesVale(TablaCabecera, NumeroVentaImprimir)

        ' The SPACE columns and aliases give the result set the column names the report layout
        ' expects. The loop below reads the real columns by name through the lines table's
        ' wildcard.
        sql = "SELECT SPACE(1000) as 'memo1', NUMEROLINEAINFORME as 'numerico23', SECCIONES.FICHERO, " & TablaLineas & ".*," &
                     "TRIM(" & TablaLineas & ".NOMBREARTICULO) As 'texto19'," &
                     TablaLineas & ".PRECIOTOTAL+" & TablaLineas & ".PRECIOTOTALIVA as 'numerico20'," &
                     "TRIM(CAST(" & TablaLineas & ".CODIGOARTICULO As CSTRING(50))) as 'texto21'," &
                     TablaLineas & ".PRECIOTOTAL AS 'numerico2'," &
                     TablaLineas & ".PRECIOTOTALIVA AS 'numerico3'," &
                     TablaLineas & ".PRECIOTOTAL AS 'numerico6'," &
                     "SPACE(6) as 'texto30'," &
                     "SPACE(6) as 'texto31'"
        ' The join to SECCIONES supplies FICHERO. A line whose CODIGOTERMINAL has no matching
        ' section is not returned and so gets no row.
        sql = sql & " FROM " & TablaLineas & ", SECCIONES where " & TablaLineas & ".CODIGOTERMINAL=SECCIONES.CODIGO AND NUMERODEFACTURA=" & NumeroVentaImprimir

        DatosTabla = conexionEntorno.ConsultaBD_DataTableReader(sql)
        While DatosTabla.Read()
            Dim dt As New DatosListados
            dt.Numerico1 = NumeroVentaImprimir
            dt.Texto18 = DatosTabla("FICHERO")
            dt.Texto19 = DatosTabla("NOMBREARTICULO")
            ' The flag is set once any line name contains PRIMERA. That match is case-sensitive,
            ' while the CREDITO match below upper-cases the name first.
            If Primera = False Then
                If DatosTabla("NOMBREARTICULO").ToString().Contains("PRIMERA") Then
                    Primera = True
                End If
            End If
            If PrimeraCredito = False Then
                If UCase(DatosTabla("NOMBREARTICULO")).ToString().Contains("CREDITO") Then
                    PrimeraCredito = True
                End If
            End If

            dt.Numerico2 = DatosTabla("PRECIO")
            dt.Numerico3 = DatosTabla("PRECIOIVA")
            dt.Numerico4 = DatosTabla("PRECIOTOTALIVA")
            dt.Numerico5 = DatosTabla("IVA")
            dt.Numerico6 = DatosTabla("PRECIOTOTAL") ' sin iva
            If facturarPorEnvasados = False Then
                ' Outside bottle mode, the printed base adds the bottle amount. For example,
                ' PRECIOTOTAL 10 and PRECIOBOTELLAIVA 0.5 give a Numerico6 of 10.5.
                dt.Numerico6 = DatosTabla("PRECIOTOTAL") + DatosTabla("PRECIOBOTELLAIVA") 'sin iva
            End If

            dt.Texto30 = ""

            'SUBTOTAL BASE IMPONIBLE
            IVAS += DatosTabla("PRECIOTOTAL")
            ' For example, two lines of 10 + 2.1 and 5 + 1.05 leave IVAS at 15, ivaa at 3.15 and
            ' TOTAL at 18.15.
            TOTAL += DatosTabla("PRECIOTOTAL") + DatosTabla("PRECIOTOTALIVA")
            ivaa += DatosTabla("PRECIOTOTALIVA")

            listaResultado.Add(dt)
        End While
        DatosTabla.Close()

        ' The default footer layout is pieFacturas.rpt. It is replaced by the section footer file
        ' only when that file exists in the same folder.
        Dim tdc_ficheroPersonalizado As String = String.Concat(Application.StartupPath, "\FICHEROS FIJOS DE ELREVO\TICKETS\pieFacturas.rpt")
        If IsDBNull(pieSeccionFactura) = False OrElse pieSeccionFactura.Length > 0 Then
            If IO.File.Exists(String.Concat(Application.StartupPath, "\FICHEROS FIJOS DE ELREVO\TICKETS\", pieSeccionFactura)) Then
                tdc_ficheroPersonalizado = "" & Application.StartupPath & "\FICHEROS FIJOS DE ELREVO\TICKETS\" & pieSeccionFactura
            End If
        End If

        'AQUI CALCULO EL RESUMEN DE IVAS QUE HAY EN ESTA VENTA
        sql = "SELECT " & TablaCabecera & ".FECHA," & TablaCabecera & ".RETENCION1," & TablaCabecera & ".RETENCION2," & TablaCabecera & ".PRECIOBOTELLAIVA," &
              TablaCabecera & ".VOUCHER," & TablaCabecera & ".FORMAPAGO," & TablaCabecera & ".BASE1," & TablaCabecera & ".ivasporventa," &
              IIf(esPresupuesto, TablaCabecera & ".importeIRPF1,", "") &
              "IVA.importeEQ," & TablaCabecera & ".IMPORTESUPLIDOSVENTAS," &
              "IVA.iva," &
              "IVA.porcentaje," &
              "IVA.importeIVA1," &
              "IVA.porcentajeIVA1," &
              "IVA.BASEIVA1," &
              "IVA.importeIVA2," &
              "IVA.importeIVA3," &
              "IVA.BASEIVA2," &
              "IVA.BASEIVA3," &
              "IVA.porcentajeIRPF1," &
              "IVA.BASEIRPF1," &
              "IVA.importeIRPF2," &
              "IVA.porcentajeIVA2," &
              "IVA.porcentajeIVA3," &
              "IVA.CUOTA1," &
              "IVA.CUOTA2," &
              "IVA.CUOTA3," &
              "IVA.IDIVA" &
              " FROM " & TablaCabecera & " INNER JOIN IVA ON IVA.NUMEROVENTA=" & TablaCabecera & ".NUMEROVENTA" & ", SECCIONES where " & TablaCabecera & ".CODIGOTERMINAL=SECCIONES.CODIGO AND " & TablaCabecera & ".NUMEROVENTA=" & NumeroVentaImprimir

        DatosTabla = conexionEntorno.ConsultaBD_DataTableReader(sql)
        ' If no header row exists, the rows keep only their line values, and the footer, tax and
        ' customer texts stay unset.
        If DatosTabla.Read() Then
            If IsDBNull(DatosTabla("RETENCION1")) = False Then
                If DatosTabla("RETENCION1") <> 0 Then
                    Matricula = "RETENCION 1"
                    bases = DatosTabla("RETENCION1")
                End If
            End If
            If IsDBNull(DatosTabla("RETENCION2")) = False Then
                ' When both retentions are nonzero, RETENCION2 is checked last and overwrites
                ' RETENCION1 in Matricula and bases.
                If DatosTabla("RETENCION2") <> 0 Then
                    Matricula = "RETENCION 2"
                    bases = DatosTabla("RETENCION2")
                End If
            End If

            ' In bottle mode, the header's bottle amount is taken out of the total and the base
            ' after all lines are summed. This is why the header query must follow the lines loop.
            If facturarPorEnvasados Then
                TOTAL -= DatosTabla("PRECIOBOTELLAIVA")
                IVAS = Math.Round(IVAS - DatosTabla("PRECIOBOTELLAIVA"), IVA, MidpointRounding.AwayFromZero)
            End If

            For Each item In listaResultado
                item.Texto31 = If(facturarPorEnvasados = False, "DESEMP", "")

                item.Numerico30 = IVA
                'valores para el pie factura
                item.Numerico7 = TOTAL
                item.Numerico8 = ivaa
                item.Numerico9 = IVAS
                item.Numerico10 = DatosTabla.Item("PRECIOBOTELLAIVA")
                item.Numerico11 = DatosTabla.Item("VOUCHER")

                item.Texto21 = Matricula
                item.Numerico20 = bases
                item.Fecha1 = DatosTabla.Item("FECHA")
                item.Texto20 = textoBucketVentas

                ' A sale with no tax rates is printed as EXENTO, with all other tax texts blank.
                If DatosTabla("ivasporventa") > 0 Then

                    Dim importeOPE As String = ""
                    Dim importeDEV As String = ""
                    Dim basesOpe As String = ""
                    Dim basesDev As String = ""
                    Dim importeSPV As String = ""
                    Dim porcentajeOPE As String = ""
                    Dim porcentajeSPV As String = ""
                    Dim porcentajeDEV As String = ""
                    Dim basesSPV As String = ""
                    Dim encontrada As Boolean = False
                    If facturarPoriva Then

                        ' The aliases reuse header column names, such as porcentajedev read as
                        ' importeIVA1 and basesp read as importeEQ. The reads below must use these
                        ' aliases. The query runs again for each row and returns the same values
                        ' each time.
                        sql = "select " &
                        "ivaoperacion as 'iva'," &
                        "ivadevolucion as 'IMPORTEDEVOLUCION'," &
                        "baseOp as 'BASEOPERACION'," &
                        "basedev as 'BASEDEVOLUCION'," &
                        "ivasp as 'IMPORTESUPLIDOSVENTAS'," &
                        "porcentajeOp as 'porcentaje'," &
                        "porcentajesp as 'PORCENTAJESUPLIDOSVENTAS'," &
                        "porcentajedev as 'importeIVA1'," &
                        "basesp as 'importeEQ' from lineasivas where asiento=" & NumeroVentaImprimir & " order by porcentajeOp desc"

                        DatosTabla0 = conexionEntorno.ConsultaBD_DataTableReader(sql)

                        ' Only the first row is taken. With the order by porcentajeOp desc, that
                        ' is the line with the highest operation rate.
                        If DatosTabla0.Read() Then

                            importeOPE = If(IsDBNull(DatosTabla0("iva")), "", DatosTabla0("iva"))
                            importeDEV = If(IsDBNull(DatosTabla0("IMPORTEDEVOLUCION")), "", DatosTabla0("IMPORTEDEVOLUCION"))
                            basesOpe = If(IsDBNull(DatosTabla0("BASEOPERACION")), "", DatosTabla0("BASEOPERACION"))
                            basesDev = If(IsDBNull(DatosTabla0("BASEDEVOLUCION")), "", DatosTabla0("BASEDEVOLUCION"))
                            importeSPV = If(IsDBNull(DatosTabla0("IMPORTESUPLIDOSVENTAS")), "", DatosTabla0("IMPORTESUPLIDOSVENTAS"))
                            porcentajeOPE = If(IsDBNull(DatosTabla0("porcentaje")), "", DatosTabla0("porcentaje"))
                            porcentajeSPV = If(IsDBNull(DatosTabla0("PORCENTAJESUPLIDOSVENTAS")), "", DatosTabla0("PORCENTAJESUPLIDOSVENTAS"))
                            porcentajeDEV = If(IsDBNull(DatosTabla0("importeIVA1")), "", DatosTabla0("importeIVA1"))
                            basesSPV = If(IsDBNull(DatosTabla0("importeEQ")), "", DatosTabla0("importeEQ"))

                            encontrada = True
                        End If
                        DatosTabla0.Close()
                    End If

                    ' When lineasivas has no row, or facturarPoriva is off, the tax texts come
                    ' from the header and IVA columns already read.
                    If encontrada Then

                        item.Texto8 = importeOPE
                        item.Texto9 = importeSPV
                        item.Texto10 = importeDEV
                        item.Texto11 = porcentajeOPE
                        item.Texto12 = porcentajeDEV
                        item.Texto13 = porcentajeSPV
                        item.Texto14 = basesOpe
                        item.Texto15 = basesDev
                        item.Texto45 = basesSPV

                    Else
                        item.Texto8 = If(IsDBNull(DatosTabla("iva")), "", DatosTabla("iva"))
                        item.Texto9 = If(IsDBNull(DatosTabla("IMPORTESUPLIDOSVENTAS")), "", DatosTabla("IMPORTESUPLIDOSVENTAS"))
                        item.Texto11 = If(IsDBNull(DatosTabla("porcentaje")), "", DatosTabla("porcentaje"))

                        ' The same Texto10, Texto12 to Texto15 slots hold IRPF values for budgets
                        ' with IRPF, and base and IVA1/IVA2 values otherwise.
                        If esPresupuesto = True And aplicaIRPF Then

                            item.Texto10 = If(IsDBNull(DatosTabla("importeIRPF1")), "", DatosTabla("importeIRPF1"))
                            item.Texto12 = If(IsDBNull(DatosTabla("porcentajeIRPF1")), "", DatosTabla("porcentajeIRPF1"))
                            item.Texto13 = If(IsDBNull(DatosTabla("BASEIRPF1")), "", DatosTabla("BASEIRPF1"))
                            item.Texto14 = If(IsDBNull(DatosTabla("importeIRPF2")), "", DatosTabla("importeIRPF2"))
                            item.Texto15 = If(IsDBNull(DatosTabla("importeIVA3")), "", DatosTabla("importeIVA3"))
                        Else
                            item.Texto10 = If(IsDBNull(DatosTabla("BASE1")), "", DatosTabla("BASE1"))
                            item.Texto12 = If(IsDBNull(DatosTabla("importeIVA1")), "", DatosTabla("importeIVA1"))
                            item.Texto13 = If(IsDBNull(DatosTabla("porcentajeIVA1")), "", DatosTabla("porcentajeIVA1"))
                            item.Texto14 = If(IsDBNull(DatosTabla("BASEIVA1")), "", DatosTabla("BASEIVA1"))
                            item.Texto15 = If(IsDBNull(DatosTabla("importeIVA2")), "", DatosTabla("importeIVA2"))
                        End If

                        item.Texto45 = If(IsDBNull(DatosTabla("importeEQ")), "", DatosTabla("importeEQ"))
                    End If
                Else
                    item.Texto8 = "EXENTO"
                    item.Texto9 = ""
                    item.Texto10 = ""
                    item.Texto11 = ""
                    item.Texto12 = ""
                    item.Texto13 = ""
                    item.Texto14 = ""
                    item.Texto15 = ""
                End If

                item.Texto16 = If(esPresupuesto, "PRESUPUESTO", "FACTURA")

                ' The method keeps empty strings as they are. Only the shop, phone and DNI texts
                ' get a placeholder when empty.
                item.Texto1 = If(Fichero.Length = 0, "", Fichero)
                item.Texto2 = If(Cliente.Length = 0, "", Cliente)
                item.Texto7 = If(Tienda.Length = 0, "Falta Asignar la tienda", Tienda)
                item.Texto3 = If(Direccion.Length = 0, "", Direccion)
                item.Texto6 = If(Telefono.Length = 0, "Sin Telefono", Telefono)
                item.Texto4 = If(NIF.Length = 0, "", NIF)
                item.Texto5 = If(DNIFACTRUA.Length = 0, "Sin Dni", DNIFACTRUA)
                item.Texto25 = If(tipoListado.Length = 0, "", tipoListado)
                item.Texto26 = If(MOTIVO.Length = 0, "", MOTIVO)
                item.Texto27 = If(usuario.Length = 0, "", usuario)
                item.Texto34 = Me.campoDescripcion
                item.Texto35 = tdc_ficheroPersonalizado
                item.Texto36 = opcionAutorizada
                'DATOS PARA QUE MUESTRE EL CONTROL DE EJERCICIO(A)
                item.Texto17 = If(ControlAEJ, Year(DatosTabla("FECHA")) & " A", "")
                If esPresupuesto = False Then
                    item.Texto17 &= controlEjercicio
                    'CONTROL DE EJERCICIO ENTONCES CREO UNA VARIABLE CON LA A Y EL EJERCICIO EN EL LISTADO DEL TICKET
                    'INFORMAR CON LO QUE SALGA DEL TICKET
                    If item.Texto17.Length > 0 Then
                        item.Texto17 &= " A"
                        ' Str gives a positive number a leading space, so its length is one more
                        ' than the digit count. For sale 123, Str gives " 123" of length 4, so the
                        ' loop runs from 0 to 4 and appends five zeros.
                        For index = 0 To 8 - Str(NumeroVentaImprimir).Length
                            item.Texto17 &= "0"
                        Next
                    End If
                End If
                item.Texto22 = Condicion
                item.Texto28 = Serie
                item.Numerico29 = NumeroFactura
                item.Numerico28 = Numeroventaconcero
                ' bucketVentas is assigned inside the row loop, but every row reads the same
                ' header value, so the result does not depend on the number of rows.
                If IsDBNull(DatosTabla("FORMAPAGO")) = False Then
                    If DatosTabla("FORMAPAGO") = -1 Then
                        bucketVentas = "CONTADO"
                    End If
                End If

                ' Only non-empty observation text is copied into Memo1. Otherwise the memo keeps
                ' whatever the row already held.
                If lineasObservaciones.Length > 0 Then item.Memo1 = lineasObservaciones
            Next
        End If

        listaSubDevoluciones = New List(Of DatosListados)
        ' Returns are queried whether or not the header was found. Each return row becomes a
        ' sub-report row, ordered by NUMERO.
        If facturarPorEnvasados = False Then
            ' The source table follows the bottle mode. The query also requires the sale to have at
            ' least one line in TablaLineas.
            sql = "SELECT d.* FROM Datosdevoluciones as d WHERE d.NumeroTicket=" & NumeroVentaImprimir & " AND EXISTS (SELECT 1 FROM " & TablaLineas & " as l WHERE l.NUMERODEFACTURA=d.NumeroTicket)"
        Else
            sql = "SELECT d.* FROM Datosdevolucionesenvases as d WHERE d.NumeroTicket=" & NumeroVentaImprimir & " AND EXISTS (SELECT 1 FROM " & TablaLineas & " as l WHERE l.NUMERODEFACTURA=d.NumeroTicket)"
        End If
        sql &= " ORDER BY d.NUMERO"

        DatosTabla = conexionEntorno.ConsultaBD_DataTableReader(sql)
        While DatosTabla.Read()
            Dim dut As New DatosListados
            dut.Numerico1 = DatosTabla("NUMERO")
            dut.Numerico2 = DatosTabla("LIBRO")
            dut.Numerico3 = DatosTabla("DEPOSITO")
            dut.Numerico4 = DatosTabla("AGOTADOS")
            dut.Texto34 = Me.campoDescripcion
            ' The sub-report rows repeat the description and IVA so the sub-report can show them
            ' without the main rows.
            dut.Numerico30 = IVA

            listaSubDevoluciones.Add(dut)
        End While

        LimpiarCuadraVales()

        'DESDE AQUI IMPRIMIMOS LAS OBSERVACIONES
        Dim pagoVale As Boolean = False

        ' Voucher handling applies only to invoices. Budgets go straight to the observations
        ' below, with pagoVale still False.
        If esPresupuesto = False Then

            ' Taken from the first product line, or 0 when there is none. Numerico11 holds
            ' VOUCHER only if the header row was found.
            Dim primer_item = If(listaResultado.Count > 0, listaResultado(0).Numerico11, 0.0)
            Dim estaCobradoCorrectamente As Boolean = False

            sql = "SELECT estado FROM bd_entorno.t_tickets where asiento=" & NumeroVentaImprimir
            DatosTabla = conexionEntorno.ConsultaBD_DataTableReader(sql)
            If DatosTabla.Read() Then
                ' An estado of 0 leads to the voucher lookup. Any other estado marks the sale as
                ' voucher-paid, which suppresses both closing observations. If no ticket row
                ' exists, neither happens.
                If DatosTabla("estado") = 0 Then
                    estaCobradoCorrectamente = True
                Else
                    pagoVale = True
                End If
            End If

            If estaCobradoCorrectamente Then
                Dim evalFechas As Boolean = True
                ' evalFechas is False only when the header table is named presupuestos. The value
                ' is placed into the SQL text as a literal.
                If TablaCabecera = "presupuestos" Then
                    evalFechas = False
                Else
                    evalFechas = True
                End If

                sql = "SELECT * FROM vales WHERE (NumeroVenta=" & NumeroVentaImprimir & " AND evaluarFechas=" & evalFechas & ")"
                sql &= " ORDER BY FECHA"

                DatosTabla = conexionEntorno.ConsultaBD_DataTableReader(sql)
                Dim tablaVales As DataTable = conexionEntorno.ConsultaBD_DataTable(sql)
                If tablaVales.Rows.Count > 0 Then
                    pagoVale = True
                    For Each fila As DataRow In tablaVales.Rows
                        ' The pending amount starts from VOUCHER and drops by each voucher in date
                        ' order. For example, VOUCHER 50 with vouchers of 20 and 30 prints pending
                        ' 30, then 0.
                        primer_item = Math.Round(primer_item - fila("IMPORTE"), IVA, MidpointRounding.AwayFromZero)
                        Dim obj As New DatosListados
                        obj.Texto1 = fila("FECHA") & " Vale: " & fila("IMPORTE") & " - " & fila("CODIGOVALE") & " Pendiente: " & primer_item
                        listaObservaciones.Add(obj)
                    Next
                End If

                ' With MuestraPagos set, the document-type text on every row is replaced by a note
                ' that it was paid with vouchers.
                If MuestraPagos Then
                    For Each incidencia In listaResultado
                        incidencia.Texto16 = "Cobrado con Vouchers"
                    Next
                End If

            End If
        End If

        If Not pagoVale Then
            ' A cash payment form adds two observations. Without one, a nonzero VOUCHER on the
            ' first row adds a note that bank and payment details are missing.
            If bucketVentas.Length > 0 Then
                Dim obj As New DatosListados
                obj.Texto1 = "GRACIAS POR TU COMPRA. En vista de tu compra, Forma Pago " & bucketVentas
                listaObservaciones.Add(obj)

                obj = New DatosListados
                obj.Texto1 = "Ultimos vales vendidos: " & cadUltimosvalesVendidos
                listaObservaciones.Add(obj)
            Else
                ' This re-reads VOUCHER from the first row. It is 0 when there are no rows or the
                ' header was not found.
                Dim primer_item = If(listaResultado.Count > 0, listaResultado(0).Numerico11, 0.0)

                If primer_item <> 0 Then
                    Dim obj As New DatosListados
                    obj.Texto1 = If(esPresupuesto, "PRESUPUESTO", "FACTURA") & " DE IMPORTE SUPERIOR: Faltan los datos banco y forma de pago"
                    listaObservaciones.Add(obj)
                End If
            End If
        End If

        If esPresupuesto = False Then

            If TicketbaiActivado Then

                Dim observacion As String = ""
                Dim observacion2 As String = ""
                If TicketbaiActivado Then
                    ' This query uses the tc1_TipoVenta table even for non-budget sales, whose
                    ' other queries read the fixed header table.
                    DatosTabla = conexionEntorno.ConsultaBD_DataTableReader("SELECT o.observaciones1,id2observaciones1,observaciones2 FROM " & tc1_TipoVenta & " as tc1 inner join observaciones as o  on o.idobservaciones=tc1.idobservaciones1 where NumeroVenta=" & NumeroVentaImprimir)
                    If DatosTabla.Read() Then
                        observacion = If(IsDBNull(DatosTabla("observaciones1")), "", DatosTabla("observaciones1"))
                        observacion2 = If(IsDBNull(DatosTabla("observaciones2")), "", DatosTabla("observaciones2"))
                    End If
                    DatosTabla.Close()

                    ' The first observation text is copied to every row. The second text is not
                    ' printed as text but encoded as a QR image.
                    If observacion.Length > 0 Then

                        For Each linea In listaResultado
                            linea.Texto32 = observacion
                        Next

                    End If
                    Dim maxLineas As Single = 30
                    Dim texto_con_longitud As String = observacion2

                    If texto_con_longitud.Length > 0 Then
                        'generar un QR con el texto cadenaQr PASAR LA CADENA EN UN QR
                        Dim bgr As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 255, 255, 255)
                        Dim bgrR As Integer = bgr.ToArgb()
                        Dim fgr As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 0, 0, 0)
                        Dim fgrR As Integer = fgr.ToArgb()

                        ' Byte mode with version 0 lets the encoder choose the symbol size from
                        ' the UTF-8 length of the text. Each module is drawn as 3 pixels.
                        Dim codificadorQr As New ThoughtWorks.QRCode.Codec.QRCodeEncoder()
                        codificadorQr.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE

                        codificadorQr.QRCodeScale = Integer.Parse(3) 'Tamaño de los cuadrados que forman el QR
                        codificadorQr.QRCodeVersion = 0 ' 0 se genera en funcion del contenido

                        codificadorQr.QRCodeBackgroundColor = System.Drawing.Color.FromArgb(bgrR)
                        codificadorQr.QRCodeForegroundColor = System.Drawing.Color.FromArgb(fgrR)

                        ' If encoding or saving throws, the error is shown and no row gets
                        ' Texto33.
                        Try
                            Dim Imagenqr As System.Drawing.Image = codificadorQr.Encode(texto_con_longitud, System.Text.Encoding.UTF8)

                            maxLineas = Imagenqr.Height
                            ' The image is written to a fixed fichero.png in the startup folder,
                            ' so each call overwrites the previous one. The rows store only its
                            ' path in Texto33.
                            Imagenqr.Save(String.Concat(Application.StartupPath, "\fichero.png"), System.Drawing.Imaging.ImageFormat.Png)
                            Imagenqr.Dispose()

                            For Each lineas In listaResultado
                                lineas.Texto33 = String.Concat(Application.StartupPath, "\fichero.png")
                            Next
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If

                End If
            End If
        End If

        ' Captions are looked up once per row and key. Texto31 and Texto45 set earlier are
        ' overwritten here with the translated agotadosTexto and operationType captions.
        For Each li In listaResultado
            li.Texto48 = traducirTexto(conexionEntorno, "confidential")
            li.Texto51 = traducirTexto(conexionEntorno, "center")
            li.Texto29 = traducirTexto(conexionEntorno, "RecycleTexto")
            li.Texto31 = traducirTexto(conexionEntorno, "agotadosTexto")
            li.Texto52 = traducirTexto(conexionEntorno, "sufferedBy")
            li.Texto53 = traducirTexto(conexionEntorno, "doc_code")
            li.Texto45 = traducirTexto(conexionEntorno, "operationType")
            li.Texto44 = traducirTexto(conexionEntorno, "cellar")
            li.Texto47 = traducirTexto(conexionEntorno, "internalCommunTexto")
            li.Texto46 = traducirTexto(conexionEntorno, "description")
            li.Texto37 = traducirTexto(conexionEntorno, "facturaLibroTexto")
            li.Texto38 = traducirTexto(conexionEntorno, "nombre")
            li.Texto39 = traducirTexto(conexionEntorno, "Tienda")
            li.Texto40 = traducirTexto(conexionEntorno, "tlf")
            li.Texto43 = traducirTexto(conexionEntorno, "email")
            li.Texto41 = traducirTexto(conexionEntorno, "dni")
            li.Texto42 = traducirTexto(conexionEntorno, "NumberShop")
            li.Texto50 = traducirTexto(conexionEntorno, "totalMin")
        Next

        ' The local list has the same name as the field, so Me is needed to publish it. The
        ' returns list becomes the sub-report source.
        Me.listaResultado = listaResultado
        listaSubInforme = listaSubDevoluciones

        ' TieneIRPF is only ever set to True here. A zero retention leaves its earlier value in
        ' place.
        If bases <> 0 Then
            Me.TieneIRPF = True
        End If
    End Sub
End Class
