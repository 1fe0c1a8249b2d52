' Builds the two row lists for a pickup ("recogida") report of document NumeroVentaImprimir,
' drawing on the sales tables (Tmp/auxForms) or the budget tables (TmpPres/auxFormsPres) depending
' on esPresupuesto. CrearListadoRecogida first reads the line rows and accumulates totals. It then
' reads one header row, appends one extra row, and copies the header fields, totals and vehicle
' data into every row. Next it builds the subreport rows and, for non-budgets, a dated payment
' history with a running pending balance in listaObservaciones. It ends by stamping the reception
' clause and translated labels onto every row and publishing the lists to listaResultado and
' listaSubInforme. It relies on class state set before the call: esPresupuesto, TipoImpresion,
' FraHermanas, the avisos fields, DecimalesImporte and Conexion.
Partial Public Class GenerarListadoVF

    Sub CrearListadoRecogida()
        ' Set before any query runs and not reset on return, so the class state still reports a
        ' pickup listing after this method finishes.
        esRecogida = True
        Dim textoAvisos As String = avisos
        Dim EncabezadoFinal As Boolean = False
        Dim ListadoDatos As New List(Of DatosListados)
        Dim DescripcionProducto As String = ""
        ' Precio and DescripcionProducto are filled from the header row's totals, while Iva,
        ' BaseImponible and TotalImponible accumulate over the line rows.
        Dim Precio As Double = 0
        Dim Iva As Double = 0
        Dim BaseImponible As Double = 0
        Dim TotalImponible As Double = 0

        Dim fechaVencimiento As Date = Date.Now
        Dim EjerParaTotales As String = ""
        Dim SerieParaTotales As String = ""
        ' Budget tables are the default. A non-budget switches both the header table and the line
        ' table just below.
        Dim ficheroSQL As String = "TmpPres"
        Dim ParaTablas As String = "auxFormsPres"
        Dim NotaTexto, p As String
        Dim Reader As DataTableReader
        Dim Listasubinforme As List(Of DatosListados)
        Dim imprimiendo As Boolean
        Dim clausulaRecepcion As String

        If esPresupuesto = False Then
            ficheroSQL = "Tmp"
            ParaTablas = "auxForms"
        End If
        ' TipoImpresion is compared through UCase, so "e" and "E" both select the ",lE" suffix.
        ' Any other value keeps ",ImpTrabajo".
        NotaTexto = ",ImpTrabajo"
        If UCase(TipoImpresion) = "E" Then
            NotaTexto = ",lE"
        End If

        ' The esVenta result decides two things later: whether Suplidos are folded into each row's
        ' Numerico6, and whether they are subtracted from the totals after the header is read.
        esVenta = ObtenerPagos_visibilidadVF(ficheroSQL, NumeroVentaImprimir)
        ' Only the non-budget line table is queried for Numerico0, Numerico1, Ocultar8 and
        ' Ocultar10. These four columns feed the Texto30 identification text in the loop below.
        p = "Select " & ParaTablas & ".Texto18, " & ParaTablas & ".Texto19, " & ParaTablas & ".Numerico2, " & ParaTablas & ".Numerico3, " & ParaTablas & ".Numerico4, " & ParaTablas & ".Numerico5, " & ParaTablas & ".Numerico6, " & ParaTablas & ".Suplidos"
        If esPresupuesto = False Then
            p = p & ", Numerico0, Numerico1, Ocultar8, Ocultar10"
        End If
        p = p & " FROM " & ParaTablas & " WHERE " & ParaTablas & ".Numerico1 = " & NumeroVentaImprimir
        ' When FraHermanas is positive, the lines of that second document are collected too. Each
        ' row still gets Numerico1 = NumeroVentaImprimir.
        If FraHermanas > 0 Then
            p = p & " or " & ParaTablas & ".Numerico1 =" & FraHermanas
        End If

        Reader = Conexion.ConsultaBD_DataTableReader(p)
        While Reader.Read
            Dim objDato As New DatosListados
            objDato.Numerico1 = NumeroVentaImprimir
            objDato.Texto18 = Reader("Texto18")
            objDato.Texto19 = Reader("Texto19")
            If EncabezadoFinal = False Then
                If Reader("Texto19").ToString.Contains("PROTECCIÓN DE OCASIÓN") = True Then
                    EncabezadoFinal = True
                End If
            End If
            objDato.Numerico2 = CDbl(Reader("Numerico2"))
            objDato.Numerico3 = CDbl(Reader("Numerico3"))
            objDato.Numerico4 = CDbl(Reader("Numerico4"))
            objDato.Numerico5 = CDbl(Reader("Numerico5"))
            objDato.Numerico6 = CDbl(Reader("Numerico6"))
            ' For non-sales the displayed Numerico6 includes Suplidos, but the accumulators below
            ' add the raw column. With Numerico6 21 and Suplidos 5, the row shows 26 while Iva
            ' grows by 21.
            If esVenta = False Then
                objDato.Numerico6 = Reader("Numerico6") + Reader("Suplidos")
            End If
            objDato.Texto30 = ""
            ' The Ocultar8 branch assigns rather than appends. When both Numerico0 and Ocultar8
            ' are present, the "Referencia" text replaces the "D.N.I." text.
            If esPresupuesto = False Then
                If Not IsDBNull(Reader("Numerico0")) Then
                    objDato.Texto30 = "D.N.I.: " & Reader("Numerico0")
                    If Not IsDBNull(Reader("Numerico1")) Then
                        objDato.Texto30 = objDato.Texto30 & " / Cert. Matrícula Rally: " & Reader("Numerico1")
                    End If
                End If
                If Not IsDBNull(Reader("Ocultar8")) Then
                    objDato.Texto30 = "Referencia: " & Reader("Ocultar8")
                    If Not IsDBNull(Reader("Ocultar10")) Then
                        objDato.Texto30 = objDato.Texto30 & " / Cert. Matrícula Rally: " & Reader("Ocultar10")
                    End If
                End If
            End If

            ' Example with two lines, Numerico4 100 and 50 and Numerico6 21 and 10.5:
            ' TotalImponible becomes 150, Iva becomes 31.5, and BaseImponible becomes 181.5.
            Iva = Iva + Reader("Numerico6")
            BaseImponible = BaseImponible + (Reader("Numerico6") + Reader("Numerico4"))
            TotalImponible = TotalImponible + Reader("Numerico4")

            ListadoDatos.Add(objDato)
        End While
        Reader.Close()

        ' Bloque Aseguradora
        p = "Select " & ficheroSQL & ".ImporteTotalVenta, " & ficheroSQL & ".TotalPresupuesto, " & ficheroSQL & ".Suplidos, " &
            ficheroSQL & ".Numerico11, " & ficheroSQL & ".Fecha1, " & ficheroSQL & ".Aseguradora, " & ficheroSQL & ".NombreTitular2, " &
            ficheroSQL & ".Numerico6, " & ficheroSQL & ".Descripcion2, " & ficheroSQL & ".autorizacion, " & ficheroSQL & ".DescripcionProducto, " &
            ficheroSQL & ".Cuenta, " & ficheroSQL & ".lista_num_unico_cc, " & ficheroSQL & ".Numerico13, " & ficheroSQL & ".script, " &
            ficheroSQL & ".textoPie, " & ficheroSQL & ".MatriculaLT, " & ficheroSQL & ".Ocultar9, " &
            IIf(esPresupuesto, ficheroSQL & ".TotalPresupuesto as Texto10", "") &
            IIf(esPresupuesto = False, "ImporteTotalVenta as Texto10", "") &
            ", " & ficheroSQL & ".Texto11" &
            ", Texto12" &
            ", Texto13" &
            ", Texto14" &
            ", Texto15" &
            ", Texto45" &
            ", Autorizacion" &
            ", TextoExtra" &
            ", FechaFactura" &
            ", Cliente" &
            ", Descripcion" &
            ", NumAutorizacion" &
            ", FormadePago" &
            ", SeUsara" &
            " FROM " & ficheroSQL & " LEFT join Clientes c on " & ficheroSQL & ".Cliente = c.Codigo" &
            " WHERE " & ficheroSQL & ".NumVenta = " & NumeroVentaImprimir
        ' Texto10 is aliased from TotalPresupuesto for budgets or from ImporteTotalVenta
        ' otherwise. The LEFT join keeps the header row even when no Clientes row matches. Only
        ' the first returned row is read.
        Reader = Conexion.ConsultaBD_DataTableReader(p)

        Dim num_unico As String
        Dim tabC As Boolean
        Dim textoC As String
        Dim tabH As Boolean
        Dim textoH As String
        Dim tabM As Boolean
        Dim textoM As String
        Dim tabN As Boolean
        Dim textoN As String

        ' With no header row, nothing is appended and no totals or header fields are copied, so
        ' ListadoDatos holds only the bare line rows.
        If Reader.Read Then
            Dim objDatoFinal As New DatosListados
            ' The extra row is added before the For Each below, so it receives the same header
            ' fields and totals as every line row.
            ListadoDatos.Add(objDatoFinal)
            objDatoFinal.Numerico1 = NumeroVentaImprimir

            ' TotalPresupuesto is tested after ImporteTotalVenta, so a nonzero budget total wins.
            ' When both are null or zero, DescripcionProducto stays "" and Precio stays 0.
            If Not IsDBNull(Reader("ImporteTotalVenta")) Then
                If Reader("ImporteTotalVenta") <> 0 Then
                    DescripcionProducto = "FP"
                    Precio = Reader("ImporteTotalVenta")
                End If
            End If
            If Not IsDBNull(Reader("TotalPresupuesto")) Then
                If Reader("TotalPresupuesto") <> 0 Then
                    DescripcionProducto = "nPr"
                    Precio = Reader("TotalPresupuesto")
                End If
            End If
            ' For sales, Suplidos come off both totals and only Iva is rounded, half away from
            ' zero. With Iva 31.5, Suplidos 5 and DecimalesImporte 2, Iva becomes 26.5.
            If esVenta = True Then
                BaseImponible = BaseImponible - Reader("Suplidos")
                Iva = Math.Round(Iva - Reader("Suplidos"), DecimalesImporte, MidpointRounding.AwayFromZero)
            End If

            ' A null insurer is passed on as -1 instead of DBNull.
            num_unico = obtnerNombreAseguradora(IIf(IsDBNull(Reader("Aseguradora")), -1, Reader("Aseguradora")))

            ' A null column counts as False. Otherwise the column value is converted to Boolean,
            ' and True yields the "-" marker.
            tabC = IIf(IsDBNull(Reader("NombreTitular2")), False, Reader("NombreTitular2"))
            If tabC = True Then
                textoC = "-"
            Else
                textoC = ""
            End If

            ' Descripcion2 drives the H, M and N markers alike, so all three are "-" together or
            ' empty together.
            tabH = IIf(IsDBNull(Reader("Descripcion2")), False, Reader("Descripcion2"))
            If tabH Then
                textoH = "-"
            Else
                textoH = ""
            End If

            tabM = IIf(IsDBNull(Reader("Descripcion2")), False, Reader("Descripcion2"))
            If tabM Then
                textoM = "-"
            Else
                textoM = ""
            End If

            tabN = IIf(IsDBNull(Reader("Descripcion2")), False, Reader("Descripcion2"))
            If tabN Then
                textoN = "-"
            Else
                textoN = ""
            End If

            ' Every row, the appended header row included, ends up with identical totals and
            ' header fields, so the report can read them from any row.
            For Each objDato As DatosListados In ListadoDatos
                objDato.Texto31 = IIf(esVenta, "-", "")
                objDato.Numerico30 = DecimalesImporte
                objDato.Numerico7 = BaseImponible
                objDato.Numerico8 = TotalImponible
                objDato.Numerico9 = Iva

                objDato.Numerico10 = CDbl(Reader("Suplidos"))
                objDato.Numerico11 = CDbl(Reader("Numerico11"))
                objDato.Texto21 = DescripcionProducto

                objDato.Numerico20 = Precio
                objDato.Fecha1 = CDate(Reader("Fecha1"))

                objDato.Texto20 = FechaVencimientoTexto
                objDato.Texto6 = num_unico

                objDato.Memo3 = IIf(IsDBNull(Reader("autorizacion")), "", Reader("autorizacion"))
                objDato.Memo2 = IIf(IsDBNull(Reader("DescripcionProducto")), "", Reader("DescripcionProducto"))
                objDato.Texto7 = IIf(IsDBNull(Reader("Cuenta")), "", Reader("Cuenta"))

                objDato.Texto5 = IIf(IsDBNull(Reader("lista_num_unico_cc")), "", Reader("lista_num_unico_cc"))

                ' These markers replace the Texto18 and Texto19 values that the first loop copied
                ' from the line rows.
                objDato.Texto23 = textoC
                objDato.Texto18 = textoH
                objDato.Texto19 = textoM
                objDato.Texto21 = textoN
                ' A positive Numerico13 copies the script and footer texts. Otherwise Texto8 reads
                ' "No autorizado" and the other text fields are cleared.
                If Reader("Numerico13") > 0 Then
                    objDato.Texto8 = IIf(IsDBNull(Reader("script")), "", Reader("script"))
                    objDato.Texto9 = IIf(IsDBNull(Reader("textoPie")), "", Reader("textoPie"))
                    objDato.Texto10 = IIf(IsDBNull(Reader("Texto10")), "", Reader("Texto10"))
                    objDato.Texto11 = IIf(IsDBNull(Reader("Texto11")), "", Reader("Texto11"))
                    objDato.Texto12 = IIf(IsDBNull(Reader("Texto12")), "", Reader("Texto12"))
                    objDato.Texto13 = IIf(IsDBNull(Reader("Texto13")), "", Reader("Texto13"))
                    objDato.Texto14 = IIf(IsDBNull(Reader("Texto14")), "", Reader("Texto14"))
                    objDato.Texto15 = IIf(IsDBNull(Reader("Texto15")), "", Reader("Texto15"))
                    objDato.Texto45 = IIf(IsDBNull(Reader("Texto45")), "", Reader("Texto45"))
                Else
                    objDato.Texto8 = "No autorizado"
                    objDato.Texto9 = ""
                    objDato.Texto10 = ""
                    objDato.Texto11 = ""
                    objDato.Texto12 = ""
                    objDato.Texto13 = ""
                    objDato.Texto14 = ""
                    objDato.Texto15 = ""
                End If
                'Leer datos de vehiculos
                If Not IsDBNull(Reader("MatriculaLT")) Then
                    ' A positive MatriculaLT loads the vehicle into the shared Marca, Modelo,
                    ' Carroceria, Matricula, NumChasis and Foto fields. The load repeats once per
                    ' row with the same identifier.
                    If Reader("MatriculaLT") > 0 Then
                        'OBTENER DATOS DEL VEHICULO QUE PERTENECE
                        CargarDatosVehiculo(CInt(Reader("MatriculaLT")))
                        Dim tmpPath As String = System.Windows.Forms.Application.StartupPath & "\Fotos\"
                        objDato.Texto2 = IIf(Marca.Length = 0, "", Marca)
                        objDato.Texto3 = IIf(Modelo.Length = 0, "", Modelo)
                        objDato.Texto4 = IIf(Carroceria.Length = 0, "", Carroceria)
                        objDato.Texto25 = IIf(Matricula.Length = 0, "", Matricula)
                        objDato.Texto27 = IIf(NumChasis.Length = 0, "", NumChasis)
                        ' Texto35 is set only when the photo file exists under the application's
                        ' startup folder. Otherwise it keeps whatever value it already had.
                        If Foto.Length > 0 Then
                            If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\fotos\" & Foto) = True Then
                                tmpPath = System.Windows.Forms.Application.StartupPath & "\fotos\" & Foto
                                objDato.Texto35 = tmpPath
                            End If
                        End If
                    End If
                End If

                objDato.Texto16 = "Av/Título:"

                ' Empty notice fields get placeholders. With avisos2 "" and avisos3 "X", Texto32
                ' becomes "Sin Aviso_X".
                objDato.Texto1 = IIf(textoAvisos.Length = 0, "Sin", textoAvisos)
                objDato.Texto32 = IIf(avisos2.Length = 0, "Sin Aviso", avisos2) & "_" & IIf(avisos3.Length = 0, " ", avisos3)
                objDato.Texto33 = "DEFECTOS: " & IIf(avisos4.Length = 0, " ", avisos4) & " / " & IIf(avisos5.Length = 0, " ", avisos5) & " | " & IIf(avisos6.Length = 0, "", avisos6)

                objDato.Texto34 = ObservacionesAviso
                objDato.Texto36 = NotaTexto

                ' The year prefix is added only for delivery notes. For non-budgets,
                ' CommDelimitado follows, and a non-empty result is padded with underscores.
                objDato.Texto17 = IIf(NotaEntrega, Year(Reader("Fecha1")) & "_", "")
                If esPresupuesto = False Then
                    objDato.Texto17 &= CommDelimitado
                    If objDato.Texto17.Length > 0 Then
                        objDato.Texto17 &= "_"
                        ' Str puts a leading space before a positive number, so the loop adds 9
                        ' minus that length. For 1234, Str gives " 1234" (length 5), and the loop
                        ' runs 0 To 3, adding four underscores after the first one.
                        For Creando As Integer = 0 To 8 - Str(NumeroVentaImprimir).Length
                            objDato.Texto17 &= "_"
                        Next
                    End If
                End If
                objDato.Texto22 = sIPainteres
                If Not IsDBNull(Reader("Ocultar9")) Then
                    If Reader("Ocultar9") = -1 Then
                        EjerParaTotales = "TOOK TRABAJOS DE GARANTÍA"
                    End If
                End If

                If esPresupuesto = False Then
                    SerieParaTotales = "L.R: " & IIf(IsDBNull(Reader("Autorizacion")), "", Reader("Autorizacion"))
                    SerieParaTotales = SerieParaTotales & IIf(IsDBNull(Reader("autorizacion")), "", " " & Reader("autorizacion"))
                    SerieParaTotales = SerieParaTotales & IIf(IsDBNull(Reader("TextoExtra")), "", " " & Reader("TextoExtra"))
                    SerieParaTotales = SerieParaTotales & "  "
                    SerieParaTotales = SerieParaTotales & IIf(IsDBNull(Reader("FechaFactura")), Reader("Fecha1"), Reader("FechaFactura"))
                End If
            Next
        End If

        Listasubinforme = New List(Of DatosListados)
        If esVenta = False Then
            ' Non-sales join Presupuestos to take its Numerico1 as Pres. Sales use a constant 0.
            ' Fields are read by name below, so the differing column order is harmless.
            p = "SELECT " & ParaTablas & ".Numerico1, Presupuestos.Numerico1 as Pres, " & ParaTablas & ".Numerico2, " & ParaTablas & ".Numerico3, " & ParaTablas & ".Numerico4, " & ParaTablas & ".Textito4 FROM Presupuestos, " & ParaTablas & " where " & ParaTablas & ".Numerico1 = " & NumeroVentaImprimir & " and Presupuestos.Numerico1 = " & ParaTablas & ".Numerico1"
        Else
            ' LAS VENTAS las proceso asi
            p = "SELECT Numerico1,  0 as  Pres, Textito4, Numerico2, Numerico3, Numerico4 FROM " & ParaTablas & " where Numerico1 = " & NumeroVentaImprimir
        End If
        ' "order by 2" sorts on the second column, Pres. For sales that column is the constant 0,
        ' so it imposes no order.
        p = p & " order by 2 desc"
        Reader = Conexion.ConsultaBD_DataTableReader(p)
        While Reader.Read
            'Crear Nuevo objeto para incluir el resto de registros.
            Dim objDato As New DatosListados

            objDato.Numerico1 = Reader("Numerico1")

            objDato.Numerico2 = Reader("Numerico2")

            objDato.Numerico3 = Reader("Numerico3")

            objDato.Numerico4 = Reader("Numerico4")
            objDato.Texto34 = ObservacionesAviso
            objDato.Numerico30 = DecimalesImporte

            Listasubinforme.Add(objDato)
        End While
        ' Called before any payment line is added, so listaObservaciones is filled only with this
        ' document's history.
        InicializarObservaciones()
        imprimiendo = False
        If esPresupuesto = False Then
            ' Every row carries the same header Numerico11 by now, so the first row gives the
            ' starting pending amount. With no row in ListadoDatos it starts at 0.
            Dim pendiente As Double = If(ListadoDatos.Count > 0, ListadoDatos(0).Numerico11, 0.0)
            Dim primerregistro As Boolean = False
            p = "select tw.primero as Primero from textosAlbaran as tw where tw.orden_code = " & NumeroVentaImprimir
            Reader = Conexion.ConsultaBD_DataTableReader(p)
            ' A textosAlbaran row with Primero = 0 triggers the payment history below. Any other
            ' value, or no row at all, skips it.
            If Reader.Read Then
                If Reader("Primero") = 0 Then
                    primerregistro = True
                Else
                    imprimiendo = True
                End If
            End If
            If primerregistro Then
                Dim esFicheroPresupuesto As Boolean = True
                Dim dTablaTmp1 As System.Data.DataTable
                ' The Boolean is concatenated into the SQL as its text form, so payments are
                ' matched against the budget or sales origin of the document.
                If ficheroSQL = "Tmp" Then
                    esFicheroPresupuesto = False
                Else
                    esFicheroPresupuesto = True
                End If
                p = "select Fecha1, Importe, FormadePago from Pagos where orden_code = " & NumeroVentaImprimir & " and Presupuesto = " & esFicheroPresupuesto & " "
                p = p & " order by Fecha1"
                Reader = Conexion.ConsultaBD_DataTableReader(p)
                dTablaTmp1 = Conexion.ConsultaBD_DataTable(p)
                If dTablaTmp1.Rows.Count > 0 Then
                    imprimiendo = True
                    For Each rs As DataRow In dTablaTmp1.Rows
                        ' Payments are applied in date order, rounding after each step. With
                        ' Numerico11 100 and payments of 30 and 45.5, the lines show Pendiente 70
                        ' and then 24.5.
                        pendiente = Math.Round(pendiente - rs("Importe"), DecimalesImporte, MidpointRounding.AwayFromZero)
                        Dim objObserv As New DatosListados
                        objObserv.Texto1 = rs("Fecha1") & " Importe: " & rs("Importe") & " - " & rs("FormadePago") & " Pendiente: " & pendiente
                        listaObservaciones.Add(objObserv)
                    Next
                End If

                ' The label change applies only when the payment history branch ran.
                If MuestraPagos = True Then
                    For Each objDato As DatosListados In ListadoDatos
                        objDato.Texto16 = "Avda/Título:"
                    Next
                End If
            End If
        End If

        ' The clause is fetched once and shared by all rows through Memo4.
        clausulaRecepcion = cagrarClausulaRecepcion()
        For Each objdato As DatosListados In ListadoDatos
            objdato.Memo4 = clausulaRecepcion
        Next
        For Each objdato As DatosListados In ListadoDatos
            'ultimo bloque
            objdato.Texto36 = traducirTexto(Conexion, "Texto36")
            objdato.Texto37 = traducirTexto(Conexion, "Texto37")
            objdato.Texto38 = traducirTexto(Conexion, "Texto38")
            objdato.Texto39 = traducirTexto(Conexion, "Texto39")
            objdato.Texto40 = traducirTexto(Conexion, "Texto40")
            objdato.Texto41 = traducirTexto(Conexion, "Texto41")
            objdato.Texto42 = traducirTexto(Conexion, "Texto42")
            objdato.Texto43 = traducirTexto(Conexion, "Texto43")
            objdato.Texto44 = traducirTexto(Conexion, "Texto44")
            objdato.Texto45 = traducirTexto(Conexion, "Texto45")
            objdato.Texto46 = traducirTexto(Conexion, "Texto46")
            objdato.Texto47 = traducirTexto(Conexion, "Texto47")
            objdato.Texto48 = traducirTexto(Conexion, "Texto48")
            objdato.Texto49 = traducirTexto(Conexion, "Texto49")
            objdato.Texto50 = traducirTexto(Conexion, "Texto50")
            objdato.Texto51 = traducirTexto(Conexion, "Texto51")
            objdato.Texto52 = traducirTexto(Conexion, "Texto52")
            objdato.Texto53 = traducirTexto(Conexion, "Texto53")
            objdato.Texto54 = traducirTexto(Conexion, "Texto54")
            objdato.Texto55 = traducirTexto(Conexion, "Texto55")

            objdato.Texto56 = traducirTexto(Conexion, "Texto56")
            objdato.Memo5 = traducirTexto(Conexion, "Memo5")
            objdato.Texto57 = traducirTexto(Conexion, "Texto57")
            objdato.Texto58 = traducirTexto(Conexion, "Texto58")

            objdato.Texto59 = traducirTexto(Conexion, "Texto59")

            objdato.Texto22 = traducirTexto(Conexion, "Texto22")
            objdato.Texto23 = traducirTexto(Conexion, "Texto23")
            objdato.Texto24 = traducirTexto(Conexion, "Texto24")
            objdato.Texto25 = traducirTexto(Conexion, "Texto25")
            objdato.Texto26 = traducirTexto(Conexion, "Texto26")
            objdato.Texto27 = traducirTexto(Conexion, "Texto27")
            objdato.Texto28 = traducirTexto(Conexion, "Texto28")
        Next

        ' The header-derived extra row, when present, is the last element of the published list.
        listaResultado = ListadoDatos
        listaSubInforme = Listasubinforme
    End Sub

End Class
