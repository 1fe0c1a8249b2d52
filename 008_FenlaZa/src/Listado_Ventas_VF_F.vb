' Builds a sales listing of invoices for a date range from PostgreSQL and shows it in a report
' viewer. The public CrearListadoVentasVeriFactu creates a second instance of the class and copies
' the dates and filters into it. It then runs the private overload of the same name on that copy
' in a background thread, while the calling thread keeps the UI responsive with a wait form. The
' worker runs up to five queries, maps each row into DatosListados and publishes the finished list
' through listaResultado. Once the thread ends, LlamarVentanaEsperaYListado shows either the
' report or a no-data form, using configuration the constructor read: output folder, printer, tax
' flag and date format.
Imports Npgsql

Partial Public Class Listado_Ventas_VF_F

    ''' <summary>
    ''' Output folder from the configuration row; the worker copies it into Texto35 of every listing
    ''' row.
    ''' </summary>
    Dim rutaCarpetaSalida As String = ""
    Dim impresoraWord As String = ""
    Dim etiquetaSalidaImpresoraWord As String = ""
    ''' <summary>
    ''' Configured label and Word printer joined by one space in the constructor, e.g. label
    ''' "Etiqueta" and printer "Impresora1" give "Etiqueta Impresora1".
    ''' </summary>
    Public espacio As String = ""
    Dim conexion As NpgsqlConnection
    Dim conexionBD As ConexionNet
    Dim conexionBD_Informes As ConexionNet
    Dim _tipo_programa As String
    Dim _migracion As Boolean
    Dim conexionBDOrigen As NpgsqlConnection
    ''' <summary>
    ''' Position and size of the wait area; LlamarVentanaEsperaYListado centers the no-data form
    ''' inside this rectangle.
    ''' </summary>
    Dim ps_Tamaño As System.Drawing.Point
    Dim pb_Tamaño As System.Drawing.Size
    Dim colorIN As ColorearNet
    Dim redimensionar As RedimensionarNet
    Dim _Dim_Idioma_Trad As String
    Dim _p_FechaD As Date
    Dim _p_FechaH As Date

    Dim fechaFactura As DateTime

    Dim List_Completo As Boolean
    Dim tiendaSel As String


    Dim _p_Tienda As String
    Dim _p_Nombre_Tienda As String = ""

    Dim codtienda As Long

    Dim NumeroFac_Inicio As Long
    Dim NumeroFac_Fin As Long
    Dim Vendedor_Sel As String
    Dim comTienda As Boolean
    Dim tiendaFiscal As Long
    Dim nombreTiendaFiscal As String = ""
    Dim codVendedor As Long
    Dim listadoGenerado As Boolean = False
    ''' <summary>
    ''' Extra condition text placed verbatim inside each query's filter clause, which the worker
    ''' closes with ")"; when empty, no clause is added.
    ''' </summary>
    Private _filtro As String = ""

    ''' <summary>
    ''' Set in the constructor when the connection string matches either configured marker, together
    ''' with the switch of FechaFormato.
    ''' </summary>
    Dim _FacturasiTrue_RectificativafalseTODAS As Boolean = False

    Public FacturasPeruChile As Boolean = False

    ''' <summary>
    ''' True when the query run in the constructor returns at least one row; the content of that row
    ''' is not inspected.
    ''' </summary>
    Public Doblenumeracion As Boolean = False
    ''' <summary>
    ''' Selects which invoice groups the worker queries: empty runs every group, otherwise only the
    ''' groups whose configured value it equals.
    ''' </summary>
    Dim _filtroVentas As String = ""

    ''' <summary>
    ''' Read from configuration; a null database value leaves it True.
    ''' </summary>
    Public impuestoincluido As Boolean = True
    ''' <summary>
    ''' Filled only by the background worker as its last step, so it stays Nothing until the thread
    ''' finishes and must be read only after that.
    ''' </summary>
    Public listaResultado As List(Of DatosListados)

    ''' <summary>
    ''' Wraps both connections, stores the wait-window geometry and reads configuration from the
    ''' main connection, so every new instance, including the worker copy, repeats these reads.
    ''' </summary>
    Public Sub New(_conexion As NpgsqlConnection, _conexionInformes As NpgsqlConnection, _posicionEspera As Point, _tamañoEspera As Size, _colorEspera As ColorearNet, _tamEspera As RedimensionarNet, _idiomaTrad As String, _tipo_programa As String, _migracion As Boolean)
        Dim datos As DataTableReader
        conexionBD = New ConexionNet(_conexion)
        conexionBD_Informes = New ConexionNet(_conexionInformes)
        conexionBDOrigen = _conexionInformes
        Me._tipo_programa = _tipo_programa
        Me._migracion = _migracion
        conexion = _conexion
        ps_Tamaño = _posicionEspera
        pb_Tamaño = _tamañoEspera
        colorIN = _colorEspera
        redimensionar = _tamEspera
        _Dim_Idioma_Trad = _idiomaTrad


        ' Only the first row of the configuration query is used; null columns fall back to "" for
        ' text and True for the tax flag.
        datos = conexionBD.ConsultaBD_DataTableReader(constantes.varConsulta(12, _idiomaTrad))

        If datos.Read Then
            rutaCarpetaSalida = IIf(IsDBNull(datos.Item(constantes.K_posicionCarpeta)) = True, "", datos.Item(constantes.K_posicionCarpeta))
            impresoraWord = IIf(IsDBNull(datos.Item(constantes.K_posicionImpresion)) = True, "", datos.Item(constantes.K_posicionImpresion))
            etiquetaSalidaImpresoraWord = IIf(IsDBNull(datos.Item(constantes.K_posicionEtiquetaImpresionWord)) = True, "", datos.Item(constantes.K_posicionEtiquetaImpresionWord))
            impuestoincluido = IIf(IsDBNull(datos.Item(constantes.K_posicionimpuestoincluido)) = True, True, datos.Item(constantes.K_posicionimpuestoincluido))
        End If
        espacio = etiquetaSalidaImpresoraWord & " " & impresoraWord

        ' Only whether a row exists matters here.
        datos = conexionBD.ConsultaBD_DataTableReader(constantes.varConsulta(45, _idiomaTrad))

        If datos.Read = True Then
            Doblenumeracion = True
        End If
        datos.Close()

        ' The connection string is lower-cased before the Contains checks, so a marker containing
        ' upper-case letters can never match. The field initializer of FechaFormato runs before
        ' this constructor body, so the value set here wins.
        If LCase(conexionBD._conexion.ConnectionString).Contains(constantes.varConsulta(42, _idiomaTrad)) Or LCase(conexionBD._conexion.ConnectionString).Contains(constantes.varConsulta(11, _idiomaTrad)) Then
            Me._FacturasiTrue_RectificativafalseTODAS = True
            Me.FechaFormato = constantes.varConsulta(83, _idiomaTrad)
        End If

    End Sub
    ''' <summary>
    ''' Shows a wait form modally first; ShowDialog blocks until that form is closed, and only then
    ''' is the output chosen. With at least one row it opens frmGrafico bound to the list, using
    ''' nombre_listado as the embedded report resource and nombreImpresora only when non-empty.
    ''' _lista must not be Nothing, because Count is read directly.
    ''' </summary>
    Private Sub LlamarVentanaEsperaYListado(nombre_listado As String, _lista As List(Of DatosListados), Optional nombreImpresora As String = "")
        Dim esperaips As frmEspera = New frmEspera(conexion, ps_Tamaño, pb_Tamaño, colorIN, redimensionar, _Dim_Idioma_Trad)
        esperaips.ShowDialog()

        If _lista.Count > 0 Then
            Dim formGrafico As New frmGrafico
            formGrafico.tabla = _lista
            formGrafico.ReportViewer1.LocalReport.ReportEmbeddedResource = nombre_listado
            If nombreImpresora.Length > 0 Then
                formGrafico.ReportViewer1.PrinterSettings.PrinterName = nombreImpresora
            End If
            formGrafico.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

            formGrafico.Show()
        Else
            Dim noHayDatos As New frmNoHayDatos
            ' Centers the no-data form over the wait area; e.g. Y = 100, area height 400 and form
            ' height 200 give Top = 100 + (200 - 100) = 200.
            noHayDatos.Top = ps_Tamaño.Y + (pb_Tamaño.Height / 2 - noHayDatos.Height / 2)
            noHayDatos.Left = ps_Tamaño.X + (pb_Tamaño.Width / 2 - noHayDatos.Width / 2)
            noHayDatos.BackColor = colorIN.ObtenercolorHijo
            noHayDatos.Show()
        End If

    End Sub

    ''' <summary>
    ''' Runs configured query 273 on the given connection and returns True only when the first row's
    ''' count column is above zero; an empty result gives False.
    ''' </summary>
    Friend Function substraerRectificadaTienda(conectBD As ConexionNet) As Boolean
        Dim devolucion As Boolean = False
        Dim readerNumeros As DataTableReader
        readerNumeros = conectBD.ConsultaBD_DataTableReader(constantes.varConsulta(273, _Dim_Idioma_Trad))
        If readerNumeros.Read Then
            If readerNumeros.Item(constantes.K_Cantidad_cor) > 0 Then
                devolucion = True
            End If
        End If

        readerNumeros.Close()
        Return devolucion

    End Function
    ''' <summary>
    ''' Worker copy of this class and its thread, created on each call of the public
    ''' CrearListadoVentasVeriFactu; each call replaces both.
    ''' </summary>
    Dim listado_vf As Listado_Ventas_VF_F
    Dim hilo_vf As System.Threading.Thread
    ''' <summary>
    ''' Default format for dates written into the query text; the constructor may replace it when
    ''' the connection string matches a marker.
    ''' </summary>
    Dim FechaFormato As String = constantes.K_formatoFecha


    ''' <summary>
    ''' Runs the listing on a separate instance, so the worker writes to its own fields rather than
    ''' this object's. The copy reruns the constructor and therefore gets its own configuration and
    ''' FechaFormato.
    ''' </summary>
    Public Sub CrearListadoVentasVeriFactu(desde As DateTime, hasta As DateTime, List_Completo As Boolean, tiendaSel As String, Optional _filtro As String = "", Optional _filtroVentas As String = "")
        listado_vf = New Listado_Ventas_VF_F(conexion, conexionBDOrigen, ps_Tamaño, pb_Tamaño, colorIN, redimensionar, _Dim_Idioma_Trad, _tipo_programa, _migracion)

        listado_vf._p_FechaD = desde
        listado_vf._p_FechaH = hasta
        listado_vf.List_Completo = List_Completo
        listado_vf.tiendaSel = tiendaSel
        listado_vf._filtro = _filtro
        listado_vf._filtroVentas = _filtroVentas

        ' The thread runs the private parameterless overload on the copy, not on Me.
        hilo_vf = New System.Threading.Thread(AddressOf listado_vf.CrearListadoVentasVeriFactu)
        hilo_vf.Start()

        Dim esperaips As frmEspera = New frmEspera(conexion, ps_Tamaño, pb_Tamaño, colorIN, redimensionar, _Dim_Idioma_Trad)
        esperaips.Show()
        Dim ejecutando As Boolean = True
        ' Polls IsAlive while pumping window messages so the wait form stays responsive. The form
        ' is closed in the same pass that sees the thread finished, and the loop then exits.
        Do
            ejecutando = hilo_vf.IsAlive
            Application.DoEvents()
            If ejecutando = False Then
                esperaips.Cerrar()
            End If
        Loop While ejecutando

        ' Reads the copy's listaResultado only after the thread has ended, by which point the
        ' worker has assigned it.
        LlamarVentanaEsperaYListado(constantes.varConsulta(246, _Dim_Idioma_Trad), listado_vf.listaResultado, "")

    End Sub
    ''' <summary>
    ''' Worker body. Each query is built as prefix, start date, separator, end date, closing text,
    ''' optional filter clause and suffix, with both dates formatted by FechaFormato. Rows are
    ''' appended in query order: standard, simplified, the two rectifying queries, then the group
    ''' selected by entry 305.
    ''' </summary>
    Private Sub CrearListadoVentasVeriFactu()
        Dim listaResultado_V As New List(Of DatosListados)
        Dim consulta As String = ""
        Dim readerFin As DataTableReader
        Dim valor_fac As Double = 0
        Dim descuento_fac As Double = 0
        Dim tasa1 As Double = 0
        Dim tasa2 As Double = 0
        Dim tasa3 As Double = 0
        Dim facturasCanariasREquivalencia As Boolean = False

        ' Runs statement 276 on the reports connection before any read; the returned count is not
        ' used further.
        Dim num_registros_insertados As Integer = conexionBD_Informes.GrabacionBD(constantes.varConsulta(276, _Dim_Idioma_Trad))

        ' Standard and simplified invoices are read only when no sales filter is given.
        If Me._filtroVentas = "" Then
            consulta = constantes.varConsulta(30, _Dim_Idioma_Trad) & Format(_p_FechaD, Me.FechaFormato) & constantes.varConsulta(33, _Dim_Idioma_Trad) & Format(_p_FechaH, Me.FechaFormato) & constantes.varConsulta(34, _Dim_Idioma_Trad)
            If Me._filtro.Length > 0 Then
                consulta = consulta & constantes.varConsulta(35, _Dim_Idioma_Trad) & _filtro & ")"
            End If

            consulta = consulta & constantes.varConsulta(36, _Dim_Idioma_Trad)

            readerFin = conexionBD.ConsultaBD_DataTableReader(consulta)
            Dim objeto As DatosListados


            While readerFin.Read

                objeto = New DatosListados

                ' Column names come from configuration; values from these columns are assigned as
                ' they are, with no null fallback, unlike the store text below.
                objeto.Fecha3 = readerFin.Item(constantes.varConsulta(37, _Dim_Idioma_Trad))
                objeto.Numerico1 = readerFin.Item(constantes.varConsulta(38, _Dim_Idioma_Trad))
                objeto.Numerico2 = readerFin.Item(constantes.varConsulta(39, _Dim_Idioma_Trad))
                objeto.Numerico3 = readerFin.Item(constantes.varConsulta(40, _Dim_Idioma_Trad))
                objeto.Texto1 = readerFin.Item(constantes.varConsulta(31, _Dim_Idioma_Trad))
                objeto.Texto2 = readerFin.Item(constantes.varConsulta(41, _Dim_Idioma_Trad))

                ' Store text: null becomes "", and any text containing the marker from entry 43 is
                ' replaced entirely by entry 44.
                Dim textotienda As String = IIf(IsDBNull(readerFin.Item(constantes.varConsulta(32, _Dim_Idioma_Trad))) = True, "", readerFin.Item(constantes.varConsulta(32, _Dim_Idioma_Trad)))
                If textotienda.Length > 0 Then
                    If textotienda.Contains(constantes.varConsulta(43, _Dim_Idioma_Trad)) Then
                        textotienda = constantes.varConsulta(44, _Dim_Idioma_Trad)
                    End If
                End If
                objeto.Texto3 = textotienda
                listaResultado_V.Add(objeto)
            End While
            readerFin.Close()

            'FACTURAS SIMPLIFICADAS
            consulta = constantes.varConsulta(46, _Dim_Idioma_Trad) & Format(_p_FechaD, Me.FechaFormato) & constantes.varConsulta(33, _Dim_Idioma_Trad) & Format(_p_FechaH, Me.FechaFormato) & constantes.varConsulta(34, _Dim_Idioma_Trad)
            If Me._filtro.Length > 0 Then
                consulta = consulta & constantes.varConsulta(35, _Dim_Idioma_Trad) & _filtro & ")"
            End If

            ' Same shape as the first query, but it ends with suffix 47 instead of 36.
            consulta = consulta & constantes.varConsulta(47, _Dim_Idioma_Trad)

            readerFin = conexionBD.ConsultaBD_DataTableReader(consulta)
            Dim objeto2 As DatosListados
            While readerFin.Read
                objeto2 = New DatosListados

                objeto2.Fecha3 = readerFin.Item(constantes.varConsulta(37, _Dim_Idioma_Trad))
                objeto2.Numerico1 = readerFin.Item(constantes.varConsulta(38, _Dim_Idioma_Trad))
                objeto2.Numerico2 = readerFin.Item(constantes.varConsulta(39, _Dim_Idioma_Trad))
                objeto2.Numerico3 = readerFin.Item(constantes.varConsulta(40, _Dim_Idioma_Trad))
                objeto2.Texto1 = readerFin.Item(constantes.varConsulta(31, _Dim_Idioma_Trad))
                objeto2.Texto2 = readerFin.Item(constantes.varConsulta(41, _Dim_Idioma_Trad))

                Dim textotienda2 As String = IIf(IsDBNull(readerFin.Item(constantes.varConsulta(32, _Dim_Idioma_Trad))) = True, "", readerFin.Item(constantes.varConsulta(32, _Dim_Idioma_Trad)))
                If textotienda2.Length > 0 Then
                    If textotienda2.Contains(constantes.varConsulta(43, _Dim_Idioma_Trad)) Then
                        textotienda2 = constantes.varConsulta(44, _Dim_Idioma_Trad)
                    End If
                End If
                objeto2.Texto3 = textotienda2
                listaResultado_V.Add(objeto2)
            End While
            readerFin.Close()
        End If


        'FACTURAS  RECTIFICATIVAS
        If _filtroVentas = "" Or _filtroVentas = constantes.varConsulta(82, _Dim_Idioma_Trad) Then
            consulta = constantes.varConsulta(247, _Dim_Idioma_Trad) & Format(_p_FechaD, Me.FechaFormato) & constantes.varConsulta(33, _Dim_Idioma_Trad) & Format(_p_FechaH, Me.FechaFormato) & constantes.varConsulta(34, _Dim_Idioma_Trad)
            If _filtro.Length > 0 Then
                consulta = consulta & constantes.varConsulta(35, _Dim_Idioma_Trad) & _filtro & ")"
            End If

            consulta = consulta & constantes.varConsulta(36, _Dim_Idioma_Trad)

            readerFin = conexionBD.ConsultaBD_DataTableReader(consulta)
            Dim objeto3 As DatosListados
            While readerFin.Read
                objeto3 = New DatosListados

                objeto3.Fecha3 = readerFin.Item(constantes.varConsulta(37, _Dim_Idioma_Trad))
                objeto3.Numerico1 = readerFin.Item(constantes.varConsulta(38, _Dim_Idioma_Trad))
                objeto3.Numerico2 = readerFin.Item(constantes.varConsulta(39, _Dim_Idioma_Trad))
                objeto3.Numerico3 = readerFin.Item(constantes.varConsulta(40, _Dim_Idioma_Trad))
                objeto3.Texto1 = readerFin.Item(constantes.varConsulta(31, _Dim_Idioma_Trad))
                objeto3.Texto2 = readerFin.Item(constantes.varConsulta(41, _Dim_Idioma_Trad))

                Dim textotienda4 As String = IIf(IsDBNull(readerFin.Item(constantes.varConsulta(32, _Dim_Idioma_Trad))) = True, "", readerFin.Item(constantes.varConsulta(32, _Dim_Idioma_Trad)))
                If textotienda4.Length > 0 Then
                    If textotienda4.Contains(constantes.varConsulta(43, _Dim_Idioma_Trad)) Then
                        textotienda4 = constantes.varConsulta(44, _Dim_Idioma_Trad)
                    End If
                End If
                objeto3.Texto3 = textotienda4
                listaResultado_V.Add(objeto3)
            End While
            readerFin.Close()

            ' The second rectifying query uses prefix 248 and suffix 47, mirroring the
            ' simplified-invoice query.
            consulta = constantes.varConsulta(248, _Dim_Idioma_Trad) & Format(_p_FechaD, Me.FechaFormato) & constantes.varConsulta(33, _Dim_Idioma_Trad) & Format(_p_FechaH, Me.FechaFormato) & constantes.varConsulta(34, _Dim_Idioma_Trad)
            If _filtro.Length > 0 Then
                consulta = consulta & constantes.varConsulta(35, _Dim_Idioma_Trad) & _filtro & ")"
            End If

            consulta = consulta & constantes.varConsulta(47, _Dim_Idioma_Trad)

            readerFin = conexionBD.ConsultaBD_DataTableReader(consulta)
            Dim objeto5 As DatosListados
            While readerFin.Read
                objeto5 = New DatosListados

                objeto5.Fecha3 = readerFin.Item(constantes.varConsulta(37, _Dim_Idioma_Trad))
                objeto5.Numerico1 = readerFin.Item(constantes.varConsulta(38, _Dim_Idioma_Trad))
                objeto5.Numerico2 = readerFin.Item(constantes.varConsulta(39, _Dim_Idioma_Trad))
                objeto5.Numerico3 = readerFin.Item(constantes.varConsulta(40, _Dim_Idioma_Trad))
                objeto5.Texto1 = readerFin.Item(constantes.varConsulta(31, _Dim_Idioma_Trad))
                objeto5.Texto2 = readerFin.Item(constantes.varConsulta(41, _Dim_Idioma_Trad))

                Dim textotienda4 As String = IIf(IsDBNull(readerFin.Item(constantes.varConsulta(32, _Dim_Idioma_Trad))) = True, "", readerFin.Item(constantes.varConsulta(32, _Dim_Idioma_Trad)))
                If textotienda4.Length > 0 Then
                    If textotienda4.Contains(constantes.varConsulta(43, _Dim_Idioma_Trad)) Then
                        textotienda4 = constantes.varConsulta(44, _Dim_Idioma_Trad)
                    End If
                End If
                objeto5.Texto3 = textotienda4
                listaResultado_V.Add(objeto5)
            End While
            readerFin.Close()
        End If


        ' Last group, selected by entry 305. A sales filter matching neither entry 82 nor entry
        ' 305 leaves the list empty, and the caller then shows the no-data form.
        If _filtroVentas = "" Or _filtroVentas = constantes.varConsulta(305, _Dim_Idioma_Trad) Then
            consulta = constantes.varConsulta(306, _Dim_Idioma_Trad) & Format(_p_FechaD, Me.FechaFormato) & constantes.varConsulta(33, _Dim_Idioma_Trad) & Format(_p_FechaH, Me.FechaFormato) & constantes.varConsulta(34, _Dim_Idioma_Trad)
            If _filtro.Length > 0 Then
                consulta = consulta & constantes.varConsulta(35, _Dim_Idioma_Trad) & _filtro & ")"
            End If

            consulta = consulta & constantes.varConsulta(307, _Dim_Idioma_Trad)

            readerFin = conexionBD.ConsultaBD_DataTableReader(consulta)
            Dim objeto4 As DatosListados
            While readerFin.Read
                objeto4 = New DatosListados

                objeto4.Fecha3 = readerFin.Item(constantes.varConsulta(37, _Dim_Idioma_Trad))
                objeto4.Numerico1 = readerFin.Item(constantes.varConsulta(38, _Dim_Idioma_Trad))
                objeto4.Numerico2 = readerFin.Item(constantes.varConsulta(39, _Dim_Idioma_Trad))
                objeto4.Numerico3 = readerFin.Item(constantes.varConsulta(40, _Dim_Idioma_Trad))
                objeto4.Texto1 = readerFin.Item(constantes.varConsulta(31, _Dim_Idioma_Trad))
                objeto4.Texto2 = readerFin.Item(constantes.varConsulta(41, _Dim_Idioma_Trad))

                Dim textotienda4 As String = IIf(IsDBNull(readerFin.Item(constantes.varConsulta(32, _Dim_Idioma_Trad))) = True, "", readerFin.Item(constantes.varConsulta(32, _Dim_Idioma_Trad)))
                If textotienda4.Length > 0 Then
                    If textotienda4.Contains(constantes.varConsulta(43, _Dim_Idioma_Trad)) Then
                        textotienda4 = constantes.varConsulta(44, _Dim_Idioma_Trad)
                    End If
                End If
                objeto4.Texto3 = textotienda4
                listaResultado_V.Add(objeto4)
            End While
            readerFin.Close()
        End If

        ' Stamps every row with the output folder and the requested date range, written as short
        ' date strings in the current culture.
        For Each dato In listaResultado_V
            dato.Texto35 = Me.rutaCarpetaSalida
            dato.Texto14 = Me._p_FechaD.ToShortDateString
            dato.Texto15 = Me._p_FechaH.ToShortDateString
        Next
        ' Assigning the finished local list last means listaResultado never exposes a partially
        ' filled list.
        Me.listaResultado = listaResultado_V

    End Sub
End Class
