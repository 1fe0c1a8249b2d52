' Writes stock movements for a product code and supplies the small database lookups that the
' sale-saving code in the other Venta parts relies on. BajaProductoConsumoInterno and
' TraspasoProductoConsumoInterno each read the product row and lower a quantity column on the
' local database. Each then inserts a movement row and a second row that ties the quantity to an
' elaborated product code. The remaining functions each run one query and reduce its result to a
' number or a flag, falling back to 1, True, False or 0 when no row (or, for several of them, a
' null) comes back. Most writes pass the class fields _tienda and _migracion. Most reads go
' through App.CashDeskHelpers.Connection2 unless a ConexionNet is passed in.
Imports UtilidadesNet

Partial Public Class Venta


    ''' <summary>
    ''' Does nothing when the product query returns no row. Otherwise three writes run in order: the
    ''' quantity update, a movement row in table text 115814, and a link row in table text 116316.
    ''' </summary>
    Public Sub BajaProductoConsumoInterno(cod As String, cantidad As Double, numticket As Double, indice As Integer,
                                         codProdElaborado As Long, Optional tipo As Integer = 2)
        'añadir productos

        Dim Precio As Double
        Dim Empresa As String
        Dim campos As String

        Dim reader As DataTableReader
        ' The product row is found by appending cod straight to query text 115995;
        ' TraspasoProductoConsumoInterno and grabarSalidaProducto use the same lookup.
        Dim SQL As String = App.StringTable.GetText(115995) & cod
        reader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(SQL)

        If reader.Read Then
            Empresa = reader(App.StringTable.GetText(13605))
            Precio = reader(App.StringTable.GetText(116072))


            campos = ""
            ' The new value is column 33338 of the row just read minus cantidad, so 12 and 2.5
            ' give 9.5. The condition text 65981 plus cod limits the update to that product.
            campos = campos & App.StringTable.GetText(116135) & (reader(App.StringTable.GetText(33338)) - cantidad) & App.StringTable.GetText(4143)
            App.CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(14037), campos, _tienda, _migracion, App.StringTable.GetText(65981) & cod, False, "", "", "", -1)


            campos = ""
            ' The movement row holds the code, the company from column 13605, tipo (2 unless
            ' given), the unrounded cantidad, today's short date in the current culture, the
            ' ticket number and the price read from column 116072.
            campos = campos & App.StringTable.GetText(66972) & cod & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(115739) & Empresa & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(116148) & tipo & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(115754) & cantidad & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(43744) & Date.Now.ToShortDateString & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(115773) & numticket & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(116159) & Precio & App.StringTable.GetText(4143)


            ' This insert passes the class fields _tienda and _migracion, as the update above
            ' does.
            App.CashDeskHelpers.Connection2.Insert_BD_Local(App.StringTable.GetText(115814), campos, _tienda, _migracion, "")

            campos = ""
            campos = campos & App.StringTable.GetText(116172) & cod & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(116203) & cantidad & App.StringTable.GetText(4143)
            ' Fragment 116236 is appended with no value of its own. TraspasoProductoConsumoInterno
            ' appends 116396 at this point instead.
            campos = campos & App.StringTable.GetText(116236)
            campos = campos & App.StringTable.GetText(43744) & Date.Now.ToShortDateString & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(115773) & numticket & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(116271) & codProdElaborado & App.StringTable.GetText(4143)

            App.CashDeskHelpers.Connection2.Insert_BD_Local(App.StringTable.GetText(116316), campos, _tienda, _migracion, "")
        End If
        reader.Close()

    End Sub


    ''' <summary>
    ''' Performs the same three writes as BajaProductoConsumoInterno. Here the stock change and the
    ''' link row use the quantity rounded up to a whole number, and the update also adds that amount
    ''' to column 116316.
    ''' </summary>
    Public Sub TraspasoProductoConsumoInterno(cod As String, cantidad As Double, numticket As Double, indice As Integer,
                                          codProdElaborado As Long, Optional tipo As Integer = 2)
        'añadir productos

        Dim cantidadPedida As Integer
        ' Any fractional quantity is rounded up, so 2.3 gives 3 and 2 stays 2. Int rounds toward
        ' negative infinity, so -2.3 gives -3 + 1 = -2.
        If cantidad > Int(cantidad) Then
            cantidadPedida = Int(cantidad) + 1
        Else
            cantidadPedida = Int(cantidad)
        End If

        Dim Precio As Double
        Dim Empresa As String
        Dim campos As String

        Dim reader As DataTableReader
        Dim SQL As String = App.StringTable.GetText(115995) & cod
        reader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(SQL)

        If reader.Read Then
            Empresa = reader(App.StringTable.GetText(13605))
            Precio = reader(App.StringTable.GetText(116072))


            campos = ""
            campos = campos & App.StringTable.GetText(116135) & (reader(App.StringTable.GetText(33338)) - cantidadPedida) & App.StringTable.GetText(4143)
            ' A null in column 116316 counts as 0, so the column becomes cantidadPedida. Otherwise
            ' the existing value is increased: 5 and a cantidad of 2.3 give 5 + 3 = 8.
            If IsDBNull(reader(App.StringTable.GetText(116316))) Then
                campos = campos & App.StringTable.GetText(116355) & cantidadPedida & App.StringTable.GetText(4143)
            Else
                ' + binds tighter than &, so the sum is computed before it is joined into the
                ' text.
                campos = campos & App.StringTable.GetText(116355) & reader(App.StringTable.GetText(116316)) + cantidadPedida & App.StringTable.GetText(4143)
            End If


            App.CashDeskHelpers.Connection2.Update_BD_Local(App.StringTable.GetText(14037), campos, _tienda, _migracion, App.StringTable.GetText(65981) & cod, False, "", "", "", -1)


            campos = ""
            campos = campos & App.StringTable.GetText(66972) & cod & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(115739) & Empresa & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(116148) & tipo & App.StringTable.GetText(4143)
            ' The movement row keeps the original fractional cantidad, while the stock update and
            ' the link row use cantidadPedida.
            campos = campos & App.StringTable.GetText(115754) & cantidad & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(43744) & Date.Now.ToShortDateString & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(115773) & numticket & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(116159) & Precio & App.StringTable.GetText(4143)


            App.CashDeskHelpers.Connection2.Insert_BD_Local(App.StringTable.GetText(115814), campos, _tienda, _migracion, "")


            campos = ""
            campos = campos & App.StringTable.GetText(116172) & cod & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(116203) & cantidadPedida & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(116396)
            campos = campos & App.StringTable.GetText(43744) & Date.Now.ToShortDateString & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(115773) & numticket & App.StringTable.GetText(4143)
            campos = campos & App.StringTable.GetText(116271) & codProdElaborado & App.StringTable.GetText(4143)

            App.CashDeskHelpers.Connection2.Insert_BD_Local(App.StringTable.GetText(116316), campos, _tienda, _migracion, "")


        End If

    End Sub


    ''' <summary>
    ''' Returns one more than column 171 of a query filtered by today's date, so a stored 41 gives
    ''' 42. It returns 1 when no row or a null comes back. Val reads only the leading numeric part
    ''' of the value's text.
    ''' </summary>
    Private Function NextTicketNumber() As Integer

        Dim Read As DataTableReader
        Dim SQL As String
        Dim CodSiguiente As Integer

        Dim FormatoFecha As String = App.StringTable.GetText(55206)


        Dim baseDatosMYSQL As Boolean = False
        ' The connection string is lower-cased before both Contains checks, so the two texts only
        ' match in lower case. A match switches the date format used in the query below.
        If (LCase(App.CashDeskHelpers.Connection2._conexion.ConnectionString).Contains(App.StringTable.GetText(14627)) Or LCase(App.CashDeskHelpers.Connection2._conexion.ConnectionString).Contains(App.StringTable.GetText(14636))) Then
            baseDatosMYSQL = True
            FormatoFecha = App.StringTable.GetText(14649)
        End If

        ' The query text is split around today's date, written in whichever format was chosen
        ' above.
        SQL = App.StringTable.GetText(116431) & Format(Date.Now, FormatoFecha) & App.StringTable.GetText(116526)

        Read = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(SQL)
        If Read.Read Then

            If (IsDBNull(Read.Item(App.StringTable.GetText(171)))) Then
                CodSiguiente = 1
            Else
                CodSiguiente = Val(Read.Item(App.StringTable.GetText(171))) + 1
            End If

        Else
            CodSiguiente = 1
        End If

        Return CodSiguiente

    End Function

    ''' <summary>
    ''' True when query text 116571 followed by codigo returns at least one row. The query always
    ''' runs on Connection2, whatever connection the caller is using.
    ''' </summary>
    Private Function ExistsByCode(codigo As String) As Boolean

        Dim resp As Boolean = False
        Dim Read As DataTableReader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(App.StringTable.GetText(116571) & codigo)
        If Read.Read Then
            resp = True
        End If
        Return resp
    End Function

    ''' <summary>
    ''' Returns True only when the query built from both bar codes returns no row on bd.
    ''' IsSlotAvailable has the same shape, but runs on Connection2 with different query texts.
    ''' </summary>
    Private Function IsSlotFreeForConnection(bd As ConexionNet, codBarrasAntiguo As Long, codBarrasNuevo As Long) As Boolean

        Dim resp As Boolean = True

        Dim Reader As DataTableReader
        Reader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(116698) & codBarrasAntiguo & App.StringTable.GetText(66661) & codBarrasNuevo & App.StringTable.GetText(116809))
        If Reader.Read Then
            resp = False
        End If

        Return resp
    End Function

    Private Function IsSlotAvailable(codBarrasAntiguo As Long, codBarrasNuevo As Long) As Boolean

        Dim resp As Boolean = True

        Dim Reader As DataTableReader
        Reader = App.CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(App.StringTable.GetText(116894) & codBarrasAntiguo & App.StringTable.GetText(66661) & codBarrasNuevo & App.StringTable.GetText(117017))

        If Reader.Read Then
            resp = False
        End If

        Return resp
    End Function

    ''' <summary>
    ''' Returns 0 both when no row exists and when column 117205 is null. IIf evaluates both of its
    ''' branches, so the column is read in either case.
    ''' </summary>
    Private Function GetSumByCode(bd As ConexionNet, codigo As String) As Double
        Dim resp As Double = 0
        Dim Reader As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(117114) & codigo)
        If Reader.Read Then
            resp = IIf(IsDBNull(Reader.Item(App.StringTable.GetText(117205))), 0, Reader.Item(App.StringTable.GetText(117205)))
        End If
        Return resp
    End Function

    ''' <summary>
    ''' Follows the same pattern as GetSumByCode, with query text 117220 and column 117309.
    ''' </summary>
    Private Function GetStockByCode(bd As ConexionNet, codigo As String) As Double
        Dim resp As Double = 0

        Dim Reader As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(117220) & codigo)
        If Reader.Read Then
            resp = IIf(IsDBNull(Reader.Item(App.StringTable.GetText(117309))), 0, Reader.Item(App.StringTable.GetText(117309)))
        End If
        Return resp
    End Function

    ''' <summary>
    ''' GrabarDetalle_Abono uses this to read the current value before it writes the value back,
    ''' adjusted.
    ''' </summary>
    Private Function GetQuantityByCode(bd As ConexionNet, codigo As String) As Double
        Dim resp As Double = 0

        Dim Reader As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(117322) & codigo)
        If Reader.Read Then
            resp = IIf(IsDBNull(Reader.Item(App.StringTable.GetText(33338))), 0, Reader.Item(App.StringTable.GetText(33338)))
        End If
        Return resp
    End Function

    ''' <summary>
    ''' Returns 0 when no row exists. A found row's column 31618 is converted to Integer, so that
    ''' column must not be null.
    ''' </summary>
    Private Function GetBonoStatus(bd As ConexionNet, numBono As Long) As Integer
        Dim resp As Integer = 0

        Dim Reader As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(117409) & numBono)
        If Reader.Read Then
            resp = Reader.Item(App.StringTable.GetText(31618))
        End If
        Return resp
    End Function

    ''' <summary>
    ''' The usage row is inserted before DesactivarBono runs, so the log is written even if
    ''' deactivation finds nothing to change.
    ''' </summary>
    Private Sub LogBonoUsage(bd As ConexionNet, numBono As Long, codReferencia As Long)
        Dim campos As String = App.StringTable.GetText(117536) & numBono & App.StringTable.GetText(4143)
        campos = campos & App.StringTable.GetText(117555) & Date.Now.ToShortDateString & App.StringTable.GetText(4143)
        campos = campos & App.StringTable.GetText(43725) & codReferencia & App.StringTable.GetText(4143)
        bd.Insert_BD_Local(App.StringTable.GetText(117584), campos, _tienda, _migracion, "")
        DesactivarBono(bd, numBono)
    End Sub

    Public Sub DesactivarBono(bd As ConexionNet, NumBono As Long)
        Dim campos As String
        Dim SQL As String = App.StringTable.GetText(117609) & NumBono

        Dim Reader As DataTableReader = bd.ConsultaBD_DataTableReader(SQL)
        If Reader.Read Then
            ' Updates only when a row exists for the bono and its column 117736 equals the value
            ' GetBonoStatus reads with a second query. The update passes text 117811 where other
            ' writes pass _tienda.
            If Reader.Item(App.StringTable.GetText(117736)) = GetBonoStatus(bd, NumBono) Then
                campos = App.StringTable.GetText(117761)
                bd.Update_BD_Local(App.StringTable.GetText(117782), campos, App.StringTable.GetText(117811), _migracion, App.StringTable.GetText(117824) & NumBono, False, "", "", "", -1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any negative number, such as -1, skips the query and returns 0. A missing row or a null in
    ''' column 25233 also gives 0.
    ''' </summary>
    Public Function ObtenerTotalSinDescuentos(bd As ConexionNet, numVentaTemporal As Long) As Double
        Dim total As Double = 0

        If numVentaTemporal > -1 Then
            Dim SQL As String = App.StringTable.GetText(117845) & numVentaTemporal
            Dim Reader As DataTableReader = bd.ConsultaBD_DataTableReader(SQL)
            If Reader.Read Then
                total = IIf(IsDBNull(Reader.Item(App.StringTable.GetText(25233))), 0, Reader.Item(App.StringTable.GetText(25233)))
            End If
            Reader.Close()
        End If

        Return total
    End Function

End Class
