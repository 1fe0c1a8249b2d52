' Builds the kitchen display's list of today's orders as touch panels and fills the order detail
' grids when a panel is picked. CargarPedidosSalon reads today's sales through _conexion and gets
' unit totals from unidadesDetalleFactura and ObtenerUnidadesEnvio. It colors each panel by
' waiting time through cargarColorLabel and hands the panels to PanelSinVentas. Clicking a panel
' runs MostrarDetalleVenta, which stores the order in the form fields Valor and valorEnvio and
' refills grid_Detalles from them. CodigoSalon is -2 for all salons, otherwise one salon, and
' decides whether each panel takes its salon's color.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports PanelTactil2017
Imports Localization

Namespace VisorCocina
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows at most one panel per sale, and only when the two unit totals for that sale match; a
    ''' sale that fails the check gets no panel.
    ''' </summary>
    Private Sub CargarPedidosSalon()
        Dim indice As Integer = 1
        Dim lstPaneles As New List(Of Object)
        Dim indiceColor As Integer
        ' Only sales dated today are read; the date is formatted with _statusText and wrapped in #
        ' delimiters as a date literal.
        Dim salon As String = "select  codigoVenta,codigoVenta , codigoCliente,  nombrecliente ,horaSystema,fechaVenta, codigosalon, codigoMesa from Ventas where fechaVenta = #" & Format(Date.Now, _statusText) & "#"

        ' -2 means every salon, so no salon condition is added; any other value restricts the list
        ' to that salon.
        If CodigoSalon <> -2 Then
            salon = salon & " and codigoSalon = " & CodigoSalon
        End If
        ' Sorting by codigoVenta keeps all rows of one sale adjacent, which the ConsecutivoActual
        ' comparison below depends on.
        salon = salon & " order by codigoVenta"

        Dim dtSalon As OleDbDataReader = _conexion.ConsultaBD(salon)
        Try
        ' Starts at -1 so the first row read is always treated as a new sale.
        Dim ConsecutivoActual As Long = -1
        While dtSalon.Read
            ' Rows whose value in this column is null are skipped before any counting or color
            ' work, so they never produce a panel or advance indice.
            If Not IsDBNull(dtSalon(StringResources.ReadString(6626))) Then


                Dim colorSalon As String
                ' Per-salon color is only applied in all-salons mode. The stored color is integer
                ' text, and FromArgb(255, …) forces it opaque, so "16711680" gives solid red. An
                ' empty value falls back to yellow. With a single salon, _colorNormal keeps
                ' whatever value it already has.
                If CodigoSalon = -2 Then
                    colorSalon = ObtenerColorSalon(dtSalon!codigoSalon)
                    If colorSalon.Length > 0 Then
                        _colorNormal = Color.FromArgb(255, Color.FromArgb(CInt(colorSalon)))
                    Else
                        _colorNormal = Color.Yellow
                    End If


                End If
                Dim cantidadUnidades, unidadesDevueltas As Integer
                ' Passing -1 for idEnvio makes both helpers drop the idEnvio filter, so the totals
                ' cover the whole order.
                cantidadUnidades = ObtenerUnidadesEnvio(dtSalon(StringResources.ReadString(6626)), -1)
                unidadesDevueltas = unidadesDetalleFactura(dtSalon!codigoVenta, -1)


                ' Only the first row of each sale builds a panel. ConsecutivoActual is updated
                ' before the unit check, so later rows of a sale that fails the check are skipped
                ' as well.
                If ConsecutivoActual <> dtSalon!codigoVenta Then
                    ConsecutivoActual = dtSalon!codigoVenta
                    ' A panel is built only when both totals are equal: 4 and 4 shows the sale, 3
                    ' and 4 skips it.
                    If unidadesDevueltas <> cantidadUnidades Then Continue While
                    Dim diferenciaHora As String = ""

                    ' indice cycles 1 to 5 and only advances when a panel is added, so the sixth
                    ' panel shown starts again at 1.
                    If indice > 5 Then indice = 1

                    indiceColor = indice
                    Dim colorDefecto As Color = cargarColorDefecto(indiceColor)
                    ' diferenciaHora is filled ByRef with the elapsed text, such as "12 min", and
                    ' the returned color reflects the same wait.
                    Dim colorEspera As Color = cargarColorLabel(dtSalon!horaSystema, dtSalon!fechaVenta, diferenciaHora)

                    Dim nombreCliente As String = dtSalon.Item("nombrecliente").ToString

                    ' Customer names are cut to their first 9 characters to fit the panel caption.
                    If nombreCliente.Length > 9 Then nombreCliente = nombreCliente.Substring(0, 9)

                    Dim numMesa As String = StringResources.ReadString(6776)
                    ' A positive codigoMesa replaces the default text with the table number from
                    ' numMesaXCodigo.
                    If dtSalon!codigoMesa > 0 Then numMesa = " Mesa " & numMesaXCodigo(dtSalon!codigoMesa)

                    Dim direccion As String = ""

                    Dim objInfo1 As String = StringResources.ReadString(6812) & dtSalon.Item("codigoVenta") & " " & StringResources.ReadString(6826) & dtSalon.Item("horaSystema") & " " & numMesa & " " & direccion & " " & nombreCliente

                    Dim envioPanel As Long = -1

                    ' The entry travels with the panel as its Valor; MostrarDetalleVenta reads Id
                    ' and Count back from it when the panel is clicked.
                    Dim detalle As New PanelFactory.DishEntry(dtSalon.Item("codigoVenta"), -1, numMesa, diferenciaHora)


                    ' objPanel_Venta_Servidos is overwritten for each sale; lstPaneles keeps every
                    ' created panel.
                    objPanel_Venta_Servidos = PanelFactory.CreatePanel(detalle, objInfo1, "", _buttonBorderColor, _colorBarInactive, _colorNormal, colorEspera, diferenciaHora, True, 10.0F, FontStyle.Regular, False, False)

                    AddHandler objPanel_Venta_Servidos.ClickBoton, AddressOf MostrarDetalleVenta

                    lstPaneles.Add(objPanel_Venta_Servidos)
                    indice += 1
                End If
            End If
        End While
        Finally
        ' Finally closes the reader even if building a panel throws.
        dtSalon.Close()
        End Try
        ' With no qualifying sales, PanelSinVentas is not given a list and keeps what it showed
        ' before.
        If lstPaneles.Count > 0 Then
            PanelSinVentas.MostrarLista(lstPaneles)
        End If

    End Sub

    ''' <summary>
    ''' Returns the salon's stored colorSalon text, or an empty string when the value is blank or
    ''' the salon has no row. There is no As clause, so the result is an Object; CargarPedidosSalon
    ''' reads its Length and converts it with CInt.
    ''' </summary>
    Public Function ObtenerColorSalon(ByVal cod As Long)
        Dim nombreSalon As String = ""
        Dim salon As String = "select colorSalon,codigoSalon from salones where codigoSalon = " & cod


        Dim dtSalon As OleDbDataReader = _conexion.ConsultaBD(salon)
        If dtSalon.Read Then
            Dim col As Color
            Dim resp As String
            If dtSalon!colorSalon.ToString.Length > 0 Then
                resp = dtSalon!colorSalon
                col = Color.FromArgb(255, Color.FromArgb(CInt(resp)))
            Else
                resp = ""
            End If

            If dtSalon!codigoSalon = "30" Then
                col = Color.FromArgb(255, 152, 194, 232)
            End If
            If dtSalon!codigoSalon = "31" Then
                col = Color.FromArgb(255, 232, 211, 123)
            End If

            nombreSalon = resp
        End If
        dtSalon.Close()

        Return nombreSalon

    End Function

    ''' <summary>
    ''' Reads cantidadUnidades from the first row of a query built from the resource prefix plus the
    ''' order number. idEnvio -1 drops the idEnvio condition. A null value or no row returns 0.
    ''' </summary>
    Public Function unidadesDetalleFactura(ByVal numPedido As Integer, ByVal idEnvio As Integer) As Integer

        Dim unidades As Integer = 0
        Dim salon As String = StringResources.ReadString(8668) & numPedido & _
        " and idEnvio = " & idEnvio
        If idEnvio = -1 Then
            salon = StringResources.ReadString(8668) & numPedido

        End If

        Dim dtSalon As OleDbDataReader = _conexion.ConsultaBD(salon)
        If dtSalon.Read Then
            ' IIf evaluates both arguments, but reading a DBNull field does not throw, and only
            ' the chosen value is converted to Integer.
            unidades = IIf(IsDBNull(dtSalon!cantidadUnidades), 0, dtSalon!cantidadUnidades)

        End If
        dtSalon.Close()
        Return unidades

    End Function

    ''' <summary>
    ''' Same shape as unidadesDetalleFactura with a different query prefix: first row's
    ''' cantidadUnidades, -1 for all envíos, and 0 when the value is null or there is no row.
    ''' </summary>
    Private Function ObtenerUnidadesEnvio(ByVal numPedido As Integer, ByVal idEnvio As Integer) As Integer

        Dim unidadesHechos As Integer = 0
        Dim salon As String = StringResources.ReadString(8854) & numPedido & _
        " and idEnvio = " & idEnvio
        If idEnvio = -1 Then
            salon = StringResources.ReadString(8854) & numPedido

        End If

        Dim dtSalon As OleDbDataReader = _conexion.ConsultaBD(salon)
        If dtSalon.Read Then

            unidadesHechos = IIf(IsDBNull(dtSalon!cantidadUnidades), 0, dtSalon!cantidadUnidades)
        Else
            unidadesHechos = 0
        End If

        dtSalon.Close()
        Return unidadesHechos

    End Function


    ''' <summary>
    ''' Returns the background color for a waiting order and writes the elapsed minutes into
    ''' difHora. Example: an order at 12:05:00 viewed at 12:27:30 gives DateDiff 22, so difHora is
    ''' "22 min" and the 20–29 band applies.
    ''' </summary>
    Public Function cargarColorLabel(ByVal hora As Date, ByVal fecha As Date, ByRef difHora As String) As Object
        Dim tiempoEspera As Integer = 0
        Dim colorFondo As Color = Color.Transparent
        ' The date and time parts are joined as text and converted back to DateTime, so the
        ' conversion uses the current culture's date format.
        Dim fechaHoraPedido As DateTime = fecha.ToShortDateString & " " & Format(hora, "HH:mm:ss")
        Dim HoraFinAux As Date = Date.Now
        Dim FechaSistema As DateTime = fechaHoraPedido

        ' DateDiff with DateInterval.Minute counts minute boundaries crossed, not full elapsed
        ' minutes. A time later than now gives a negative count, which falls through to
        ' transparent.
        Dim difminutos As Long = DateDiff(DateInterval.Minute, FechaSistema, HoraFinAux)
        difHora = difminutos & " min"
        ' Under 10 minutes stays transparent; 10–19 gives the lightest red, 20–29 the next, and 30
        ' or more the strongest.
        If difminutos >= 10 And difminutos < 20 Then
            tiempoEspera = 1
        ElseIf difminutos >= 20 And difminutos < 30 Then
            tiempoEspera = 2
        ElseIf difminutos >= 30 Then
            tiempoEspera = 6
        End If

        Select Case tiempoEspera
            Case 1
                colorFondo = color.FromArgb(253, 237, 236)
            Case 2
                colorFondo = color.FromArgb(250, 219, 216)
            Case 3
                colorFondo = color.FromArgb(245, 183, 177)
            Case 4
                colorFondo = color.FromArgb(241, 148, 138)
            Case 5
                colorFondo = color.FromArgb(236, 112, 99)
            Case 6
                colorFondo = color.FromArgb(231, 76, 60)

            Case Else
                colorFondo = Color.Transparent

        End Select
        ' The Color is returned boxed as Object; the caller assigns it to a Color variable.
        Return colorFondo

    End Function

    ''' <summary>
    ''' Maps a position 1–6 to a shade that runs from strongest to lightest within the palette
    ''' chosen by _defaultLevel. As a side effect it also sets the shared fields
    ''' _colorPrimarioDefecto and _colorHover.
    ''' </summary>
    Public Function cargarColorDefecto(ByVal indice As Integer) As Color
        Dim colorDefecto As Color = Color.White
        ' A _defaultLevel outside 1 to 6 returns white and leaves _colorPrimarioDefecto and
        ' _colorHover unchanged; any indice outside 1 to 6 also gives white.
        If _defaultLevel = 1 Then
            _colorPrimarioDefecto = color.FromArgb(93, 173, 226)
            _colorHover = color.FromArgb(174, 214, 241)

            Select Case indice

                Case 1
                    colorDefecto = color.FromArgb(52, 152, 219)

                Case 2
                    colorDefecto = color.FromArgb(93, 173, 226)
                Case 3
                    colorDefecto = color.FromArgb(133, 193, 233)
                Case 4
                    colorDefecto = color.FromArgb(174, 214, 241)
                Case 5
                    colorDefecto = color.FromArgb(214, 234, 248)
                Case 6
                    colorDefecto = color.FromArgb(235, 245, 251)
                Case Else
                    colorDefecto = Color.White
            End Select

        ElseIf _defaultLevel = 2 Then '"RED"
            _colorPrimarioDefecto = color.FromArgb(231, 76, 60)
            _colorHover = color.FromArgb(253, 237, 236)

            Select Case indice

                Case 1
                    colorDefecto = color.FromArgb(231, 76, 60)
                Case 2
                    colorDefecto = color.FromArgb(236, 112, 99)
                Case 3
                    colorDefecto = color.FromArgb(241, 148, 138)
                Case 4
                    colorDefecto = color.FromArgb(245, 183, 177)
                Case 5
                    colorDefecto = color.FromArgb(250, 219, 216)
                Case 6
                    colorDefecto = color.FromArgb(253, 237, 236)
                Case Else
                    colorDefecto = Color.White
            End Select

        ElseIf _defaultLevel = 3 Then '"GREEN"
            _colorPrimarioDefecto = color.FromArgb(22, 160, 133)
            _colorHover = color.FromArgb(232, 246, 243)

            Select Case indice

                Case 1
                    colorDefecto = color.FromArgb(22, 160, 133)
                Case 2
                    colorDefecto = color.FromArgb(69, 179, 157)
                Case 3
                    colorDefecto = color.FromArgb(115, 198, 182)
                Case 4
                    colorDefecto = color.FromArgb(162, 217, 206)
                Case 5
                    colorDefecto = color.FromArgb(208, 236, 231)
                Case 6
                    colorDefecto = color.FromArgb(232, 246, 243)
                Case Else
                    colorDefecto = Color.White
            End Select

        ElseIf _defaultLevel = 4 Then '"YELLOW"
            _colorPrimarioDefecto = color.FromArgb(241, 196, 15)
            _colorHover = color.FromArgb(254, 249, 231)

            Select Case indice

                Case 1
                    colorDefecto = color.FromArgb(241, 196, 15)
                Case 2
                    colorDefecto = color.FromArgb(244, 208, 63)
                Case 3
                    colorDefecto = color.FromArgb(247, 220, 111)
                Case 4
                    colorDefecto = color.FromArgb(249, 231, 159)
                Case 5
                    colorDefecto = color.FromArgb(252, 243, 207)
                Case 6
                    colorDefecto = color.FromArgb(254, 249, 231)
                Case Else
                    colorDefecto = Color.White
            End Select

        ElseIf _defaultLevel = 5 Then '"ORANGE"
            _colorPrimarioDefecto = color.FromArgb(211, 84, 0)
            _colorHover = color.FromArgb(251, 238, 230)

            Select Case indice

                Case 1
                    colorDefecto = color.FromArgb(211, 84, 0)
                Case 2
                    colorDefecto = color.FromArgb(220, 118, 51)
                Case 3
                    colorDefecto = color.FromArgb(229, 152, 102)
                Case 4
                    colorDefecto = color.FromArgb(237, 187, 153)
                Case 5
                    colorDefecto = color.FromArgb(246, 221, 204)
                Case 6
                    colorDefecto = color.FromArgb(251, 238, 230)
                Case Else
                    colorDefecto = Color.White
            End Select

        ElseIf _defaultLevel = 6 Then '"GREY"
            _colorPrimarioDefecto = color.FromArgb(149, 165, 166)
            _colorHover = color.FromArgb(244, 246, 246)
            Select Case indice

                Case 1
                    colorDefecto = color.FromArgb(149, 165, 166)
                Case 2
                    colorDefecto = color.FromArgb(170, 183, 184)
                Case 3
                    colorDefecto = color.FromArgb(191, 201, 202)
                Case 4
                    colorDefecto = color.FromArgb(213, 219, 219)
                Case 5
                    colorDefecto = color.FromArgb(234, 237, 237)
                Case 6
                    colorDefecto = color.FromArgb(244, 246, 246)
                Case Else
                    colorDefecto = Color.White
            End Select

        End If

        Return colorDefecto

    End Function

    ''' <summary>
    ''' Loads a clicked panel's order into both grids, fills the mesa, minutes and salon labels, and
    ''' ignores panels without a Valor.
    ''' </summary>
    Private Sub MostrarPedidoSeleccionado(ByVal obj As Object, ByVal _obj As PanelTactil2017.ObjetoPanel)
        'Buscar cual panel fue el que disparó el evento
        Dim Panel As New ObjetoPanel
        Panel = _obj

        If Panel.Valor Is Nothing Then
            Exit Sub
        End If

        Dim detalle As PanelFactory.DishEntry = Panel.Valor

        ' The order id and Count are kept in the form fields Valor and valorEnvio and passed to
        ' the detail loaders below.
        Valor = detalle.Id

        lblNumPedido.Text = "# Pedido: " & Valor

        valorEnvio = detalle.Count

        lblNomMesa.Text = detalle.Label
        lblMinutos.Text = detalle.Station
        lblSalon.Text = ObtenerSalonPedido(Valor)

        ' Highlights btnVerNoServidos with the focus color and resets the other two buttons to the
        ' normal button color.
        btnVerTodo.BackColor = _colorizer.ObtenercolorFondoBoton
        btnVerNoServidos.BackColor = _colorizer.ObtenerColor_Foco
        btnVerServidos.BackColor = _colorizer.ObtenercolorFondoBoton

        PanelGrid.Visible = True

        ' Both grids are emptied row by row before reloading, so no rows from a previously
        ' selected order remain.
        While grid_Detalles.Rows.Count > 0
            grid_Detalles.Rows.RemoveAt(0)
        End While
        While grid_detalles_hechos.Rows.Count > 0
            grid_detalles_hechos.Rows.RemoveAt(0)
        End While

        ' The last argument selects the loading mode; this handler uses 2 and 3, while
        ' MostrarDetalleVenta uses 1.
        ObtenerDatosDetalle(Valor, grid_Detalles, valorEnvio, 2)
        ObtenerDatosDetalleHechos(Valor, grid_detalles_hechos, valorEnvio, 3)

        grid_detalles_hechos.ClearSelection()
        grid_Detalles.ClearSelection()

        _isInitialized = False
    End Sub


    ''' <summary>
    ''' Looks up the sale's salon code and returns the salon name, or the resource default when
    ''' there is no row or the code is null. The code goes into codsalon only when found; otherwise
    ''' the caller's value, -1 by default, is left as is.
    ''' </summary>
    Public Function ObtenerSalonPedido(ByVal numventa As Long, Optional ByRef codsalon As Long = -1) As String
        Dim nombreSalon As String = StringResources.ReadString(9067)
        Dim salon As String = "select codigoSalon from ventas where codigoventa = " & numventa


        Dim dtSalon As OleDbDataReader = _conexion.ConsultaBD(salon)
        If dtSalon.Read Then

            If Not IsDBNull(dtSalon!codigoSalon) Then
                nombreSalon = ObtenerNomSalonPedido(dtSalon!codigoSalon)
                codsalon = dtSalon!codigoSalon
            End If

        End If

        dtSalon.Close()

        Return nombreSalon

    End Function

    Public Function ObtenerNomSalonPedido(ByVal codigo As Long) As String
        Dim nombreSalon As String = StringResources.ReadString(9067)
        ' Codes of zero or less return the default text without querying.
        If codigo > 0 Then
            Dim salon As String = "select nombresalon from salones where codigosalon = " & codigo


            Dim dtSalon As OleDbDataReader = _conexion.ConsultaBD(salon)
            If dtSalon.Read Then
                ' A row with a null nombreSalon still yields the default text.
                nombreSalon = IIf(IsDBNull(dtSalon!nombreSalon), StringResources.ReadString(9067), dtSalon!nombreSalon)
            End If

            dtSalon.Close()
        End If

        Return nombreSalon

    End Function

    ''' <summary>
    ''' Click handler wired to every panel built by CargarPedidosSalon. Unlike
    ''' MostrarPedidoSeleccionado, it fills only grid_Detalles, in mode 1, and leaves the mesa,
    ''' minutes and salon labels untouched.
    ''' </summary>
    Private Sub MostrarDetalleVenta(ByVal obj As Object, ByVal _obj As PanelTactil2017.ObjetoPanel)
        'Buscar cual panel fue el que disparó el evento
        Dim Panel As New ObjetoPanel
        Panel = _obj

        If Panel.Valor Is Nothing Then
            Exit Sub
        End If

        Dim detalle As PanelFactory.DishEntry = Panel.Valor

        Valor = detalle.Id

        lblNumPedido.Text = "# Pedido: " & Valor

        valorEnvio = detalle.Count

        btnVerTodo.BackColor = _colorizer.ObtenercolorFondoBoton
        btnVerNoServidos.BackColor = _colorizer.ObtenerColor_Foco
        btnVerServidos.BackColor = _colorizer.ObtenercolorFondoBoton

        PanelGrid.Visible = True

        While grid_Detalles.Rows.Count > 0
            grid_Detalles.Rows.RemoveAt(0)
        End While

        ObtenerDatosDetalle(Valor, grid_Detalles, valorEnvio, 1)

        grid_Detalles.ClearSelection()


        _isInitialized = False
    End Sub


    ''' <summary>
    ''' Binds the sale's lines directly to grid_Detalles, replacing its rows. The inner join keeps
    ''' only lines whose codigococina matches a row in cocinas.
    ''' </summary>
    Public Sub cargarGridDetalles(ByVal numVenta As Long)
        Dim sSQL As String = "select codigoProducto, descricionVenta as desProd, cantidadVenta as cantidad,  co.resumencocina " & _
        " from ventasDetalle vd inner join cocinas co on vd.codigococina = co.codigococina where codigoVenta = " & numVenta


        Dim fbuscaBase As DataTable
        fbuscaBase = _conexion.ConsultaBD_DataTable(sSQL)

        grid_Detalles.DataSource = fbuscaBase

    End Sub


    ''' <summary>
    ''' _instance is cleared before Close, so it no longer refers to this form once it closes.
    ''' </summary>
    Private Sub CerrarFormulario(sender As Object, e As EventArgs) Handles bt_salir_salones.Click
        _instance = Nothing
        Me.Close()

    End Sub

End Class
End Namespace
