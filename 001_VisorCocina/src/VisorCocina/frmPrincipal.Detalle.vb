' Builds the kitchen detail grids for one order and lets staff mark individual units as served.
' ObtenerDatosDetalle and ObtenerDatosDetalleHechos read the order's lines from PedidosTemp and
' expand each quantity into one grid row per unit, with observation rows under each unit.
' estaServido checks whether a unit is served by looking it up in ServidosSc. A click on a unit
' row in grid_Detalles adds or deletes its ServidosSc record, then clears both grids and reloads
' them: pending units go to grid_Detalles and served units to grid_detalles_hechos. All SQL is
' built by string concatenation and run through _conexion.
Imports UtilidadesNet
Imports System.Data.OleDb
Imports System.Media

Namespace VisorCocina
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' filtro selects which units get a row. 1 adds every unit, 2 adds only units not yet served,
    ''' and 3 adds nothing, because served units are shown by ObtenerDatosDetalleHechos. A NumVenta
    ''' of zero or less leaves the grid unchanged.
    ''' </summary>
    Public Sub ObtenerDatosDetalle(ByVal NumVenta As Long, ByVal grid As DataGridView, ByVal idEnvio As Long, Optional ByVal filtro As Integer = 1)


        If NumVenta > 0 Then

            Dim consulta As String = "Select PedidosTemp.idProducto, Producto,nombre,Sum(PedidosTemp.Cantidad) AS Cant, PedidosTemp.idEnvio, PedidosTemp.pedido from PedidosTemp LEFT JOIN [Productos] ON PedidosTemp.idproducto=Productos.IdProducto  where numpedido=" & NumVenta & " and idEnvio=" & idEnvio & " GROUP BY PedidosTemp.idProducto, Producto,Nombre, PedidosTemp.idEnvio, PedidosTemp.pedido"
            ' An idEnvio of -1 drops the shipment condition, so the query returns the order's
            ' lines for every shipment.
            If idEnvio = -1 Then
                consulta = "Select PedidosTemp.idProducto, Producto,nombre,Sum(PedidosTemp.Cantidad) AS Cant, PedidosTemp.idEnvio, PedidosTemp.pedido from PedidosTemp LEFT JOIN [Productos] ON PedidosTemp.idproducto=Productos.IdProducto  where numpedido=" & NumVenta & " GROUP BY PedidosTemp.idProducto, Producto,Nombre, PedidosTemp.idEnvio, PedidosTemp.pedido"
            End If

            Dim data As OleDbDataReader
            data = _conexion.ConsultaBD(consulta)

            While data.Read

                ' Rows with a null summed quantity, product or shipment are skipped entirely.
                If Not IsDBNull(data.Item("cant")) And Not IsDBNull(data.Item("Producto")) And Not IsDBNull(data.Item("idenvio")) Then


                    ' Each unit of the summed quantity gets its own row, keyed by its index j. For
                    ' example, Cant = 3 gives rows with Indice 1, 2 and 3, each with Cantidad 1,
                    ' so each unit can be marked served separately.
                    For j = 1 To CInt(data.Item("cant"))
                        Dim estaSer As Boolean = estaServido(NumVenta, CLng(data.Item("Producto")), j, data.Item("idenvio"))
                        Dim localOk As Boolean = False
                        If Not estaSer And filtro = 2 Then
                            grid.Rows.Add()
                            localOk = True
                        ElseIf estaSer And filtro = 3 Then
                            localOk = False
                        ElseIf filtro = 1 Then
                            Dim news = grid.Rows.Add()
                            localOk = True
                        End If
                        ' Points at the last row in the grid. It is only used when localOk is set,
                        ' which means a row was just added.
                        Dim localGrid As Integer = grid.Rows.Count - 1
                        If localOk Then


                            ' This branch only runs for a served unit under filtro 1, because
                            ' filtro 2 adds only unserved units. The highlight marks the unit as
                            ' already served.
                            If estaSer Then grid.Rows(localGrid).Cells("Entregado").Style.BackColor = _colorPrimarioDefecto

                            grid.Rows(localGrid).Height = 40
                            grid.Rows(localGrid).DefaultCellStyle.Font = New Font("Microsoft sans serif", 14)

                            ' The product id goes in the "producto" cell, which
                            ' GridDetallesCellClick reads back. Observation rows put -1 there so
                            ' that clicks on them are ignored.
                            grid.Rows(localGrid).Cells("producto").Value = data.Item("idProducto")


                            grid.Rows(localGrid).Cells("Entregado").Value = data.Item("Nombre")

                            grid.Rows(localGrid).Cells("Cantidad").Value = 1
                            grid.Rows(localGrid).Cells("numpedido").Value = NumVenta
                            grid.Rows(localGrid).Cells("Indice").Value = j
                            grid.Rows(localGrid).Cells("Pedido").Value = IIf(IsDBNull(data.Item("pedido")), "", data.Item("pedido"))
                            grid.Rows(localGrid).Cells("idEnvio").Value = data.Item("idenvio")
                            Dim observaciones As String
                            If estaSer Then
                                ' Served units show the time from horaServido; pending units show
                                ' the order time from PedidosSc.
                                grid.Rows(localGrid).Cells("Hora").Value = horaServido(NumVenta, (data.Item("idProducto")), j, data.Item("idenvio"), 0)
                            Else
                                grid.Rows(localGrid).Cells("Hora").Value = HoraPedido(NumVenta, data.Item("idenvio"))
                            End If
                            ' Adds the observation rows straight after this unit's row. The
                            ' returned text is not used here.
                            observaciones = cargarObservaciones(NumVenta, data.Item("idProducto"), j, data.Item("idenvio"))

                        End If


                    Next


                End If


            End While

            data.Close()
        End If
    End Sub
    ''' <summary>
    ''' Works like ObtenerDatosDetalle but fills the served-items grid, whose columns have the B
    ''' suffix. Under filtro 3 only served units are added, and filtro 2 adds nothing. There is no
    ''' -1 branch, so idEnvio is always matched literally.
    ''' </summary>
    Public Sub ObtenerDatosDetalleHechos(ByVal NumVenta As Long, ByVal grid As DataGridView, ByVal idEnvio As Long, Optional ByVal filtro As Integer = 1)


        If NumVenta > 0 Then

            Dim consulta As String = "Select PedidosTemp.idProducto, Producto,nombre,Sum(PedidosTemp.Cantidad) AS Cant, PedidosTemp.idEnvio, PedidosTemp.pedido from PedidosTemp LEFT JOIN [Productos] ON PedidosTemp.idproducto=Productos.IdProducto  where numpedido=" & NumVenta & " and idEnvio=" & idEnvio & " GROUP BY PedidosTemp.idProducto, Producto,Nombre, PedidosTemp.idEnvio, PedidosTemp.pedido"

            Dim data As OleDbDataReader
            data = _conexion.ConsultaBD(consulta)

            While data.Read

                If Not IsDBNull(data.Item("cant")) And Not IsDBNull(data.Item("Producto")) And Not IsDBNull(data.Item("idenvio")) Then

                    For j = 1 To CInt(data.Item("cant"))

                        Dim estaSer As Boolean = estaServido(NumVenta, CLng(data.Item("Producto")), j, data.Item("idenvio"))
                        Dim localOk As Boolean = False
                        If Not estaSer And filtro = 2 Then
                            localOk = False
                        ElseIf estaSer And filtro = 3 Then
                            grid.Rows.Add()
                            localOk = True
                        ElseIf filtro = 1 Then
                            Dim news = grid.Rows.Add()
                            localOk = True
                        End If
                        Dim localGrid As Integer = grid.Rows.Count - 1
                        If localOk Then

                            If estaSer Then grid.Rows(localGrid).Cells("EntregadoB").Style.BackColor = _colorPrimarioDefecto

                            grid.Rows(localGrid).Height = 40
                            grid.Rows(localGrid).DefaultCellStyle.Font = New Font("Microsoft sans serif", 14)

                            ' The product id goes in the "Caducidad" column of this grid. Its
                            ' observation rows put -1 there.
                            grid.Rows(localGrid).Cells("Caducidad").Value = data.Item("idProducto")

                            grid.Rows(localGrid).Cells("EntregadoB").Value = data.Item("Nombre")

                            grid.Rows(localGrid).Cells("cantidadB").Value = 1
                            grid.Rows(localGrid).Cells("numpedidoB").Value = NumVenta
                            grid.Rows(localGrid).Cells("IndiceB").Value = j
                            grid.Rows(localGrid).Cells("PedidoB").Value = IIf(IsDBNull(data.Item("pedido")), "", data.Item("pedido"))
                            grid.Rows(localGrid).Cells("idenviob").Value = data.Item("idenvio")
                            Dim observaciones As String
                            If estaSer Then
                                ' contep goes to horaServido starting at 0. PreparadoEn shows
                                ' "Servido" only if contep equals 1 after that call; otherwise it
                                ' shows "Movil".
                                Dim contep = 0

                                grid.Rows(localGrid).Cells("HoraB").Value = horaServido(NumVenta, (data.Item("idProducto")), j, data.Item("idenvio"), contep)
                                If contep = 1 Then
                                    grid.Rows(localGrid).Cells("PreparadoEn").Value = "Servido"
                                Else
                                    grid.Rows(localGrid).Cells("PreparadoEn").Value = "Movil"
                                End If

                            Else

                                grid.Rows(localGrid).Cells("HoraB").Value = HoraPedido(NumVenta, data.Item("idenvio"))
                            End If
                            observaciones = cargarObservacionesHechos(NumVenta, (data.Item("idProducto")), j, data.Item("idenvio"))

                        End If


                    Next


                End If


            End While

            data.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns the fecha of the first PedidosSc row that matches the order and shipment, or an
    ''' empty string if none matches.
    ''' </summary>
    Function HoraPedido(ByVal numpedido As Integer, ByVal idEnvio As Long) As String

        Dim lahora = ""

        Dim consulta As String = "SELECT * FROM PedidosSc WHERE numventa =" & numpedido & " and idEnvio=" & idEnvio

        Dim data As OleDbDataReader
        data = _conexion.ConsultaBD(consulta)

        If data.Read Then
            lahora = data.Item("fecha")
        End If
        data.Close()

        Return lahora
    End Function
    ''' <summary>
    ''' Adds one small highlighted row to grid_Detalles for each PedidosTemp row of this order,
    ''' product and shipment, whatever grid the caller is filling. A null observation gives an empty
    ''' row. indice is not part of the query, so every unit of a product gets the same observation
    ''' rows. With Cant = 2 and one PedidosTemp row, the grid shows unit, observation, unit,
    ''' observation.
    ''' </summary>
    Function cargarObservaciones(ByVal numventa As Long, ByVal codProd As Long, ByVal indice As Long, ByVal idEnvio As Long)

        Dim data5 As OleDbDataReader
        Dim observac, coma As String

        observac = ""
        coma = ""
        Dim consulta5 As String = "Select Observaciones from PedidosTemp  where numpedido=" & numventa & " and idproducto=" & codProd & " and idEnvio=" & idEnvio
        data5 = _conexion.ConsultaBD(consulta5)

        While data5.Read
            Dim loc As Integer = grid_Detalles.Rows.Add
            Dim localGrid As Integer = grid_Detalles.Rows.Count - 1

            grid_Detalles.Rows(localGrid).Height = 15
            grid_Detalles.Rows(localGrid).DefaultCellStyle.Font = New Font("Microsoft sans serif", 9)
            grid_Detalles.Rows(localGrid).Cells("Entregado").Style.BackColor = _colorHover


            ' observac is always empty, so the cell shows the raw observation text. The function
            ' returns the text of the last row read, or "" if no row was read.
            coma = IIf(IsDBNull(data5.Item("Observaciones")), "", observac & data5.Item("Observaciones"))
            grid_Detalles.Rows(localGrid).Cells("Entregado").Value = coma
            ' A -1 in "producto" marks this as an observation row, so GridDetallesCellClick
            ' ignores clicks on it.
            grid_Detalles.Rows(localGrid).Cells("producto").Value = -1

        End While
        data5.Close()

        Return coma

    End Function

    ''' <summary>
    ''' Mirrors cargarObservaciones for grid_detalles_hechos. Its rows are marked with -1 in the
    ''' Caducidad column.
    ''' </summary>
    Function cargarObservacionesHechos(ByVal numventa As Long, ByVal codProd As Long, ByVal indice As Long, ByVal idEnvio As Long)

        Dim data5 As OleDbDataReader
        Dim observac, coma As String

        observac = ""
        coma = ""
        Dim consulta5 As String = "Select Observaciones from PedidosTemp  where numpedido=" & numventa & " and idproducto=" & codProd & " and idEnvio=" & idEnvio
        data5 = _conexion.ConsultaBD(consulta5)

        While data5.Read
            Dim loc As Integer = grid_detalles_hechos.Rows.Add
            Dim localGrid As Integer = grid_detalles_hechos.Rows.Count - 1

            grid_detalles_hechos.Rows(localGrid).Height = 15
            grid_detalles_hechos.Rows(localGrid).DefaultCellStyle.Font = New Font("Microsoft sans serif", 9)
            grid_detalles_hechos.Rows(localGrid).Cells("EntregadoB").Style.BackColor = _colorHover


            coma = IIf(IsDBNull(data5.Item("Observaciones")), "", observac & data5.Item("Observaciones"))
            grid_detalles_hechos.Rows(localGrid).Cells("EntregadoB").Value = coma
            grid_detalles_hechos.Rows(localGrid).Cells("Caducidad").Value = -1

        End While
        data5.Close()

        Return coma

    End Function
    ''' <summary>
    ''' Toggles the served state of the clicked unit. Header clicks, with a row index of -1, are
    ''' ignored, and so are observation rows, whose product is -1.
    ''' </summary>
    Private Sub GridDetallesCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Detalles.CellClick
        Dim fila = e.RowIndex
        If fila > -1 Then
            Dim carac As Long = CLng(grid_Detalles.Rows(fila).Cells("producto").Value)
            If carac > -1 Then
                Dim ind As Long = CLng(grid_Detalles.Rows(fila).Cells("Indice").Value)
                ' Despite its name, codprod holds the order number from the Numpedido cell. It is
                ' passed as the order argument to estaServido and SQL.
                Dim codprod As Long = CLng(grid_Detalles.Rows(fila).Cells("Numpedido").Value)
                Dim idEnvio As Long = CLng(grid_Detalles.Rows(fila).Cells("idEnvio").Value)
                If estaServido(codprod, carac, ind, idEnvio) Then
                    Dim val As Integer
                    ' Un-serving deletes the ServidosSc record that matches order, product, unit
                    ' index and shipment, which are the same four keys estaServido checks.
                    val = _conexion.GrabacionBD("DELETE FROM ServidosSc WHERE IdPedido= " & codprod & " AND Producto=" & carac & " AND Indice=" & ind & " and idEnvio=" & idEnvio)
                    grid_Detalles.Rows(fila).Cells("Entregado").Style.BackColor = Color.White
                    grid_Detalles.ClearSelection()
                Else
                    Dim valores As String
                    valores = ""

                    ' The value list passed to Insert_BD_Local is order, product, unit index, the
                    ' current short time and short date as quoted strings, and the shipment.
                    valores = "You(" & codprod & ","
                    valores = valores & carac & ","
                    valores = valores & ind & ","
                    valores = valores & "'" & Date.Now.ToShortTimeString & "',"
                    valores = valores & "'" & Date.Now.ToShortDateString & "',"
                    valores = valores & idEnvio & ")"

                    _conexion.Insert_BD_Local("ServidosSc", valores, "", False, "")

                    grid_Detalles.Rows(fila).Cells("Entregado").Style.BackColor = _colorPrimarioDefecto
                    grid_Detalles.ClearSelection()
                    ' The total label is refreshed only after a unit is marked served, not after
                    ' one is un-served.
                    lblTotal.Text = CountOrdersToday()
                End If
                ' Both grids are emptied before reloading, because the loaders only ever append
                ' rows. Without this, units would appear twice after a toggle.
                While grid_Detalles.Rows.Count > 0
                    grid_Detalles.Rows.RemoveAt(0)
                End While
                While grid_detalles_hechos.Rows.Count > 0
                    grid_detalles_hechos.Rows.RemoveAt(0)
                End While
                ' Reloads the current order (Me.Valor) and shipment (valorEnvio). Filter 2 puts
                ' pending units in grid_Detalles and filter 3 puts served units in
                ' grid_detalles_hechos, so the toggled unit moves to the other grid.
                ObtenerDatosDetalle(Me.Valor, grid_Detalles, valorEnvio, 2)
                ObtenerDatosDetalleHechos(Me.Valor, grid_detalles_hechos, valorEnvio, 3)

                grid_Detalles.ClearSelection()
                grid_detalles_hechos.ClearSelection()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A unit counts as served if any ServidosSc row matches all four keys. Only whether a row
    ''' exists is checked; the values read are not used.
    ''' </summary>
    Public Function estaServido(ByVal numventa As Long, ByVal codprod As Long, ByVal indice As Long, ByVal idenvio As Long) As Boolean
        Dim serv As Boolean = False
        Dim consulta As String = "SELECT IdPedido FROM ServidosSc where IdPedido= " & numventa & " AND Producto=" & codprod & " AND Indice=" & indice & " and idEnvio=" & idenvio
        Dim data As OleDbDataReader
        data = _conexion.ConsultaBD(consulta)
        If data.Read Then
            serv = True
        End If
        data.Close()
        Return serv
    End Function

End Class
End Namespace
