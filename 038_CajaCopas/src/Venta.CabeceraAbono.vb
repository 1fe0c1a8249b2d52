' Writes refund and sale-transfer records to the local database, and holds two date checks used
' around them. GrabarCabecera_Abono copies an existing hist_cabecera row into a new refund row.
' AumentarDinDeposito adjusts a client's deposit balance. PasoDetallesANuevaVenta and
' AumentoTotalCabecera move one sale's detail lines and header amounts onto another sale number.
' Some methods go through the bd connection passed in, others through CashDeskHelpers.Connection2,
' and writes through bd carry the shared _tienda and _migracion values.
Imports App
Imports UtilidadesNet

Partial Public Class Venta

    ''' <summary>
    ''' Builds a comma-separated field list from the original sale's hist_cabecera row and inserts
    ''' it as a new row numbered numAbono; when NumVenta has no row, nothing is inserted. Most
    ''' amounts and identity fields are copied, while the time, payment form and card delivery come
    ''' from now or from the arguments.
    ''' </summary>
    Public Sub GrabarCabecera_Abono(bd As ConexionNet, identificador As String, numAbono As Long, NumVenta As Long, formaPago As Long, EntregaTarjeta As Double, NumFacturaAbono As Long, esBOleta As Boolean)
        Dim datos As String
        ' diadeventa takes the current sale day from AsignarDiaVenta, while fecha below is copied
        ' from the original row.
        Dim diaVenta As Date = Me.AsignarDiaVenta(bd, identificador)
        Dim VentaConsulta = bd.ConsultaBD_DataTableReader("select * from hist_cabecera where numventa=" & NumVenta)
        If VentaConsulta.Read Then
            datos = "numero=" & numAbono & ", "
            datos = datos & "numComanda=" & NumFacturaAbono & ", "
            datos = datos & "fecha=" & VentaConsulta("fecha") & ", "
            datos = datos & "apagalidia=" & VentaConsulta("apagalidia") & ", "
            ' Null client, name, waiter and base2 values are written as 0 instead of being left
            ' empty.
            datos = datos & "codcliente=" & IIf(IsDBNull(VentaConsulta("codcliente")), 0, VentaConsulta("codcliente")) & ", "
            datos = datos & "nombre=" & IIf(IsDBNull(VentaConsulta("nombre")), 0, VentaConsulta("nombre")) & ", "
            datos = datos & "departamento=" & VentaConsulta("departamento") & ", "
            datos = datos & "camarero=" & IIf(IsDBNull(VentaConsulta("camarero")), 0, VentaConsulta("camarero")) & ", "
            datos = datos & "base1=" & VentaConsulta("base1") & ", "
            datos = datos & "base2=" & IIf(IsDBNull(VentaConsulta("base2")), 0, VentaConsulta("base2")) & ", "
            datos = datos & "hora=" & Date.Now.ToShortTimeString & ", "
            datos = datos & "nombredelsalon=" & VentaConsulta("nombredelsalon") & ", "
            datos = datos & "formapago=" & formaPago & ", "
            datos = datos & "descuento=" & Format(VentaConsulta("descuento"), "0.000") & ", "
            datos = datos & "comensales=" & VentaConsulta("comensales") & ", "
            datos = datos & "base3=" & VentaConsulta("base3") & ", "
            ' Only -1 is kept for these flags; any other stored value is written as 0.
            datos = datos & "totalacobro=" & IIf(VentaConsulta("totalacobro") = -1, -1, 0) & ", "
            datos = datos & "diadeventa=" & diaVenta.ToShortDateString & ", "
            datos = datos & "aCuentaTarjeta=" & VentaConsulta("aCuentaTarjeta") & ", "
            datos = datos & "pagado=" & IIf(VentaConsulta("pagado") = -1, -1, 0) & ", "
            datos = datos & "fcobro=" & VentaConsulta("fcobro") & ", "
            ' The refund row always starts as not a gift ticket, not annulled and with nothing on
            ' account.
            datos = datos & "esTicketRegalo=false, "
            datos = datos & "NumAnulado=0, "
            datos = datos & "entregaATarjeta=" & EntregaTarjeta & ", "
            datos = datos & "aCuenta=0, "

            bd.Insert_BD_Local("hist_cabecera", datos, _tienda, _migracion)
        End If
    End Sub

    Public Sub AumentarDinDeposito(bd As ConexionNet, codigoCliente As Long, importe As Double)
        Dim clientes = bd.ConsultaBD_DataTableReader("select * from clientes where codigo=" & codigoCliente)
        If clientes.Read Then
            ' Null counts as 0, and the result never drops below 0: a deposit of 10 with importe
            ' -15 gives -5, which is stored as 0. A missing client row changes nothing.
            Dim dinDeposito As Double = IIf(IsDBNull(clientes("dindeposito")), 0, clientes("dindeposito"))
            Dim nuevodeposito As Double = dinDeposito + importe
            If nuevodeposito < 0 Then
                nuevodeposito = 0
            End If

            Dim datosUpdateCliente As String = "dindeposito=" & nuevodeposito & ", "
            bd.Update_BD_Local("clientes", datosUpdateCliente, _tienda, _migracion, "Codigo=" & codigoCliente)

        End If
    End Sub

    ''' <summary>
    ''' Moves every detalle row of the previous sale to the new sale by rewriting numComanda, so the
    ''' lines are moved, not copied.
    ''' </summary>
    Public Sub PasoDetallesANuevaVenta(numVentaAnterior As Long, NumVenta As Long)
        '*Pasar los detalles de la venta anterior a la nueva venta
        Dim datos As String = "numComanda=" & NumVenta & ", "
        CashDeskHelpers.Connection2.Update_BD_Local("detalle", datos, "", False, "numComanda=" & numVentaAnterior)
    End Sub


    ''' <summary>
    ''' Overwrites the new sale's header with the previous header's tax and payment amounts instead
    ''' of adding to them; null columns, or a missing previous header, are written as 0.
    ''' </summary>
    Public Sub AumentoTotalCabecera(numVentaAnterior As Long, NumVenta As Long)
        Dim importeCabecera As Double = 0
        Dim imporFormaPago As Double = 0
        Dim ivaT As Double = 0
        Dim ivaS As Double = 0

        Dim cabecera = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader("select * from cabecera where numventa=" & numVentaAnterior)
        If cabecera.Read Then
            importeCabecera = IIf(IsDBNull(cabecera("imporefectivo")), 0, cabecera("imporefectivo"))
            imporFormaPago = IIf(IsDBNull(cabecera("imporTarjeta")), 0, cabecera("imporTarjeta"))
            ivaT = IIf(IsDBNull(cabecera("ivaT")), 0, cabecera("ivaT"))
            ivaS = IIf(IsDBNull(cabecera("ivaS")), 0, cabecera("ivaS"))
        End If
        Dim datos As String = "IvaS=" & ivaS & ", "
        datos = datos & "IvaT=" & ivaT & ", "
        datos = datos & "ImporEfectivo=" & importeCabecera & ", "
        datos = datos & "imporTarjeta=" & imporFormaPago & ", "
        CashDeskHelpers.Connection2.Update_BD_Local("cabecera", datos, "", False, "numventa=" & NumVenta)
    End Sub


    Public Sub VentaConDinDeposito(bd As ConexionNet, numFactura As Long, ValorConsumoDinDeposito As Double)
        Dim result = bd.Update_BD_Local("cabecera", "importedintrans=" & ValorConsumoDinDeposito & ", ", _tienda, _migracion, "numfactura=" & numFactura)

    End Sub


    Friend Function ExistsTodayWithValue(ultimaActualizCajaLocal As String) As Boolean
        ExistsTodayWithValue = False

        Dim formatoFecha = "yyyy-MM-dd"
        Dim esMicrosoftAccess = False
        ' Access providers (Jet or ACE) need # around date literals and the dd/M/yyyy form; other
        ' databases get quoted yyyy-MM-dd.
        If LCase(CashDeskHelpers.Connection2._conexion.ConnectionString).Contains(LCase("Microsoft.Jet.OLEDB")) Or LCase(CashDeskHelpers.Connection2._conexion.ConnectionString).Contains(LCase("Microsoft.ACE.OLEDB")) Then
            esMicrosoftAccess = True
            formatoFecha = "dd/M/yyyy"
        End If

        Dim delimFecha As String = If(esMicrosoftAccess, "#", "'")
        ' Counts non-card caja_local rows deleted after today, or transferred after today as 'CAJA
        ' LOCAL'. ultimaActualizCajaLocal is appended as extra SQL, with each | turned into a
        ' double quote. Any count above 0 returns True.
        Dim sentencia As String = "select count (*) as cuantas from caja_local where esTarjeta=false and (fechaborrado > " &
            delimFecha & Format(Date.Now, formatoFecha) & delimFecha & " or (fechatraspaso > " & delimFecha & Format(Date.Now, formatoFecha) & delimFecha & " and descripcionTraspaso='CAJA LOCAL'))" &
            Replace(CStr(ultimaActualizCajaLocal), "|", """")

        Dim cajaLocal = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sentencia)

        If cajaLocal.Read Then
            If cajaLocal("cuantas") > 0 Then ExistsTodayWithValue = True

        End If
    End Function


    Public Function ComprobarFechaVenta(bd As ConexionNet, identificador As String, ByRef fechaSel As Date) As Boolean
        Dim fechaCorrecta As Boolean = False
        Dim diaVenta As Date = Me.AsignarDiaVenta(bd, identificador)
        ' Only the date parts are compared. When they differ, the user is asked, and Yes accepts
        ' the selected date anyway.
        If Date.Compare(fechaSel.Date, diaVenta.Date) = 0 Then fechaCorrecta = True
        If Not fechaCorrecta Then
            Dim respuesta As MsgBoxResult = MsgBox("La fecha seleccionada (" & fechaSel.ToLongDateString & ") no coincide con el día de venta actual. ¿Desea registrar la venta con fecha " & fechaSel.ToShortDateString & "?", MsgBoxStyle.YesNo, "Fecha de venta")
            If respuesta = MsgBoxResult.Yes Then fechaCorrecta = True
        End If
        Return fechaCorrecta
    End Function


End Class
