' Builds the rows for a pickup listing of the sale or quote numbered NumeroVentaImprimir, using
' settings already held in the class's shared fields (esPresupuesto, idLineaFiltro,
' numeroDecimales and others). CrearListadoRecogida reads the lines first, adding one row per line
' and keeping running totals. It then reads a single header row whose values, with those totals,
' are copied onto every row. A subreport query fills a second list, and for non-quotes a discount
' check may add text rows to listaObservaciones. Results are left in listaResultado and
' listaSubInforme, so callers must read those fields after the call returns.
Partial Public Class GenerarListado

    Public Sub CrearListadoRecogida()

        esRecogida = True
        ' The client name is copied once here; it only serves as the Texto1 value, with a fixed
        ' fallback text when it is empty.
        Dim nombreClienteListado As String = nombreCliente
        Dim facturaCanceladaOrd As Boolean = False

        Dim listaDatos As New List(Of DatosListados)
        Dim identificador As String = ""
        ' Running totals over all line rows. importeEnLetras sums column 14230, ivaT1 sums column
        ' 14081, and iva sums both per row. With two lines of 50/10.5 and 30/6.3 they end at 80,
        ' 16.8 and 96.8.
        Dim importeRectificado As Double = 0
        Dim importeEnLetras As Double = 0
        Dim iva As Double = 0
        Dim ivaT1 As Double = 0
        Dim fechaAviso As Date = Date.Now
        Dim fechaRetencion As Date = fechaAviso

        Dim textoVerifactu As String = ""
        Dim observacionesLinea As String = ""
        ' tabla and sufijo start with the quote values and are replaced for non-quotes. sufijo
        ' goes into the line and subreport queries, tabla into the header query and the discount
        ' check.
        Dim tabla As String = usarTablaTemporal(29860)
        Dim sufijo As String = usarTablaTemporal(29895)
        If Not esPresupuesto Then
            tabla = usarTablaTemporal(10649)
            sufijo = usarTablaTemporal(13545)
        End If
        ' tipoIdentificador keeps its default unless the vehicle type matches. The match ignores
        ' case because of UCase.
        Dim tipoIdentificador As String = usarTablaTemporal(21080)
        If UCase(tipoVehiculoPresupuesto) = usarTablaTemporal(21089) Then
            tipoIdentificador = usarTablaTemporal(21104)

        End If
        ' This flag steers several later branches: how Numerico6 is built per line, whether column
        ' 10979 is subtracted from the totals, which subreport query is used, and Texto31.
        facturaEsverificactu = comprobarSiEsverificactu(tabla, NumeroVentaImprimir)

        'comprobar si tiene obs linea en la factura a imprir

        Dim consulta As String =
            usarTablaTemporal(21121) + sufijo + usarTablaTemporal(21136) + sufijo + usarTablaTemporal(21175) + sufijo + usarTablaTemporal(21218) + sufijo +
            usarTablaTemporal(21255) + sufijo + usarTablaTemporal(21304) + sufijo + usarTablaTemporal(21343) + sufijo + usarTablaTemporal(21388) + sufijo + usarTablaTemporal(21554)
        ' The extra clause is added only for non-quotes, because only in that case are the columns
        ' behind Texto30 read from each row below.
        If Not esPresupuesto Then
            consulta = consulta + usarTablaTemporal(21571)
        End If

        consulta = consulta + usarTablaTemporal(21829) + sufijo + usarTablaTemporal(21844) + sufijo + usarTablaTemporal(21859) & NumeroVentaImprimir

        ' A positive idLineaFiltro limits the listing to one line. Zero or a negative value lists
        ' every line of the document.
        If idLineaFiltro > 0 Then
            consulta = consulta + usarTablaTemporal(21886) + sufijo + usarTablaTemporal(24320) & idLineaFiltro
        End If
        Dim reader As DataTableReader = conexionBD.ConsultaBD_DataTableReader(consulta)
        ' Each line row becomes one DatosListados entry, in reader order.
        While reader.Read
            'COMRPobAR si es parte de una factura Simplificada
            '----------------------------------
            Dim tempDatosListado As New DatosListados
            tempDatosListado.Numerico1 = NumeroVentaImprimir
            tempDatosListado.Texto18 = CStr(reader(usarTablaTemporal(21974)))
            tempDatosListado.Texto19 = CStr(reader(usarTablaTemporal(14100)))

            'TRATAMIENTO de los datos
            '--------------------------------------------------
            'si la factura es cancelada por una ordinaria
            If Not facturaCanceladaOrd Then
                If reader(usarTablaTemporal(14100)).ToString.Contains(usarTablaTemporal(24360)) Then 'factura ordinaria
                    facturaCanceladaOrd = True
                End If
            End If

            tempDatosListado.Numerico2 = CDbl(reader(usarTablaTemporal(3664)))
            tempDatosListado.Numerico3 = CDbl(reader(usarTablaTemporal(14027))) 'base imponible importeBase18
            tempDatosListado.Numerico4 = CDbl(reader(usarTablaTemporal(14081))) 'iva imRecargo/importeIva19
            tempDatosListado.Numerico5 = CDbl(reader(usarTablaTemporal(14056))) 'importeTotal19
            tempDatosListado.Numerico6 = CDbl(reader(usarTablaTemporal(14230))) 'import15odtotal/coNRecargo

            ' For non-verifactu documents Numerico6 becomes the sum of columns 14230 and 10979, so
            ' 100 and 5 give 105. In the verifactu case that column is instead subtracted from the
            ' totals after the header is read.
            If Not facturaEsverificactu Then
                tempDatosListado.Numerico6 = CDbl(reader(usarTablaTemporal(14230)) + reader(usarTablaTemporal(10979)))
            End If
            tempDatosListado.Texto30 = ""
            ' Texto30 is built only for non-quotes. When the second null check succeeds it assigns
            ' Texto30 again, so its text replaces whatever the first block built.
            If Not esPresupuesto Then
                If Not IsDBNull(reader(usarTablaTemporal(24367))) Then
                    tempDatosListado.Texto30 = usarTablaTemporal(24390) & reader(usarTablaTemporal(24435))
                    If Not IsDBNull(reader(usarTablaTemporal(24458))) Then
                        tempDatosListado.Texto30 = tempDatosListado.Texto30 + usarTablaTemporal(24485) & reader(usarTablaTemporal(24512))
                    End If
                End If

                If Not IsDBNull(reader(usarTablaTemporal(24539))) Then
                    tempDatosListado.Texto30 = usarTablaTemporal(24570) & reader(usarTablaTemporal(24539))
                    If Not IsDBNull(reader(usarTablaTemporal(24613))) Then
                        tempDatosListado.Texto30 = tempDatosListado.Texto30 + usarTablaTemporal(24485) & reader(usarTablaTemporal(24648))
                    End If

                End If
            End If


            ' Totals are kept apart from the per-row fields because they are copied onto every row
            ' once the header has been read.
            importeEnLetras = importeEnLetras + reader(usarTablaTemporal(14230))
            iva = iva + (reader(usarTablaTemporal(14230)) + reader(usarTablaTemporal(14081)))
            ivaT1 = ivaT1 + reader(usarTablaTemporal(14081))
            listaDatos.Add(tempDatosListado)


        End While
        ' The reader is closed before the same variable is reused for the header query.
        reader.Close()

        ' Unlike the line query, the header query joins its pieces with tabla rather than sufijo.
        consulta =
         usarTablaTemporal(21121) + tabla + usarTablaTemporal(24683) + tabla + usarTablaTemporal(22053) + tabla + usarTablaTemporal(24716) + tabla + usarTablaTemporal(24755) + tabla + usarTablaTemporal(24784) +
         tabla + usarTablaTemporal(24845) + tabla + usarTablaTemporal(24896) + tabla + usarTablaTemporal(21388) + tabla + usarTablaTemporal(29928) + tabla + usarTablaTemporal(29965) + tabla + usarTablaTemporal(30010) +
         tabla + usarTablaTemporal(30053) + tabla + usarTablaTemporal(30094) + tabla + usarTablaTemporal(30131) + tabla + usarTablaTemporal(30160) + tabla + usarTablaTemporal(30215) + tabla + usarTablaTemporal(30266) + tabla + usarTablaTemporal(30305)

        ' IIf evaluates both arguments, but here they are only strings. The two IIf calls pick
        ' mutually exclusive fragments depending on esPresupuesto.
        consulta = consulta &
             IIf(esPresupuesto, tabla + usarTablaTemporal(24950), "") &
             IIf(Not esPresupuesto, usarTablaTemporal(24985), "") &
             usarTablaTemporal(25056) & tabla & usarTablaTemporal(25071) & usarTablaTemporal(25120) &
             usarTablaTemporal(25169) & usarTablaTemporal(25212) & usarTablaTemporal(25277) &
             usarTablaTemporal(25330) & usarTablaTemporal(25385) & usarTablaTemporal(25432) &
             usarTablaTemporal(25483) & usarTablaTemporal(25548) & usarTablaTemporal(25613) &
             usarTablaTemporal(25682) & usarTablaTemporal(25751) & usarTablaTemporal(25820) & usarTablaTemporal(21829) & tabla & usarTablaTemporal(25879) & tabla & usarTablaTemporal(25926) & usarTablaTemporal(21844) & tabla & usarTablaTemporal(22456) & NumeroVentaImprimir


        reader = conexionBD.ConsultaBD_DataTableReader(consulta)

        ' Only the first header row is used. If none comes back, no header row is added, and the
        ' line rows keep their shared fields unset.
        If reader.Read Then
            Dim tempDatosListados As New DatosListados
            ' The header row is added before it is filled. The list holds the object itself, so
            ' the assignments and the loop below still reach it. It ends up last, after the line
            ' rows.
            listaDatos.Add(tempDatosListados)
            tempDatosListados.Numerico1 = NumeroVentaImprimir
            ' Zero or null in both columns leaves identificador empty and importeRectificado at 0.
            ' If both are non-zero, the second check wins.
            If Not IsDBNull(reader(usarTablaTemporal(16467))) Then 'Rectificadora
                If reader(usarTablaTemporal(16467)) <> 0 Then
                    identificador = usarTablaTemporal(25979)
                    importeRectificado = reader(usarTablaTemporal(16467))
                End If
            End If
            If Not IsDBNull(reader(usarTablaTemporal(16436))) Then ' factura de una rectificadora
                If reader(usarTablaTemporal(16436)) <> 0 Then
                    identificador = usarTablaTemporal(25988)
                    importeRectificado = reader(usarTablaTemporal(16436))
                End If

            End If
            ' For verifactu documents the 10979 amount is removed from both totals, and
            ' importeEnLetras is rounded away from zero. For example, 80 - 2.5 with
            ' numeroDecimales = 0 gives 77.5, which rounds to 78.
            If facturaEsverificactu Then
                iva = iva - reader(usarTablaTemporal(10979))
                importeEnLetras = Math.Round((importeEnLetras - reader(usarTablaTemporal(10979))), numeroDecimales, MidpointRounding.AwayFromZero)

            End If

            ' A null insurer id is passed as -1.
            Dim aseg As String = obtnerNombreAseguradora(IIf(IsDBNull(reader(usarTablaTemporal(30334))), -1, reader(usarTablaTemporal(30334))))

            ' The flag columns here and below treat null as False. Each flag is then mapped to one
            ' of the same two texts (keys 468 and 13294) used for Texto31.
            Dim pagoAcuentaAseg As Boolean = IIf(IsDBNull(reader(usarTablaTemporal(30357))), False, reader(usarTablaTemporal(30357)))
            Dim pagoAcuentaClien As String
            If pagoAcuentaAseg = usarTablaTemporal(30366) Then
                pagoAcuentaClien = usarTablaTemporal(468)
            Else
                pagoAcuentaClien = usarTablaTemporal(13294)

            End If

            Dim FPAseg As Boolean = IIf(IsDBNull(reader(usarTablaTemporal(30375))), False, reader(usarTablaTemporal(30375)))
            Dim FPAsegu As String
            If FPAseg Then
                FPAsegu = usarTablaTemporal(468)
            Else
                FPAsegu = usarTablaTemporal(13294)

            End If
            Dim Pagado As Boolean = IIf(IsDBNull(reader(usarTablaTemporal(30410))), False, reader(usarTablaTemporal(30410)))
            Dim PagadoAse As String
            If Pagado Then
                PagadoAse = usarTablaTemporal(468)
            Else
                PagadoAse = usarTablaTemporal(13294)

            End If

            Dim pagoAdelantado As Boolean = IIf(IsDBNull(reader(usarTablaTemporal(30410))), False, reader(usarTablaTemporal(30410)))
            Dim PagadoAse2 As String
            If pagoAdelantado Then
                PagadoAse2 = usarTablaTemporal(468)
            Else
                PagadoAse2 = usarTablaTemporal(13294)

            End If

            ' Every row, line or header, gets the same totals, header values and texts, so the
            ' report can show them alongside any row.
            For Each d As DatosListados In listaDatos
                d.Texto31 = IIf(facturaEsverificactu, usarTablaTemporal(468), usarTablaTemporal(13294))
                d.Numerico30 = numeroDecimales
                d.Numerico7 = iva
                d.Numerico8 = ivaT1
                d.Numerico9 = importeEnLetras
                ' The header reader is still positioned on its single row, so these reads return
                ' the same values on each pass.
                d.Numerico10 = reader(usarTablaTemporal(10979))
                d.Numerico11 = reader(usarTablaTemporal(10968))
                d.Texto21 = identificador
                d.Numerico20 = importeRectificado
                d.Fecha1 = reader(usarTablaTemporal(10909))
                d.Texto20 = NIFAretener
                d.Texto6 = aseg
                d.Memo3 = IIf(IsDBNull(reader(usarTablaTemporal(30441))), "", reader(usarTablaTemporal(30441)))
                d.Memo2 = IIf(IsDBNull(reader(usarTablaTemporal(30466))), "", reader(usarTablaTemporal(30466)))
                d.Texto7 = IIf(IsDBNull(reader(usarTablaTemporal(30489))), "", reader(usarTablaTemporal(30489)))
                d.Texto5 = IIf(IsDBNull(reader(usarTablaTemporal(30510))), "", reader(usarTablaTemporal(30510)))
                d.Texto23 = pagoAcuentaClien
                d.Texto18 = FPAsegu
                d.Texto19 = PagadoAse
                d.Texto29 = PagadoAse2
                'Segun el tipo de factura 
                If reader(usarTablaTemporal(26022)) > 0 Then 'apos de entregar vehiculo de sustitucion 
                    d.Texto8 = IIf(IsDBNull(reader(usarTablaTemporal(12995))), "", reader(usarTablaTemporal(12995)))
                    d.Texto9 = IIf(IsDBNull(reader(usarTablaTemporal(13381))), "", reader(usarTablaTemporal(13381)))
                    d.Texto10 = IIf(IsDBNull(reader(usarTablaTemporal(26043))), "", reader(usarTablaTemporal(26043)))
                    d.Texto11 = IIf(IsDBNull(reader(usarTablaTemporal(13139))), "", reader(usarTablaTemporal(13139)))
                    d.Texto12 = IIf(IsDBNull(reader(usarTablaTemporal(26072))), "", reader(usarTablaTemporal(26072)))
                    d.Texto13 = IIf(IsDBNull(reader(usarTablaTemporal(26091))), "", reader(usarTablaTemporal(26091)))
                    d.Texto14 = IIf(IsDBNull(reader(usarTablaTemporal(26106))), "", reader(usarTablaTemporal(26106)))
                    d.Texto15 = IIf(IsDBNull(reader(usarTablaTemporal(26135))), "", reader(usarTablaTemporal(26135)))

                    d.Texto45 = IIf(IsDBNull(reader(usarTablaTemporal(26164))), "", reader(usarTablaTemporal(26164)))
                Else
                    d.Texto8 = usarTablaTemporal(26175)
                    d.Texto9 = ""
                    d.Texto10 = ""
                    d.Texto11 = ""
                    d.Texto12 = ""
                    d.Texto13 = ""
                    d.Texto14 = ""
                    d.Texto15 = ""
                End If

                ' Vehicle data is loaded only when column 26208 is not null and column 26225 is
                ' positive. The shared fields read right after the call (logotipoPath, msgSeguro,
                ' informacionTaller, DatosVehiculoAuto, InformacionCocheSustitucion,
                ' rutaLogotipoTaller) are read only after it has run.
                If Not IsDBNull(reader(usarTablaTemporal(26208))) Then
                    If reader(usarTablaTemporal(26225)) > 0 Then 'idAuto en la tabla de veHHiculosSustitucion
                        CargarDatosVehiculo(reader(usarTablaTemporal(26225)))
                        Dim ruta As String = Application.StartupPath & usarTablaTemporal(26242)
                        ' Empty settings fall back to fixed texts.
                        If logotipoPath.Length = 0 Then d.Texto2 = usarTablaTemporal(26281) Else d.Texto2 = logotipoPath

                        If msgSeguro.Length = 0 Then d.Texto3 = usarTablaTemporal(26318) Else d.Texto3 = msgSeguro
                        If informacionTaller.Length = 0 Then d.Texto4 = usarTablaTemporal(26347) Else d.Texto4 = informacionTaller
                        d.Texto25 = IIf(DatosVehiculoAuto.Length = 0, "", DatosVehiculoAuto)
                        d.Texto27 = IIf(InformacionCocheSustitucion.Length = 0, "", InformacionCocheSustitucion)
                        ' Texto35 is set only when a file exists under the startup path joined
                        ' with rutaLogotipoTaller. Otherwise it keeps its earlier value.
                        If rutaLogotipoTaller.Length > 0 Then
                            If System.IO.File.Exists(Application.StartupPath & usarTablaTemporal(26378) & rutaLogotipoTaller) Then
                                ruta = Application.StartupPath & usarTablaTemporal(26378) & rutaLogotipoTaller
                                d.Texto35 = ruta
                            End If
                        End If
                    End If

                End If
                d.Texto16 = usarTablaTemporal(30527)
                d.Texto1 = IIf(nombreClienteListado.Length = 0, usarTablaTemporal(26426), nombreClienteListado)

                ' Texto32 joins two values with the separator text, each value falling back to a
                ' fixed text when empty. Texto33 is built the same way, except that an empty
                ' portalDGT adds nothing.
                d.Texto32 = IIf(gestorEntidadDGT.Length = 0, usarTablaTemporal(26467), gestorEntidadDGT) & usarTablaTemporal(12366) &
                                      IIf(permisoConducirNum.Length = 0, usarTablaTemporal(30564), permisoConducirNum)
                d.Texto33 = usarTablaTemporal(30611) & IIf(nombrePermisoDGT.Length = 0, usarTablaTemporal(26514), nombrePermisoDGT) & usarTablaTemporal(30620) &
                     IIf(numPermisoDGT.Length = 0, usarTablaTemporal(26556), numPermisoDGT) & usarTablaTemporal(30635) &
                     IIf(portalDGT.Length = 0, "", portalDGT)
                d.Texto34 = mensajeInformativo
                d.Texto36 = tipoIdentificador
                ' Texto17 starts with the year of column 10909 plus the separator, but only when
                ' mostrarGestion is set. Otherwise it starts empty.
                d.Texto17 = IIf(mostrarGestion, Year(reader(usarTablaTemporal(10909))) & usarTablaTemporal(12366), "") 'gestion 2022/
                If Not esPresupuesto Then
                    d.Texto17 = d.Texto17 + gestionAlbaran
                    ' The padding count depends on the number's width. Str gives a leading space
                    ' for positive numbers, so 1234 becomes " 1234" with length 5. The loop then
                    ' runs from 0 to 3 and appends the padding text 4 times.
                    If d.Texto17.Length > 0 Then
                        d.Texto17 = d.Texto17 + usarTablaTemporal(12366)
                        For i = 0 To 8 - Str(NumeroVentaImprimir).Length
                            d.Texto17 = d.Texto17 + usarTablaTemporal(26591)
                        Next

                    End If
                End If
                d.Texto22 = LetraFinanciera
                ' textoVerifactu is set only when the column holds exactly -1. A null leaves it
                ' unchanged.
                If Not IsDBNull(reader(usarTablaTemporal(26594))) Then
                    If reader(usarTablaTemporal(26594)) = -1 Then
                        textoVerifactu = usarTablaTemporal(26619)

                    End If
                End If

                ' observacionesLinea is rebuilt on each pass from nullable header columns, with
                ' null parts skipped. Its final date falls back to column 10909 when column 26798
                ' is null.
                If Not esPresupuesto Then
                    observacionesLinea = usarTablaTemporal(26634) & IIf(IsDBNull(reader(usarTablaTemporal(26643))), "", reader(usarTablaTemporal(26643)))
                    observacionesLinea = observacionesLinea & IIf(IsDBNull(reader(usarTablaTemporal(26676))), "", usarTablaTemporal(26709) & reader(usarTablaTemporal(26676)))
                    observacionesLinea = observacionesLinea & IIf(IsDBNull(reader(usarTablaTemporal(26714))), "", usarTablaTemporal(26709) & reader(usarTablaTemporal(26714)))
                    observacionesLinea = observacionesLinea + usarTablaTemporal(26747)
                    observacionesLinea = observacionesLinea & IIf(IsDBNull(reader(usarTablaTemporal(26798))), reader(usarTablaTemporal(10909)), reader(usarTablaTemporal(26798)))
                End If

            Next


        End If

        ' The subreport query text depends on the verifactu flag. Both variants share the sufijo,
        ' the document number and the closing piece.
        Dim listaDatosSubInforme As New List(Of DatosListados)
        If Not facturaEsverificactu Then
            consulta = usarTablaTemporal(26831) + sufijo + usarTablaTemporal(27099) & NumeroVentaImprimir
        Else
            consulta = usarTablaTemporal(27142) + sufijo + usarTablaTemporal(27099) & NumeroVentaImprimir
        End If
        consulta = consulta + usarTablaTemporal(27410)
        reader = conexionBD.ConsultaBD_DataTableReader(consulta)
        While reader.Read
            Dim tempDatosSubInforme As New DatosListados
            tempDatosSubInforme.Numerico1 = CDbl(reader(usarTablaTemporal(27457)))
            tempDatosSubInforme.Numerico2 = CDbl(reader(usarTablaTemporal(14896)))
            tempDatosSubInforme.Numerico3 = CDbl(reader(usarTablaTemporal(27472)))
            tempDatosSubInforme.Numerico4 = CDbl(reader(usarTablaTemporal(27489)))
            tempDatosSubInforme.Texto34 = mensajeInformativo
            tempDatosSubInforme.Numerico30 = numeroDecimales
            listaDatosSubInforme.Add(tempDatosSubInforme)
        End While
        ' cerrarConexion is called once the subreport rows are read. The discount queries that
        ' follow still go through conexionBD.
        cerrarConexion()
        Dim facturaYaImpresa As Boolean = False

        If Not esPresupuesto Then
            ' The discount starts from Numerico11 of the first row, which the header loop filled.
            ' If neither query returned a row, listaDatos is empty and this index throws
            ' ArgumentOutOfRangeException.
            Dim descuento As Double = listaDatos(0).Numerico11 'pasar el valor del descuento correctamente tratado
            Dim cambiaDEscuento As Boolean = False
            'comprobar si falta poner la informaciçón del descuento acumulado
            consulta = usarTablaTemporal(27504) & NumeroVentaImprimir
            reader = conexionBD.ConsultaBD_DataTableReader(consulta)
            ' If the check returns no row, neither flag changes. A zero value asks for the
            ' discount history, and any other value marks the document as already printed.
            If reader.Read Then
                If reader(usarTablaTemporal(27732)) = 0 Then
                    cambiaDEscuento = True
                Else
                    facturaYaImpresa = True
                End If

            End If
            If cambiaDEscuento Then
                'comprobar que existe descuento y no se ha impreso anterioemente
                Dim DescuentoEnDeposito As Boolean = True
                ' This block runs only for non-quotes, so tabla still holds the value set for that
                ' case at the start, and DescuentoEnDeposito ends up False.
                If tabla = usarTablaTemporal(10649) Then

                    DescuentoEnDeposito = False
                Else
                    DescuentoEnDeposito = True

                End If


                ' VB turns the Boolean into the text "True" or "False" when it is joined into the
                ' query.
                consulta = usarTablaTemporal(27749) & NumeroVentaImprimir & usarTablaTemporal(28361) & DescuentoEnDeposito & usarTablaTemporal(4391)
                consulta = consulta + usarTablaTemporal(28527)
                reader = conexionBD.ConsultaBD_DataTableReader(consulta)
                Dim dtDescuenAnteriore As DataTable = conexionBD.ConsultaBD_DataTable(consulta)

                If dtDescuenAnteriore.Rows.Count > 0 Then
                    facturaYaImpresa = True
                    For Each dr As DataRow In dtDescuenAnteriore.Rows
                        ' Each earlier discount row lowers the remaining discount, and the
                        ' observation line shows the amount left after that row. For example, 50
                        ' with rows of 20 and 15 gives 30, then 15.
                        descuento = Math.Round(descuento - dr(usarTablaTemporal(28572)), numeroDecimales, MidpointRounding.AwayFromZero)
                        Dim tempDatosListado2 As New DatosListados
                        tempDatosListado2.Texto1 = dr(usarTablaTemporal(10909)) & usarTablaTemporal(28583) & dr(usarTablaTemporal(28572)) & usarTablaTemporal(28608) & dr(usarTablaTemporal(28613)) & usarTablaTemporal(28630) & descuento
                        listaObservaciones.Add(tempDatosListado2)

                    Next
                End If
                ' With MuestraPagos set, every row's Texto16 is replaced by a fixed text instead
                ' of the value assigned in the header loop.
                If MuestraPagos Then
                    For Each t As DatosListados In listaDatos
                        t.Texto16 = usarTablaTemporal(28659)
                    Next
                End If
            End If

        End If
        ' The reception clause is fetched once and shared by all rows.
        Dim memo4 As String = cagrarClausulaRecepcion()
        For Each t As DatosListados In listaDatos
            t.Memo4 = memo4
        Next

        ' This loop runs last and calls traducirTexto for each label on every row. Its results
        ' replace any values stored earlier in the same fields, including Texto22 to Texto28,
        ' Texto36 and Texto45.
        For Each t As DatosListados In listaDatos
            t.Texto36 = traducirTexto(conexionBD, usarTablaTemporal(28708))
            t.Texto37 = traducirTexto(conexionBD, usarTablaTemporal(28747))
            t.Texto38 = traducirTexto(conexionBD, usarTablaTemporal(28776))
            t.Texto39 = traducirTexto(conexionBD, usarTablaTemporal(28789))
            t.Texto40 = traducirTexto(conexionBD, usarTablaTemporal(28802))
            t.Texto41 = traducirTexto(conexionBD, usarTablaTemporal(28817))
            t.Texto42 = traducirTexto(conexionBD, usarTablaTemporal(28830))
            t.Texto43 = traducirTexto(conexionBD, usarTablaTemporal(28880))
            t.Texto44 = traducirTexto(conexionBD, usarTablaTemporal(28897))
            t.Texto45 = traducirTexto(conexionBD, usarTablaTemporal(30652))
            t.Texto46 = traducirTexto(conexionBD, usarTablaTemporal(28918))
            t.Texto47 = traducirTexto(conexionBD, usarTablaTemporal(30661))
            t.Texto48 = traducirTexto(conexionBD, usarTablaTemporal(30692))
            t.Texto49 = traducirTexto(conexionBD, usarTablaTemporal(30735))
            t.Texto50 = traducirTexto(conexionBD, usarTablaTemporal(28855))
            t.Texto51 = traducirTexto(conexionBD, usarTablaTemporal(30762))
            t.Texto52 = traducirTexto(conexionBD, usarTablaTemporal(30777))
            t.Texto53 = traducirTexto(conexionBD, usarTablaTemporal(30788))
            t.Texto54 = traducirTexto(conexionBD, usarTablaTemporal(30809))
            t.Texto55 = traducirTexto(conexionBD, usarTablaTemporal(30858))
            t.Texto56 = traducirTexto(conexionBD, usarTablaTemporal(30937))
            t.Memo5 = traducirTexto(conexionBD, usarTablaTemporal(31002))
            t.Texto57 = traducirTexto(conexionBD, usarTablaTemporal(31546))
            t.Texto58 = traducirTexto(conexionBD, usarTablaTemporal(31708))
            t.Texto59 = traducirTexto(conexionBD, usarTablaTemporal(31807))

            t.Texto22 = traducirTexto(conexionBD, usarTablaTemporal(31973))
            t.Texto23 = traducirTexto(conexionBD, usarTablaTemporal(31992))
            t.Texto24 = traducirTexto(conexionBD, usarTablaTemporal(31997))
            t.Texto25 = traducirTexto(conexionBD, usarTablaTemporal(32004))
            t.Texto26 = traducirTexto(conexionBD, usarTablaTemporal(32023))
            t.Texto27 = traducirTexto(conexionBD, usarTablaTemporal(32046))
            t.Texto28 = traducirTexto(conexionBD, usarTablaTemporal(32075))

        Next
        ' The finished lists are handed over through shared fields: the line rows followed by the
        ' header row, and the subreport rows.
        listaResultado = listaDatos
        listaSubInforme = listaDatosSubInforme


    End Sub


End Class
