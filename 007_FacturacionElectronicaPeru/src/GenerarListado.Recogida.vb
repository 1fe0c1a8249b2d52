' Builds the report data for one sales document or quote, identified by NumeroVentaImprimir, from
' the database. One record is built per document line, plus one more when the header row exists.
' Header totals, customer, vehicle and translated label fields are then copied onto every record,
' so each record can stand alone. The flow is: line query, header query, sub-report query, and,
' for sales only, a stock and loan check. The method reads and writes many class members
' (esPresupuesto, esRecambio, listaObservaciones and others) and publishes its output through
' listaResultado and listaSubInforme.
Imports System.IO

Partial Public Class GenerarListado

#Region "Documentos de Ventas Vehiculos"


    Public Sub CrearListadoRecogida()

        ' Class-level flag, set before anything else runs, so other members can tell which report
        ' is being built.
        esRecogida = True
        ' CSVIN is read once here and printed in every record's Texto1 later, with a placeholder
        ' text when it is empty.
        Dim vinPrint As String = CSVIN
        Dim huboEquivalencia As Boolean = False
        Dim listado As New List(Of DatosListados)
        Dim matricula As String = ""
        Dim km As Double = 0
        Dim importeSinImpuestos As Double = 0
        Dim importeConImpuestos As Double = 0
        Dim Iva As Double = 0
        Dim fecha As Date = Date.Now
        Dim miReader As OleDb.OleDbDataReader
        Dim obserVehiculo As String = ""
        Dim Observaciones As String = ""

        ' The header and line tables are chosen as a pair: quotes use the first pair and sales
        ' override it, and every query below concatenates these names.
        Dim tabla_Cabecera As String = I18("26891")
        Dim tabla_Lin As String = I18("26926")
        If esPresupuesto = False Then
            tabla_Cabecera = I18("8457")
            tabla_Lin = I18("11061")
        End If

        Dim campo_Imagenes As String = I18("18105")
        ' ModoCartoBBDD is upper-cased before it is compared, and the result picks which image
        ' field name goes into Texto36.
        If UCase(ModoCartoBBDD) = I18("18114") Then
            campo_Imagenes = I18("18129")
        End If

        ' esRecambio steers several later steps: the net amount per line, whether the header
        ' discount is subtracted from the totals, which sub-report query runs, and the Texto31
        ' flag.
        esRecambio = esRecambioEnTabla(tabla_Cabecera, NumeroVentaImprimir)


        ' The document number and table names are joined straight into the SQL text; sales add one
        ' extra fragment before the shared WHERE part.
        Dim consulta As String = I18("18146") + tabla_Lin + I18("18161") + tabla_Lin + I18("18200") + tabla_Lin + I18("18243") + tabla_Lin + I18("18280") + tabla_Lin + I18("18329") + tabla_Lin + I18("18368") + tabla_Lin + I18("18413") + tabla_Lin + I18("18579")
        If esPresupuesto = False Then
            consulta = consulta + I18("18596")
        End If
        consulta = consulta + I18("18854") + tabla_Lin + I18("18869") + tabla_Lin + I18("18884") & NumeroVentaImprimir

        ' The version filter is added only for a positive Version_BBDD; zero or a negative value
        ' reads lines of every version.
        If Version_BBDD > 0 Then
            consulta = consulta + I18("18911") + tabla_Lin + I18("21345") & Version_BBDD
        End If
        miReader = Conexion.ConsultaBD(consulta)


        Do While miReader.Read
            Dim lineaResumen As New DatosListados
            lineaResumen.Numerico1 = NumeroVentaImprimir
            lineaResumen.Texto18 = miReader(I18("18999"))
            lineaResumen.Texto19 = miReader(I18("11498"))

            ' Once a line description contains the marker text, the flag stays True for the rest
            ' of the loop.
            If huboEquivalencia = False Then
                If miReader(I18("11498")).ToString.Contains(I18("21385")) Then
                    huboEquivalencia = True
                End If
            End If

            lineaResumen.Numerico2 = miReader(I18("2691"))
            lineaResumen.Numerico3 = miReader(I18("11425"))
            lineaResumen.Numerico4 = miReader(I18("11479"))
            lineaResumen.Numerico5 = miReader(I18("11454"))
            lineaResumen.Numerico6 = miReader(I18("11628"))
            ' Without esRecambio, the line net also includes the 8787 column, so Numerico6 differs
            ' from the plain net used for the totals below.
            If esRecambio = False Then

                lineaResumen.Numerico6 = miReader(I18("11628")) + miReader(I18("8787")) 'El neto puede ir con dto en cbase

            End If
            lineaResumen.Texto30 = ""
            ' Texto30 stays empty for quotes. For sales, a non-null second reference replaces the
            ' first entirely rather than being appended to it.
            If esPresupuesto = False Then
                If IsDBNull(miReader(I18("21392"))) = False Then
                    lineaResumen.Texto30 = I18("21415") & miReader(I18("21460"))
                    If IsDBNull(miReader(I18("21483"))) = False Then
                        lineaResumen.Texto30 = lineaResumen.Texto30 & I18("21510") & miReader(I18("21537"))
                    End If
                End If
                If IsDBNull(miReader(I18("21564"))) = False Then
                    lineaResumen.Texto30 = I18("21595") & miReader(I18("21564"))
                    If IsDBNull(miReader(I18("21638"))) = False Then
                        lineaResumen.Texto30 = lineaResumen.Texto30 & I18("21510") & miReader(I18("21673"))
                    End If
                End If
            End If

            ' The totals always use the plain 11628 net. For example, lines with net 100 and VAT
            ' 21, and net 50 and VAT 10.5, give a net of 150, a gross of 181.5 and VAT of 31.5.
            importeSinImpuestos += miReader(I18("11628"))
            importeConImpuestos += miReader(I18("11628")) + miReader(I18("11479"))
            Iva += miReader(I18("11479"))
            listado.Add(lineaResumen)
        Loop
        ' The reader must be closed before Conexion.ConsultaBD is called again with the next
        ' query.
        miReader.Close()
        'Cargar Observaciones del Presupuesto 
        consulta = I18("18146") & tabla_Cabecera & I18("21708") & tabla_Cabecera & I18("19078") & _
        tabla_Cabecera & I18("21741") & tabla_Cabecera & I18("21780") & tabla_Cabecera & I18("21809") & tabla_Cabecera & _
        I18("21870") & tabla_Cabecera & I18("21921") & tabla_Cabecera & I18("18413") & tabla_Cabecera & I18("26959") & _
        tabla_Cabecera & I18("26996") & tabla_Cabecera & I18("27041") & tabla_Cabecera & I18("27084") & tabla_Cabecera & _
        I18("27125") & tabla_Cabecera & I18("27162") & tabla_Cabecera & I18("27191") & tabla_Cabecera & I18("27246") & _
        tabla_Cabecera & I18("27297") & tabla_Cabecera & I18("27336") & IIf(esPresupuesto = True, tabla_Cabecera & I18("21975"), "") & IIf(esPresupuesto = False, I18("22010"), "") & I18("22081") & _
        tabla_Cabecera & I18("22096") & I18("22145") & I18("22194") & I18("22237") & I18("22302") & _
        I18("22355") & I18("22410") & I18("22457") & I18("22508") & I18("22573") & I18("22638") & _
        I18("22707") & I18("22776") & I18("22845") & I18("18854") & tabla_Cabecera & I18("22904") & _
        tabla_Cabecera & I18("22951") & I18("18869") & tabla_Cabecera & I18("19481") & NumeroVentaImprimir

        miReader = Conexion.ConsultaBD(consulta)


        ' Only the first header row is used. If there is none, no extra record is added, and every
        ' header-derived field (totals, customer, vehicle) stays at its default on the line
        ' records.
        If miReader.Read Then
            Dim obs As DatosListados = New DatosListados()
            ' The extra record is added before the loop below, so it gets the same header fields
            ' as the line records.
            listado.Add(obs)
            obs.Numerico1 = NumeroVentaImprimir

            ' Both columns are checked in order, so a non-zero value in the second column replaces
            ' the label and km taken from the first.
            If IsDBNull(miReader(I18("23004"))) = False Then
                If miReader(I18("23004")) <> 0 Then
                    matricula = I18("23013")
                    km = miReader(I18("23004"))
                End If
            End If
            If IsDBNull(miReader(I18("13796"))) = False Then
                If miReader(I18("13796")) <> 0 Then
                    matricula = I18("23022")
                    km = miReader(I18("13796"))
                End If
            End If

            ' For esRecambio the header discount is subtracted from both totals, but only the net
            ' is rounded. Continuing the example with a discount of 10 and NumeroDecimales = 2,
            ' the net becomes 140 and the gross 171.5.
            If esRecambio = True Then
                importeConImpuestos -= miReader(I18("8787"))
                importeSinImpuestos = Math.Round(importeSinImpuestos - miReader(I18("8787")), NumeroDecimales, MidpointRounding.AwayFromZero)
            End If

            ' A null insurer id is passed as -1.
            Dim nombreAseguradora As String = obtnerNombreAseguradora(IIf(IsDBNull(miReader(I18("27365"))), -1, miReader(I18("27365"))))

            Dim aParticular As Boolean = IIf(IsDBNull(miReader(I18("27388"))), False, miReader(I18("27388")))
            Dim TituloAseg = If(aParticular = I18("27397"), I18("483"), I18("10820"))


            Dim conservacion As Boolean = IIf(IsDBNull(miReader(I18("27406"))), False, miReader(I18("27406")))
            Dim totTasaDuplicado As String = If(conservacion = True, I18("483"), I18("10820"))

            Dim tPermiso As Boolean = IIf(IsDBNull(miReader(I18("27441"))), False, miReader(I18("27441")))
            Dim tPermisoTitulo As String = If(tPermiso = True, I18("483"), I18("10820"))

            Dim tHacienda As Boolean = IIf(IsDBNull(miReader(I18("27441"))), False, miReader(I18("27441")))
            Dim HacSociedad As String = If(tHacienda = True, I18("483"), I18("10820"))

            ' This loop needs the totals, which are complete only after the line loop, so it must
            ' run after it.
            For Each registro As DatosListados In listado
                registro.Texto31 = IIf(esRecambio = True, I18("483"), I18("10820"))
                registro.Numerico30 = NumeroDecimales
                registro.Numerico7 = importeConImpuestos
                registro.Numerico8 = Iva
                registro.Numerico9 = importeSinImpuestos
                registro.Numerico10 = miReader(I18("8787"))
                registro.Numerico11 = miReader(I18("8776"))
                registro.Texto21 = matricula
                registro.Numerico20 = km
                registro.Fecha1 = miReader(I18("8717"))
                registro.Texto20 = TextoCabeceraDocumento
                registro.Texto6 = nombreAseguradora
                registro.Memo3 = IIf(IsDBNull(miReader(I18("27472"))), "", miReader(I18("27472")))
                registro.Memo2 = IIf(IsDBNull(miReader(I18("27497"))), "", miReader(I18("27497")))
                registro.Texto7 = IIf(IsDBNull(miReader(I18("27520"))), "", miReader(I18("27520")))
                registro.Texto5 = IIf(IsDBNull(miReader(I18("27541"))), "", miReader(I18("27541")))
                registro.Texto23 = TituloAseg
                registro.Texto18 = totTasaDuplicado
                registro.Texto19 = tPermisoTitulo
                registro.Texto29 = HacSociedad

                ' When the 23056 value is not positive, the fixed text goes into Texto8 and Texto9
                ' to Texto15 are cleared.
                If miReader(I18("23056")) > 0 Then
                    registro.Texto8 = IIf(IsDBNull(miReader(I18("10526"))), "", miReader(I18("10526")))
                    registro.Texto9 = IIf(IsDBNull(miReader(I18("15352"))), "", miReader(I18("15352")))
                    registro.Texto10 = IIf(IsDBNull(miReader(I18("23077"))), "", miReader(I18("23077")))
                    registro.Texto11 = IIf(IsDBNull(miReader(I18("10670"))), "", miReader(I18("10670")))
                    registro.Texto12 = IIf(IsDBNull(miReader(I18("23106"))), "", miReader(I18("23106")))
                    registro.Texto13 = IIf(IsDBNull(miReader(I18("23125"))), "", miReader(I18("23125")))
                    registro.Texto14 = IIf(IsDBNull(miReader(I18("23140"))), "", miReader(I18("23140")))
                    registro.Texto15 = IIf(IsDBNull(miReader(I18("23169"))), "", miReader(I18("23169")))
                    registro.Texto45 = IIf(IsDBNull(miReader(I18("23198"))), "", miReader(I18("23198")))
                Else
                    registro.Texto8 = I18("23209")
                    registro.Texto9 = ""
                    registro.Texto10 = ""
                    registro.Texto11 = ""
                    registro.Texto12 = ""
                    registro.Texto13 = ""
                    registro.Texto14 = ""
                    registro.Texto15 = ""
                End If

                ' CargarDatosVehiculo runs once for each record, before the Vehiculo* members are
                ' read below.
                If IsDBNull(miReader(I18("23242"))) = False Then
                    If miReader(I18("23259")) > 0 Then
                        CargarDatosVehiculo(miReader(I18("23259")))
                        ' Texto35 is set only when the image file actually exists under the
                        ' startup path; otherwise it keeps its earlier value.
                        Dim RutaImagen As String = Application.StartupPath & I18("23276")
                        registro.Texto2 = IIf(VehiculoMarca.Length = 0, I18("23315"), VehiculoMarca)
                        registro.Texto3 = IIf(VehiculoModelo.Length = 0, I18("23352"), VehiculoModelo)
                        registro.Texto4 = IIf(VehiculoVersion.Length = 0, I18("23381"), VehiculoVersion)
                        registro.Texto25 = IIf(VehiculoColor.Length = 0, "", VehiculoColor)
                        registro.Texto27 = IIf(VehiculoCombustible.Length = 0, "", VehiculoCombustible)
                        If VehiculoImagen.Length > 0 Then
                            If File.Exists(System.Windows.Forms.Application.StartupPath & I18("23412") & VehiculoImagen) Then
                                RutaImagen = Application.StartupPath & I18("23412") & VehiculoImagen
                                registro.Texto35 = RutaImagen
                            End If
                        End If


                    End If
                End If
                registro.Texto16 = I18("27558")
                registro.Texto1 = IIf(vinPrint.Length = 0, I18("23460"), vinPrint)
                registro.Texto32 = IIf(ClienteNombre.Length = 0, I18("23501"), ClienteNombre) & I18("3809") & IIf(ClienteApellidos.Length = 0, I18("27595"), ClienteApellidos)
                registro.Texto33 = I18("27642") & IIf(ClienteDireccion.Length = 0, I18("23548"), ClienteDireccion) & I18("27651") & _
                                      IIf(ClientePoblacion.Length = 0, I18("23590"), ClientePoblacion) & I18("27666") & _
                                      IIf(ClienteProvincia.Length = 0, "", ClienteProvincia)
                registro.Texto34 = SimboloMoneda
                registro.Texto36 = campo_Imagenes

                ' Texto17 builds the document number prefix: the year (when MostrarAnioNumero is
                ' set), then the series for sales only.
                registro.Texto17 = IIf(MostrarAnioNumero = True, Year(miReader(I18("8717"))) & I18("3809"), "")
                If esPresupuesto = False Then
                    registro.Texto17 = registro.Texto17 + SerieDocumento
                    If registro.Texto17.Length > 0 Then
                        registro.Texto17 = registro.Texto17 + I18("3809")
                        ' The loop appends I18("11058") 9 − Len(Str(n)) times. Str keeps a leading
                        ' space for non-negative numbers, so for document 123 Str gives " 123"
                        ' (four characters) and the text is appended five times.
                        For index As Integer = 0 To 8 - Str(NumeroVentaImprimir).Length
                            registro.Texto17 = registro.Texto17 + I18("11058")
                        Next
                    End If
                End If

                registro.Texto22 = TextoPieDocumento

                If IsDBNull(miReader(I18("23625"))) = False Then
                    If miReader(I18("23625")) = -1 Then
                        obserVehiculo = I18("23650")
                    End If
                End If
                ' This branch runs only for sales.
                If esPresupuesto = False Then
                    'Cargar Barra de pagos del Documento
                    Observaciones = I18("23665") & IIf(IsDBNull(miReader(I18("23674"))), "", miReader(I18("23674")))
                    Observaciones &= IIf(IsDBNull(miReader(I18("23707"))), "", I18("23740") & miReader(I18("23707")))
                    Observaciones &= IIf(IsDBNull(miReader(I18("23745"))), "", I18("23740") & miReader(I18("23745")))
                    Observaciones &= I18("23778")
                    Observaciones &= IIf(IsDBNull(miReader(I18("23829"))), miReader(I18("8717")), miReader(I18("23829")))

                End If
            Next
        End If
        ' After this point the header reader is closed, so header columns can't be read again.
        miReader.Close()
        Dim listadoClausula As New List(Of DatosListados)

        ' Both sub-report queries share the same document filter and the same trailing fragment;
        ' only the prefix depends on esRecambio.
        If esRecambio = False Then
            consulta = I18("23862") & tabla_Lin & I18("24130") & NumeroVentaImprimir
        Else
            consulta = I18("24173") & tabla_Lin & I18("24130") & NumeroVentaImprimir
        End If
        consulta = consulta + I18("24441")
        miReader = Conexion.ConsultaBD(consulta)
        ' Each row becomes one sub-report record with its own currency symbol and decimals, kept
        ' apart from the main listado.
        Do While miReader.Read
            Dim lineaVeh As New DatosListados
            lineaVeh.Numerico1 = miReader(I18("24488"))
            lineaVeh.Numerico2 = miReader(I18("12294"))
            lineaVeh.Numerico3 = miReader(I18("24503"))
            lineaVeh.Numerico4 = miReader(I18("24520"))
            lineaVeh.Texto34 = SimboloMoneda
            lineaVeh.Numerico30 = NumeroDecimales
            listadoClausula.Add(lineaVeh)
        Loop
        miReader.Close()
        cargarMasDatosCliente()

        Dim encontroStock As Boolean = False


        ' This block runs only for sales, so the header table here is always the one set for
        ' sales, and builder below is always False.
        If Not esPresupuesto Then
            'es una venta por lo que tengo que comprobar si hay lineas de stock
            Dim cantidadVenta As Double = listado(0).Numerico11
            Dim encontroValidacion As Boolean = False
            consulta = I18("24535") & NumeroVentaImprimir
            miReader = Conexion.ConsultaBD(consulta)
            If miReader.Read Then
                ' A zero in 24763 sends the flow down the loan path; any other value only marks
                ' that stock was found.
                If miReader(I18("24763")) = 0 Then
                    encontroValidacion = True
                Else
                    encontroStock = True
                End If
            End If
            miReader.Close()
            If encontroValidacion = True Then
                'Es excepcionar Prestamo Vehiculo
                Dim builder As Boolean = True

                If tabla_Cabecera = I18("8457") Then
                    builder = False
                Else
                    builder = True
                End If

                Dim dtablahija As DataTable
                ' The Boolean builder is joined into the SQL as its text form.
                consulta = I18("24780") & NumeroVentaImprimir & I18("25392") & builder & I18("3418")
                consulta += I18("25558")

                miReader = Conexion.ConsultaBD(consulta)
                miReader.Close()

                ' The rows are loaded into a DataTable, so the loop below can walk them without
                ' holding an open reader.
                dtablahija = Conexion.ConsultaBD_DataTable(consulta)
                If dtablahija.Rows.Count > 0 Then
                    encontroStock = True
                    For Each fila As DataRow In dtablahija.Rows
                        ' cantidadVenta drops by each row's quantity in turn, and each observation
                        ' shows the amount left after that row. For example, starting at 5 with
                        ' rows of 2 and 1.5, the observations show 3 and then 1.5.
                        cantidadVenta = Math.Round(cantidadVenta - fila(I18("25603")), NumeroDecimales, MidpointRounding.AwayFromZero)
                        Dim md As New DatosListados
                        md.Texto1 = fila(I18("8717")) & I18("25614") & fila(I18("25603")) & I18("25639") & fila(I18("25644")) & I18("25661") & cantidadVenta
                        listaObservaciones.Add(md)
                    Next
                End If
                ' When MuestraPagos is set, this replaces the Texto16 value set in the header loop
                ' on every record.
                If MuestraPagos Then
                    For Each fila As DatosListados In listado
                        fila.Texto16 = I18("25690")
                    Next
                End If
            End If
        End If
        ' The clause is loaded once and the same text is given to all records.
        Dim ClausulaRecepcion As String = cagrarClausulaRecepcion()
        For Each linea As DatosListados In listado
            linea.Memo4 = ClausulaRecepcion
        Next
        ' These assignments run last, so they replace any earlier value in the same fields, for
        ' example Texto22, Texto23, Texto25, Texto27, Texto36 and Texto45. traducirTexto is called
        ' once per label for every record.
        For Each Elemento As DatosListados In listado
            Dim objeto As DatosListados = Elemento
            objeto.Texto36 = traducirTexto(Conexion, I18("25739"))
            objeto.Texto37 = traducirTexto(Conexion, I18("25778"))
            objeto.Texto38 = traducirTexto(Conexion, I18("25807"))
            objeto.Texto39 = traducirTexto(Conexion, I18("25820"))
            objeto.Texto40 = traducirTexto(Conexion, I18("25833"))
            objeto.Texto41 = traducirTexto(Conexion, I18("25848"))
            objeto.Texto42 = traducirTexto(Conexion, I18("25861"))
            objeto.Texto43 = traducirTexto(Conexion, I18("25911"))
            objeto.Texto44 = traducirTexto(Conexion, I18("25928"))
            objeto.Texto45 = traducirTexto(Conexion, I18("27683"))
            objeto.Texto46 = traducirTexto(Conexion, I18("25949"))
            objeto.Texto47 = traducirTexto(Conexion, I18("27692"))
            objeto.Texto48 = traducirTexto(Conexion, I18("27723"))
            objeto.Texto49 = traducirTexto(Conexion, I18("27766"))
            objeto.Texto50 = traducirTexto(Conexion, I18("25886"))
            objeto.Texto51 = traducirTexto(Conexion, I18("27793"))
            objeto.Texto52 = traducirTexto(Conexion, I18("27808"))
            objeto.Texto53 = traducirTexto(Conexion, I18("27819"))
            objeto.Texto54 = traducirTexto(Conexion, I18("27840"))
            objeto.Texto55 = traducirTexto(Conexion, I18("27889"))
            objeto.Texto56 = traducirTexto(Conexion, I18("27968"))
            objeto.Memo5 = traducirTexto(Conexion, I18("28033"))
            objeto.Texto57 = traducirTexto(Conexion, I18("28577"))
            objeto.Texto58 = traducirTexto(Conexion, I18("28739"))
            objeto.Texto59 = traducirTexto(Conexion, I18("28838"))

            objeto.Texto22 = traducirTexto(Conexion, I18("29004"))
            objeto.Texto23 = traducirTexto(Conexion, I18("29023"))
            objeto.Texto24 = traducirTexto(Conexion, I18("29028"))
            objeto.Texto25 = traducirTexto(Conexion, I18("29035"))
            objeto.Texto26 = traducirTexto(Conexion, I18("29054"))
            objeto.Texto27 = traducirTexto(Conexion, I18("29077"))
            objeto.Texto28 = traducirTexto(Conexion, I18("29106"))
        Next

        ' Both result members are assigned only at the end, so an exception earlier leaves their
        ' previous contents in place.
        listaResultado = listado
        listaSubInforme = listadoClausula
    End Sub



#End Region

End Class
