' Loads the kitchen viewer's settings and its list of pending sales from the database into this
' form. LoadTerminalSettings reads this terminal's options row, or writes a default OPCIONES_VISOR
' record when there is none. It then sets the delay selector, the toggles, the six colour buttons
' and the served-orders total, which comes from CountOrdersToday. LoadActiveSales reads pending
' lines from VW_FACTURASALON and builds one clickable panel for each line that still has units
' left to send. Once the form is initialized, it also preloads the oldest sale into the two detail
' grids. GetNameForCode supplies an optional point-of-sale background colour for each panel.
Imports UtilidadesNet
Imports Localization

Namespace VisorCocina
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the pending detail rows of the preselected sale; LoadActiveSales empties it and
    ''' refills it through ObtenerDatosDetalle with mode 2.
    ''' </summary>
    Public WithEvents grid_Detalles As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Companion grid, refilled through ObtenerDatosDetalleHechos with mode 3.
    ''' </summary>
    Public WithEvents grid_detalles_hechos As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Funcion que obtiene los datos de la base de datos
    ''' </summary>
    Private Sub LoadTerminalSettings()


        ObtenerDatosOpciones_Terminal()

        'Consulto si existe la ZONA para el visor
        Dim sql As String = "Select OP.cod_zona,OP.tiempo_retardo,OP.Cod_AmPm,OP.mostrar_codigo,OP.mostrar_utilWaiter,OP.pedir_password_envio from OPCIONES_TERMINALES OP inner join ZONAS Z On OP.cod_zona = Z.Cod_Zona inner join PuntoDeVenta P on Z.Cod_Punto = P.Cod_punto where Op.cod_modulo = 2 and OP.cod_terminal = '" & Replace(_currentFilePath, "'", "''") & "'"

        ' The terminal value has its single quotes doubled so it stays inside the SQL literal. The
        ' inner joins return a row only when its zone and point of sale also exist, and only
        ' module 2 options are read.
        Dim reader As OleDb.OleDbDataReader
        reader = _conexion.ConsultaBD(sql)

        ' Only the first matching row is used.
        If reader.Read Then
            'Si la consulta tiene datos requeridos se sacan


            ValorZona = IIf(IsDBNull(reader!cod_Zona), -1, reader!cod_Zona)

            ' A null delay becomes 20, the same fallback applied against SelectorSeg further down.
            _activeCount = IIf(IsDBNull(reader!tiempo_retardo), 20, reader!tiempo_retardo)

            '1 am 2 pM
            _defaultLevel = IIf(IsDBNull(reader!cod_ampm), 1, reader!cod_ampm)

            lblSegundos.Text = _activeCount

            ' The totals toggle is set on in both branches, so the total block at the end of the
            ' method runs whenever it keeps that value.
            BtnOnOffTotal.Valor = True

            BtnOnOffPwd.Valor = reader!pedir_password_envio


        Else 'No tiene lo necesario por lo tanto se ajusta y se inserta informacion

            ' Without an options row, a string of [field]:value pairs, each ending in a pipe, is
            ' built for Insert_BD_Local to store in OPCIONES_VISOR.
            Dim valueReder As String = ""

            ' Por defecto
            ValorZona = 5

            ' The values come from the current fields, so with ValorZona 5 the second pair reads
            ' [cod_zona]:5|.
            valueReder = "[tiempoRetardo]:" & _defaultLevel & "|"
            valueReder &= "[cod_zona]:" & ValorZona & "|"
            valueReder &= "[restringirEnvio]:" & _activeCount & "|"
            ' Booleans concatenate as text, giving [MostrarVentasConValor]:True|.
            valueReder &= "[MostrarVentasConValor]:" & True & "|"
            valueReder &= "[MostrarVentasExcentas]:" & False & "|"
            valueReder &= "[terminal]:" & _currentFilePath & "|"

            lblSegundos.Text = _activeCount

            BtnOnOffTotal.Valor = True
            BtnOnOffPwd.Valor = False

            _conexion.Insert_BD_Local("OPCIONES_VISOR", valueReder, "", False, "")

        End If

        ' Closed before the variable is reused for the next query.
        reader.Close()


        'Consulto si deben aparecer o no las ventas


        btnUtilizarVisor.Valor = False

        ' btnUtilizarVisor stays off unless this stored query returns at least one row.
        reader = _conexion.ConsultaBD(StringResources.ReadString(4982))


        If reader.Read Then
            btnUtilizarVisor.Valor = True
        End If


        ' Both bounds are exclusive, so a delay equal to Minimum or Maximum is also reset. With
        ' Minimum 5 and Maximum 60, 60 becomes 20 while 30 is kept.
        If _activeCount > SelectorSeg.Minimum And _activeCount < SelectorSeg.Maximum Then
            SelectorSeg.Value = _activeCount
        Else
            ' The reset changes _activeCount, but lblSegundos was set earlier and keeps the value
            ' read before the reset.
            SelectorSeg.Value = 20
            _activeCount = 20
        End If

        reader.Close()


        btnColor1.BackColor = Color.FromArgb(214, 234, 248)
        ' Each palette button carries its index 1 to 6 in Tag next to its fixed RGB background.
        btnColor1.Tag = 1
        btnColor2.BackColor = Color.FromArgb(231, 76, 60)
        btnColor2.Tag = 2
        btnColor3.BackColor = Color.FromArgb(69, 179, 157)
        btnColor3.Tag = 3
        btnColor4.BackColor = Color.FromArgb(244, 208, 63)
        btnColor4.Tag = 4
        btnColor5.BackColor = Color.FromArgb(220, 118, 51)
        btnColor5.Tag = 5
        btnColor6.BackColor = Color.FromArgb(202, 207, 210)
        btnColor6.Tag = 6


        If BtnOnOffTotal.Valor Then
            lblTotalServidos.Visible = True
            lblTotal.Visible = True
            lblTotal.Text = CountOrdersToday()
        End If

    End Sub

    ''' <summary>
    ''' Returns NumeracionPorZona from the first NumeracionOrdenes row whose Fecha matches the
    ''' formatted current time, or 0 when there is no row or the value is null.
    ''' </summary>
    Private Function CountOrdersToday() As Integer

        Dim total As Integer = 0
        Dim FormatoHora As String = "hh:mm"
        Dim dias_atras As Boolean = False
        'consultar Ventas
        If LCase(_accessConnection.ConnectionString).Contains("sqlclient") Or LCase(_accessConnection.ConnectionString).Contains("odbc") Then
            ' A connection string containing sqlclient or odbc, checked in lower case, switches
            ' the format from 12-hour hh:mm to 24-hour HH:mm:ss.
            dias_atras = True
            FormatoHora = "HH:mm:ss"
        End If


        ' At 14:05:30, the literal is #02:05# with the default format and #14:05:30# in the
        ' 24-hour case.
        Dim sql = "Select NumeracionPorZona from NumeracionOrdenes Where Fecha = #" & Format(Date.Now, FormatoHora) & "#"

        Dim readerT As OleDb.OleDbDataReader = _conexion.ConsultaBD(sql)

        If readerT.Read Then

            total = IIf(IsDBNull(readerT.Item("NumeracionPorZona")), 0, readerT.Item("NumeracionPorZona"))

        Else
            total = 0

        End If

        readerT.Close()

        Return total
    End Function

    ''' <summary>
    ''' Rebuilds the active sales panel from lines in estado_Pre 0, 3 or 4 that have an invoice,
    ''' ordered oldest entry first.
    ''' </summary>
    Private Sub LoadActiveSales()

        ' conteo cycles from 1 to 5 to choose the default background of each successive panel.
        Dim conteo As Integer = 1
        Dim lstVentasListas As List(Of Object) = New List(Of Object)
        Dim cod_pto As Integer
        Dim sql As String = "Select posFactura,eliminado,Cod_ordenDetalle,insertado_Env, tipo_factura,namAgrupacion,Cod_Referencia,cod_UnidadGrande,cantidad_ped, Cod_Factura, fechahoraEntrada, fechahoraEntrada_repeticion, descripcion_Art,Cod_Art, nommesa_p, CODVENTA_P, posZona,lote_Fecha,color_fuente,color_fondo,numEnvio,server_devuelto,pos,agrupador,cliente  from VW_FACTURASALON Where     " & Format(Date.Now, _statusText) & "#"

        ' -2 means every salon.
        If CodigoSalon <> -2 Then
            ' Any other value narrows the query to one salon.
            sql &= " and Cod_Salon  = " & CodigoSalon
        End If

        sql &= "  AND estado_Pre in (0,4,3) and Cod_Factura IS NOT NULL ORDER BY fechahoraEntrada,fechahoraEntrada_repeticion,pos ASC"

        Dim reader As OleDb.OleDbDataReader


        reader = _conexion.ConsultaBD(sql)


        While reader.Read()


            ' Rows that lack either the invoice or the sale code are skipped.
            If Not IsDBNull(reader!Cod_Factura) And Not IsDBNull(reader!CODVENTA_P) Then

                If CodigoSalon = -2 Then
                    Dim strColorSalon As String = ObtenerColorSalon(reader(StringResources.ReadString(6654)))
                    If strColorSalon.Length > 0 Then
                        ' Alpha is forced to 255, so the stored colour is always opaque. A salon
                        ' without a colour gives Transparent.
                        _colorNormal = Color.FromArgb(255, Color.FromArgb(strColorSalon))
                    Else
                        _colorNormal = Color.Transparent
                    End If
                End If

                '      La posicion en la zona
                'se usa para identificar si realmente esta terminado en cocina, porque cuando esta preparando aparece entre
                'los cantidad_final y cantidad_ped porque cuando se crea "desde cocina" una linea de consumo "REGALO, APARTE, ETC" se cuenta como
                'producido, pero realmente ese producido se en la de origen no debe contar, sino en la que se creo, para poder graficarlo
                ' y distinguirlo de la original

                Dim cantidadProducido As Integer = ObtenerUnidadesEnvio(reader!Cod_Factura, reader!CODVENTA_P)
                ' A panel is built only while the ordered units exceed the units already sent. For
                ' example, 3 ordered and 2 sent shows the line, while 3 and 3 hides it.
                Dim cantidadTotalVenta As Integer = unidadesDetalleFactura(reader!cod_UnidadGrande, reader!CODVENTA_P)
                If cantidadTotalVenta > cantidadProducido Then

                    Dim colorFondo As Color
                    Dim txtSALON As String = ""

                    ' The sixth panel wraps back to colour 1.
                    If conteo > 5 Then
                        conteo = 1
                    End If

                    cod_pto = conteo
                    colorFondo = cargarColorDefecto(cod_pto)
                    Dim colorLetra As Color = cargarColorLabel(reader!fechahoraEntrada, reader!fechahoraEntrada_repeticion, txtSALON)

                    Dim socioComercial As String = reader("cliente").ToString()

                    ' Keeps only the first 9 characters of the client name, so a 12-character name
                    ' loses its last 3.
                    If socioComercial.Length > 9 Then
                        socioComercial = socioComercial.Substring(0, 9)

                    End If


                    Dim txtNomMesa As String = "Mesa:" & numMesaXCodigo(reader!nommesa_p)


                    ' A colour stored for the row's pos replaces the rotating default, with alpha
                    ' forced to 255.
                    Dim strColor As String = Me.GetNameForCode(reader!pos)

                    If strColor.Length > 0 Then
                        colorFondo = Color.FromArgb(255, Color.FromArgb(strColor))
                    End If

                    ' A table number of 0 or less marks a takeaway order. It gets the label Llevar
                    ' and yellow text, overriding cargarColorLabel's colour.
                    If reader!nommesa_p <= 0 Then
                        txtNomMesa = "Llevar"
                        colorLetra = Color.Yellow
                    End If


                    Dim txtVenta As String = StringResources.ReadString(6799) & reader!CODVENTA_P

                    ' Five pipe-separated parts: unit, entry time, table, sale and client.
                    Dim textMostrar As String = StringResources.ReadString(6812) & reader!cod_UnidadGrande & "|" & StringResources.ReadString(6826) & reader!fechahoraEntrada & "|" & txtNomMesa & "|" & txtVenta & "|" & socioComercial


                    Dim valorDefecto As Long = -1

                    ' When the first panel is preselected, this entry is read back through the
                    ' panel's Valor as Id, Count, Label and Station.
                    Dim infoPd As New PanelFactory.DishEntry(reader!cod_UnidadGrande, reader!CODVENTA_P, txtNomMesa, txtSALON)

                    objPanel_Venta = PanelFactory.CreatePanel(infoPd, textMostrar, "", _buttonBorderColor, _colorBarInactive, colorFondo, colorLetra, txtSALON, True, 10.0F, FontStyle.Regular, False, False)

                    ' Every panel sends its ClickBoton event to MostrarPedidoSeleccionado.
                    AddHandler objPanel_Venta.ClickBoton, AddressOf MostrarPedidoSeleccionado
                    lstVentasListas.Add(objPanel_Venta)

                    conteo += 1


                End If


            End If

        End While


        reader.Close()

        If lstVentasListas.Count > 0 Then


            panelVentasActivas.MostrarLista(lstVentasListas)
            lblNoTienePendientes.Visible = False
            panelVentasActivas.Visible = True

            ' The oldest sale is preselected and its grids filled only after initialization.
            If _isInitialized Then

                ' The list holds Object, so Valor is resolved late-bound here.
                Dim infoPd As PanelFactory.DishEntry = lstVentasListas.Item(0).Valor

                Valor = infoPd.Id
                lblNumPedido.Text = "#Fact: " & Valor


                valorEnvio = infoPd.Count
                btnVerTodo.BackColor = _colorizer.ObtenercolorFondoBoton
                btnVerNoServidos.BackColor = _colorizer.ObtenerColor_Foco
                btnVerServidos.BackColor = _colorizer.ObtenercolorFondoBoton

                PanelGrid.Visible = True

                lblNomMesa.Text = infoPd.Label

                lblMinutos.Text = infoPd.Station

                ' Removes rows from the top one at a time until both grids are empty, then refills
                ' them.
                While grid_Detalles.Rows.Count() > 0
                    grid_Detalles.Rows.RemoveAt(0)
                End While
                While grid_detalles_hechos.Rows.Count() > 0
                    grid_detalles_hechos.Rows.RemoveAt(0)
                End While

                ObtenerDatosDetalle(Valor, grid_Detalles, valorEnvio, 2)
                ObtenerDatosDetalleHechos(Valor, grid_detalles_hechos, valorEnvio, 3)
                grid_Detalles.ClearSelection()
                grid_detalles_hechos.ClearSelection()

            End If
        Else
            ' With no pending sales, the same handler as clicking btnMostrarSinServir runs before
            ' the no-pending label is shown.
            objPanel_Venta_Click(btnMostrarSinServir, Nothing)
            lblNoTienePendientes.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Returns the point of sale's color_fondo_Visor, or an empty string when there is no row or
    ''' the value is null; LoadActiveSales then keeps the default colour.
    ''' </summary>
    Private Function GetNameForCode(ByVal codigo As Long) As String
        Dim resultado As String = ""
        Dim sql As String = "Select color_fondo_Visor from PuntoDeVenta Where Cod_Punto= " & codigo
        Dim reader As OleDb.OleDbDataReader

        reader = _conexion.ConsultaBD(sql)

        If reader.Read() Then
            resultado = IIf(IsDBNull(reader.Item("color_fondo_Visor")), "", reader.Item("color_fondo_Visor"))
        End If

        reader.Close()
        Return resultado
    End Function

End Class
End Namespace
