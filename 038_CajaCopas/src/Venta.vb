' Hands out sequential document numbers, works out tax amounts, decides which calendar day a sale
' belongs to, and checks and records customer debt. Every counter method follows one pattern: a
' query reads the current value, that value goes back to the caller, and the value plus one is
' written back, so the next call gets the following number. Only the invoice and sale counters
' wrap this in the WaitUntilAvailable, MarkLocalUpdated and MarkLocalDeleted calls on a named key.
' The sale counter may first be reset to 1, as decided by HayPedidosAbiertos and FechaPedidos.
' GenerarDeuda takes a number from ObtenerNumPagoCuenta before it inserts its row.
Imports UtilidadesNet

Public Class Venta

    ''' <summary>
    ''' Nothing in the class changes these two fields; they are only passed on to Insert_BD_Local in
    ''' GenerarDeuda.
    ''' </summary>
    Dim _tienda As String = ""
    Dim _migracion As Boolean = False

    ''' <summary>
    ''' The connection argument is not used here; each method takes its own connection.
    ''' </summary>
    Sub New(bd As UtilidadesNet.ConexionNet)

    End Sub

    ''' <summary>
    ''' Returns the stored value and writes that value plus one, so read 41 gives 41 and stores 42.
    ''' If the query returns no row, it returns 1 and inserts a row holding 2. esBoleta changes only
    ''' the query and the column name, not the table passed to the update.
    ''' </summary>
    Function ObtenerNumFacReal(bd As UtilidadesNet.ConexionNet, esBoleta As Boolean) As Long

        ' The mark is held from before the read until after the increment, so the number read and
        ' the next one written are handled as one step. It is released at the end, also on an error.
        App.CashDeskHelpers.WaitUntilAvailable(App.StringTable.GetText(57268))
        App.CashDeskHelpers.MarkLocalUpdated(App.StringTable.GetText(57268))

        ' The starting value 1 is what the caller gets when no counter row exists yet.
        Dim numFac As Long = 1
        Try
        Dim sql = App.StringTable.GetText(106109)

        Dim campoFac = App.StringTable.GetText(106192)

        If esBoleta Then
            campoFac = App.StringTable.GetText(106223)
            sql = App.StringTable.GetText(106244)
        End If

        Dim dr1 As DataTableReader = bd.ConsultaBD_DataTableReader(sql)
        If dr1.Read Then
            ' The column value is converted implicitly to Long; if that throws, the Finally still
            ' releases the mark.
            numFac = dr1(campoFac)
            bd.Update_BD_Local(App.StringTable.GetText(106317), campoFac & App.StringTable.GetText(43554) & (numFac + 1) & App.StringTable.GetText(4143), "", False, "", False, "", "", "", -1)
        Else
            bd.GrabacionBD(App.StringTable.GetText(106344) & campoFac & App.StringTable.GetText(106399) & (numFac + 1) & App.StringTable.GetText(11494))
        End If

        Finally
            App.CashDeskHelpers.MarkLocalDeleted(App.StringTable.GetText(57268))
        End Try

        Return numFac

    End Function

    ''' <summary>
    ''' Uses the same read-then-increment pattern but without the mark and without an insert. With
    ''' no row it returns 1 and writes nothing, so every call returns 1 until a row exists.
    ''' </summary>
    Function ObtenerNumAlbaran(bd As UtilidadesNet.ConexionNet) As Long

        Dim numFac As Long = 1

        Dim dr1 As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(106420))
        If dr1.Read Then
            numFac = dr1(App.StringTable.GetText(9391))
            bd.Update_BD_Local(App.StringTable.GetText(52616), App.StringTable.GetText(52649) & (numFac + 1) & App.StringTable.GetText(4143), "", False, App.StringTable.GetText(106531), False, "", "", "", -1)
        End If

        Return numFac

    End Function

    ''' <summary>
    ''' Only reads; nothing is incremented. It returns 0 when there is no row or the column is null.
    ''' </summary>
    Function ObtenerUltimoNumFacReal(bd As UtilidadesNet.ConexionNet) As Long

        Dim numFac As Long = 0

        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(106568))
        If dr.Read Then
            numFac = IIf(IsDBNull(dr(App.StringTable.GetText(13726))), 0, dr(App.StringTable.GetText(13726)))
        End If

        Return numFac

    End Function

    ''' <summary>
    ''' Inside the mark, the counter may first be reset to 1 and only then read. This order is what
    ''' makes the returned number restart: after a reset the read gives 1, 1 is returned and 2 is
    ''' stored. Without a row, it returns 1 and inserts a row holding 2.
    ''' </summary>
    Function ObtenerNumVenta(bd As UtilidadesNet.ConexionNet) As Long

        App.CashDeskHelpers.WaitUntilAvailable(App.StringTable.GetText(93813))
        App.CashDeskHelpers.MarkLocalUpdated(App.StringTable.GetText(93813))

        Dim numVenta As Long = 1
        Try
        ' The reset happens only when no open orders are found and FechaPedidos reports a date
        ' before today. Both checks run on Connection2, not on bd.
        If HayPedidosAbiertos() = False Then
            If FechaPedidos() Then
                bd.Update_BD_Local(App.StringTable.GetText(106317), App.StringTable.GetText(106669) & 1 & App.StringTable.GetText(4143), "", False, "", False, "", "", "", -1)
                LimpiarEnviosAcocina(bd)
            End If
        End If

        Dim sql As String = App.StringTable.GetText(106696)
        Dim dr1 As DataTableReader = bd.ConsultaBD_DataTableReader(sql)
        If dr1.Read Then
            numVenta = dr1(App.StringTable.GetText(908))
            bd.Update_BD_Local(App.StringTable.GetText(106317), App.StringTable.GetText(106669) & (numVenta + 1) & App.StringTable.GetText(4143), "", False, "", False, "", "", "", -1)
        Else
            bd.GrabacionBD(App.StringTable.GetText(106771) & (numVenta + 1) & App.StringTable.GetText(11494))
        End If

        dr1.Close()

        Finally
            App.CashDeskHelpers.MarkLocalDeleted(App.StringTable.GetText(93813))
        End Try

        Return numVenta

    End Function

    ''' <summary>
    ''' Runs three write statements in a fixed order through GrabacionBD; the counts kept in n are
    ''' never checked.
    ''' </summary>
    Sub LimpiarEnviosAcocina(bd As UtilidadesNet.ConexionNet)

        'Primero borramos los elementos añadidos, si los hay
        Dim sql = App.StringTable.GetText(106868)
        Dim n = bd.GrabacionBD(sql)

        'ahora los añadidos
        sql = App.StringTable.GetText(106937)
        n = bd.GrabacionBD(sql)

        sql = App.StringTable.GetText(107004)
        n = bd.GrabacionBD(sql)

    End Sub


    ''' <summary>
    ''' Returns True if the query gives at least one row; the row's content is not looked at.
    ''' </summary>
    Function HayPedidosAbiertos() As Boolean

        Dim valReturn As Boolean = False
        Dim sql As String = App.StringTable.GetText(107067)
        Dim dr1 As DataTableReader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sql)
        If dr1.Read Then
            valReturn = True
        End If

        dr1.Close()

        Return valReturn

    End Function

    ''' <summary>
    ''' Returns True when the first row's date column falls before today's date; the time of day is
    ''' ignored. No row or a null date gives False.
    ''' </summary>
    Function FechaPedidos() As Boolean

        Dim valReturn As Boolean = False
        Dim sql As String = App.StringTable.GetText(107138)
        Dim dr As DataTableReader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sql)

        If dr.Read Then
            If Not IsDBNull(dr(App.StringTable.GetText(84631))) Then
                If CDate(dr(App.StringTable.GetText(84631))).Date < Date.Now.Date Then valReturn = True
            End If
        End If
        dr.Close()

        ' For cajaMadridFranquicia, a True from the first query is not final: the second query
        ' decides, using the same date rule.
        If App.CashDeskHelpers.cajaMadridFranquicia And valReturn Then

            'Si es el primer dia del mes y hay pedidos no cerrados mantenemos la numeracion
            valReturn = False

            ' If this second query returns no row or a null date, the result stays False even
            ' though the first check passed.
            sql = App.StringTable.GetText(107241)
            dr = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(sql)

            If dr.Read Then
                If Not IsDBNull(dr(App.StringTable.GetText(84631))) Then
                    If CDate(dr(App.StringTable.GetText(84631))).Date < Date.Now.Date Then valReturn = True
                End If
            End If
            dr.Close()

        End If


        Return valReturn

    End Function

    ''' <summary>
    ''' Returns the current moment, moved back one day when the shop's day runs past midnight and
    ''' the current hour is still before the end hour. The default hours 4 and 3 apply when no row
    ''' is found or a column is null. Only hours are compared; minutes are ignored.
    ''' </summary>
    Function AsignarDiaVenta(bd As UtilidadesNet.ConexionNet, identificador As String) As Date

        Dim sql As String
        Dim horaInicio = 4
        Dim horaFin = 3
        Dim horaActual As Integer
        Dim fechaReturn As Date = Date.Now
        horaActual = Date.Now.Hour

        ' Single quotes are doubled because the identifier is placed directly into the SQL text.
        ' Nothing is left as is and joins as an empty string.
        If identificador IsNot Nothing Then identificador = identificador.Replace("'", "''")

        sql = App.StringTable.GetText(101955) & identificador & App.StringTable.GetText(13245)
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader(sql)

        If dr.Read Then
            If Not IsDBNull(dr(App.StringTable.GetText(102093))) Then horaInicio = CDate(dr(App.StringTable.GetText(102093))).Hour
            If Not IsDBNull(dr(App.StringTable.GetText(102118))) Then horaFin = CDate(dr(App.StringTable.GetText(102118))).Hour
        End If

        ' With start 4 and end 3: at 02:15 the hour 2 is below 3, so yesterday's date is returned.
        ' At 03:30, 3 is not below 3, so today's date is returned. When start is not greater than
        ' end, the result is always today.
        If horaInicio > horaFin Then

            If horaActual < horaFin Then
                'está en el dia anterior
                fechaReturn = fechaReturn.AddDays(-1)
            End If

        End If


        Return fechaReturn

    End Function

    ''' <summary>
    ''' Starts at 0 rather than 1 and inserts nothing when no row is found, so it returns 0 until a
    ''' row exists.
    ''' </summary>
    Function ObtenerNumBono(bd As UtilidadesNet.ConexionNet) As Long

        Dim numBono As Long = 0

        Dim sql = App.StringTable.GetText(107342)

        Dim dr1 As DataTableReader = bd.ConsultaBD_DataTableReader(sql)
        If dr1.Read Then
            numBono = dr1(App.StringTable.GetText(9391))
            bd.Update_BD_Local(App.StringTable.GetText(52616), App.StringTable.GetText(107449) & (numBono + 1) & App.StringTable.GetText(4143), "", False, App.StringTable.GetText(107466), False, "", "", "", -1)
        End If

        Return numBono

    End Function

    ''' <summary>
    ''' When tax is included, the tax is taken out of a gross amount: base 121 at 21 gives 121 -
    ''' 121/1.21 = 21. Otherwise it is added on top: base 100 at 21 gives 21. A rate of 0 gives 0
    ''' either way.
    ''' </summary>
    Function ObtenerValorImpuesto(impuestoIncluido As Boolean, base As Double, tipoImpuesto As Double) As Double

        Dim impuesto As Double = 0
        If impuestoIncluido Then
            impuesto = base - (base / (1 + (tipoImpuesto / 100)))
        Else
            impuesto = base * (tipoImpuesto / 100)
        End If

        ' Math.Round with no mode uses round-half-to-even at the third decimal.
        impuesto = Math.Round(impuesto, 3)

        Return impuesto

    End Function

    ''' <summary>
    ''' When no row is found, the result defaults to True.
    ''' </summary>
    Function ObtenerImpuestoIncluido(bd As UtilidadesNet.ConexionNet) As Boolean

        Dim impuestoIncluido As Boolean = True

        Dim sql As String = App.StringTable.GetText(52450)
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader(sql)
        If dr.Read() Then
            impuestoIncluido = dr(App.StringTable.GetText(33349))
        End If

        Return impuestoIncluido

    End Function

    ''' <summary>
    ''' Same pattern as ObtenerNumBono: 0 when no row, and no row is created. The update result n is
    ''' not used.
    ''' </summary>
    Function ObtenerNumPagoCuenta(bd As UtilidadesNet.ConexionNet) As Long

        Dim numPagoCuenta As Long = 0

        Dim sql = App.StringTable.GetText(107499)

        Dim dr1 As DataTableReader = bd.ConsultaBD_DataTableReader(sql)
        If dr1.Read Then
            numPagoCuenta = dr1(App.StringTable.GetText(9391))
            Dim n = bd.Update_BD_Local(App.StringTable.GetText(52616), App.StringTable.GetText(107449) & (numPagoCuenta + 1) & App.StringTable.GetText(4143), "", False, App.StringTable.GetText(107618), False, "", "", "", -1)
        End If

        Return numPagoCuenta

    End Function

    ''' <summary>
    ''' valorDeuda is not reset first, so if the first query gives no row, the caller's incoming
    ''' value is used. Payments are subtracted only when that amount is positive. With 150 owed and
    ''' 100 paid it returns True with 50; with 150 paid it returns False with 0.
    ''' </summary>
    Function TieneDeuda(bd As UtilidadesNet.ConexionNet, codcliente As Long, ByRef valorDeuda As Double) As Boolean

        Dim hayDeuda As Boolean = False
        Dim dr1 As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(107663) & codcliente & App.StringTable.GetText(107807))
        If dr1.Read Then
            'hay pagos realizados, tener en cuenta
            valorDeuda = IIf(IsDBNull(dr1(App.StringTable.GetText(107838))), 0, dr1(App.StringTable.GetText(107838)))
        End If

        If valorDeuda > 0 Then
            'hay pagos realizados, tener en cuenta
            dr1 = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(107863) & codcliente & App.StringTable.GetText(108113))
            If dr1.Read Then
                Dim pagado As Double = IIf(IsDBNull(dr1(App.StringTable.GetText(107838))), 0, dr1(App.StringTable.GetText(107838)))
                valorDeuda -= pagado
            End If
        End If

        If valorDeuda > 0 Then
            hayDeuda = True
        End If

        Return (hayDeuda)

    End Function


    ''' <summary>
    ''' The result is True whenever the query returns a row. valorDeuda and codCliente are read but
    ''' play no part in the result.
    ''' </summary>
    Function FacturaTieneDeuda(bd As UtilidadesNet.ConexionNet, numFactura As Long) As Boolean

        Dim hayDeuda As Boolean = False

        Dim valorDeuda As Double = 0
        Dim codCliente As Long = -1

        Dim dr1 As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(108146) & numFactura & App.StringTable.GetText(108273))
        If dr1.Read Then
            'hay pagos realizados, tener en cuenta
            valorDeuda = IIf(IsDBNull(dr1(App.StringTable.GetText(108310))), 0, dr1(App.StringTable.GetText(108310)))
            codCliente = IIf(IsDBNull(dr1(App.StringTable.GetText(108325))), -1, dr1(App.StringTable.GetText(108325)))
            hayDeuda = True
        End If


        Return (hayDeuda)

    End Function

    ''' <summary>
    ''' The pay-on-account number is taken first, so the counter moves on even when the invoice row
    ''' is not found and nothing is inserted.
    ''' </summary>
    Sub GenerarDeuda(bd As UtilidadesNet.ConexionNet, numfac As Long, deuda As Double)

        Dim numPagoCuenta As Long = ObtenerNumPagoCuenta(bd)
        Dim dr1 As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(108342) & numfac)

        If dr1.Read Then

            Dim camposPC As String = ""
            Dim valoresPC As String = App.StringTable.GetText(108435) & numPagoCuenta & App.StringTable.GetText(4143)
            valoresPC += App.StringTable.GetText(108454) & numfac & App.StringTable.GetText(4143)
            valoresPC = valoresPC & App.StringTable.GetText(60710) & dr1(App.StringTable.GetText(3382)) & App.StringTable.GetText(4143)
            valoresPC += App.StringTable.GetText(60171) & deuda & App.StringTable.GetText(4143)
            valoresPC = valoresPC & App.StringTable.GetText(43744) & dr1(App.StringTable.GetText(108479)) & App.StringTable.GetText(4143)
            valoresPC += App.StringTable.GetText(79897)
            valoresPC = valoresPC & App.StringTable.GetText(43725) & dr1(App.StringTable.GetText(108500)) & App.StringTable.GetText(4143)
            valoresPC += App.StringTable.GetText(46989) & camposPC & App.StringTable.GetText(4143)

            bd.Insert_BD_Local(App.StringTable.GetText(108531), valoresPC, _tienda, _migracion, "")

        End If

    End Sub

    ''' <summary>
    ''' Like the invoice counter but without the mark: with no row it returns 1 and inserts a row
    ''' holding 2.
    ''' </summary>
    Function ObtenerNumAbono(bd As UtilidadesNet.ConexionNet) As Long

        Dim numAbono As Long = 1
        Dim dr1 As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(108558))
        If dr1.Read Then
            numAbono = dr1(App.StringTable.GetText(9391))
            Dim n = bd.Update_BD_Local(App.StringTable.GetText(52616), App.StringTable.GetText(107449) & (numAbono + 1) & App.StringTable.GetText(4143), "", False, App.StringTable.GetText(108667), False, "", "", "", -1)
        Else
            Dim n = bd.GrabacionBD(App.StringTable.GetText(108702) & (numAbono + 1) & App.StringTable.GetText(11494))
        End If

        Return numAbono

    End Function

End Class
