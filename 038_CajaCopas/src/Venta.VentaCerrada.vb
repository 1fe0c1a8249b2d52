' Copies a closed sale's payment row and history row into a local store, deletes temporary or
' closed sales, reads a sale's date and amount, and checks whether an item code appears under a
' credit number. The SQL text is built by joining string-table fragments with values taken from a
' reader, and each value goes through ValorSQL first. Both local inserts pass the shared _tienda
' and _migracion fields to Insert_BD_Local. SaveReceiptLocal also records the current payment
' number, payment form and invoice total in App.CashDeskHelpers, so anything reading those values
' depends on it having run first.
Imports UtilidadesNet

Partial Public Class Venta

    ''' <summary>
    ''' Chooses its query from esBoleta, builds one insert from the first row that query returns,
    ''' and does nothing when no row comes back. In that case the CashDeskHelpers current values
    ''' keep whatever they held before.
    ''' </summary>
    Friend Sub SaveReceiptLocal(ByVal bd As ConexionNet, ByVal numventa As Long,
                                ByVal serie As String, Optional ByVal esBoleta As Boolean = False)
        Dim dt As DataTableReader
        Dim sqlCobros As String = App.StringTable.GetText(109502) & numventa
        If esBoleta Then sqlCobros = App.StringTable.GetText(120410) & numventa
        ' For admins only, a latest modification number above zero replaces the query with one
        ' that also carries that number. For example, 3 gives fragment, then numventa, then
        ' fragment, then 3. A result of zero or less keeps the query chosen above.
        If App.CashDeskHelpers.IsAdmin Then
            Dim DB_servidor As New FacturacionElectronicaPV.ConexionNet(bd._conexion)
            Dim Num_Ultima_Modificacion As Long =
                    FacturacionElectronicaPeru.FuncionesHistorialModificacioes.ObtenerNumUltimaModificacion(
                        DB_servidor, numventa, esBoleta)
            If Num_Ultima_Modificacion > 0 Then
                sqlCobros = App.StringTable.GetText(120501) & numventa &
                            App.StringTable.GetText(120614) & Num_Ultima_Modificacion
            End If
        End If
        dt = bd.ConsultaBD_DataTableReader(sqlCobros)

        If dt.Read Then
            'INSERT
            Dim SQL As String = App.StringTable.GetText(81796) & ValorSQL(serie) & App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(81811) & ValorSQL(dt.Item(App.StringTable.GetText(120639))) & App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(81835) & ValorSQL(dt.Item(App.StringTable.GetText(75403))) & App.StringTable.GetText(4143)
            ' DBNull in these guarded columns becomes 0 before quoting, so an empty column is
            ' written as "0".
            SQL = SQL & App.StringTable.GetText(43757) &
                  ValorSQL(IIf(IsDBNull(dt.Item(App.StringTable.GetText(25321))), 0, dt.Item(App.StringTable.GetText(25321)))) &
                  App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(77494) &
                  ValorSQL(IIf(IsDBNull(dt.Item(App.StringTable.GetText(81852))), 0, dt.Item(App.StringTable.GetText(81852)))) &
                  App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(81873) & ValorSQL(dt.Item(App.StringTable.GetText(25653))) & App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(43877) &
                  ValorSQL(IIf(IsDBNull(dt.Item(App.StringTable.GetText(81892))), 0, dt.Item(App.StringTable.GetText(81892)))) &
                  App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(81913) & ValorSQL(dt.Item(App.StringTable.GetText(862))) & App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(4252) &
                  ValorSQL(IIf(IsDBNull(dt.Item(App.StringTable.GetText(713))), 0, dt.Item(App.StringTable.GetText(713)))) &
                  App.StringTable.GetText(4143)
            ' A missing date is filled with the current time, formatted with a string-table
            ' pattern.
            SQL = SQL & App.StringTable.GetText(43714) &
                  ValorSQL(IIf(IsDBNull(dt.Item(App.StringTable.GetText(25738))), Format(Now, App.StringTable.GetText(99686)),
                      dt.Item(App.StringTable.GetText(25738)))) &
                  App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(43844) & ValorSQL(dt.Item(App.StringTable.GetText(81926))) & App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(66333) & ValorSQL(dt.Item(App.StringTable.GetText(1208))) & App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(4201) & ValorSQL(dt.Item(App.StringTable.GetText(954))) & App.StringTable.GetText(4143)
            ' These flag columns skip ValorSQL and are normalized: -1 stays -1 and any other value
            ' becomes 0. For example, 1 is written as 0.
            SQL = SQL & App.StringTable.GetText(81991) &
                  IIf(dt.Item(App.StringTable.GetText(82026)) = -1, -1, 0) &
                  App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(82082) & ValorSQL(dt.Item(App.StringTable.GetText(29514))) & App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(82101) &
                  IIf(dt.Item(App.StringTable.GetText(82116)) = -1, -1, 0) &
                  App.StringTable.GetText(4143)
            SQL += App.StringTable.GetText(4417)
            SQL += App.StringTable.GetText(113135)
            SQL += App.StringTable.GetText(113150)
            SQL += App.StringTable.GetText(113171)
            SQL += App.StringTable.GetText(113292)
            ' The last two fields are appended with nothing between their fragments and the
            ' separator.
            Dim cadenaVacia As String = ""
            SQL = SQL & App.StringTable.GetText(113311) & cadenaVacia & App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(113338) & cadenaVacia & App.StringTable.GetText(4143)

            ' The insert runs before the current values are set, so a throwing insert leaves the
            ' previous values in place. CLng, CStr and CDbl throw if a column can't be converted.
            bd.Insert_BD_Local(App.StringTable.GetText(120660), SQL, _tienda, _migracion, "")
            App.CashDeskHelpers.NumCobro_actual = CLng(dt.Item(App.StringTable.GetText(81926)))
            App.CashDeskHelpers.Forma_pago_actual = CStr(dt.Item(App.StringTable.GetText(25653)))
            App.CashDeskHelpers.TotalFactura_actual = CDbl(dt.Item(App.StringTable.GetText(862)))
        End If

    End Sub

    ''' <summary>
    ''' Looks up the sale by number and, if a row exists, inserts one history row keyed by numventa
    ''' and numHistorial, with three values copied from that row.
    ''' </summary>
    Private Sub SaveHistoryLocal(ByVal bd As ConexionNet, ByVal numventa As Long, ByVal numHistorial As Long,
                                 ByVal fecha As DateTime)
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(120703) & numventa)
        If dt.Read Then
            Dim SQL As String = App.StringTable.GetText(120796) & numventa & App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(120833) & numHistorial & App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(120878) & ValorSQL(dt.Item(App.StringTable.GetText(25233))) & App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(82059) & ValorSQL(dt.Item(App.StringTable.GetText(84631))) & App.StringTable.GetText(4143)
            SQL = SQL & App.StringTable.GetText(120895) & ValorSQL(dt.Item(App.StringTable.GetText(81957))) & App.StringTable.GetText(4143)
            bd.Insert_BD_Local(App.StringTable.GetText(120916), SQL, _tienda, _migracion, "")
        End If
    End Sub

    ''' <summary>
    ''' Joining with "" turns Nothing into an empty string. Every single quote is then doubled, so
    ''' it's becomes it''s. No enclosing quotes are added here.
    ''' </summary>
    Friend Shared Function ValorSQL(ByVal valor As Object) As String
        Return Replace("" & valor, "'", "''")
    End Function

    ''' <summary>
    ''' Runs the annul steps before the delete steps, and handles detail before header each time.
    ''' The last call handles the sale's records from BorrarEnviosAcocina.
    ''' </summary>
    Public Sub BorrarVentaTemporal(ByVal bd As ConexionNet, ByVal numVentaTemporal As Long, ByVal disco_num As String)
        AnularDetalle_Factura_Temp(bd, numVentaTemporal, -1, -1, -1)
        AnularCabecera_Factura_Temp(bd, disco_num, numVentaTemporal, -1)
        BorrarDetalle_Factura_Temp(bd, numVentaTemporal, -1, -1, -1, True)
        BorrarCabecera_Factura_Temp(bd, numVentaTemporal)
        BorrarEnviosAcocina(bd, numVentaTemporal)
    End Sub

    ''' <summary>
    ''' Uses the same annul-then-delete order for a closed sale, with esBoleta passed to each step.
    ''' </summary>
    Public Sub BorrarVentaCerrada(ByVal bd As ConexionNet, ByVal numVentaReal As Long, ByVal esBoleta As Boolean)
        AnularDetalle_Factura(bd, numVentaReal, esBoleta, -1, -1, -1)
        AnularCabecera_Factura(bd, numVentaReal, esBoleta, -1)
        BorrarDetalle_Factura(bd, numVentaReal, esBoleta, -1, -1, -1)
        BorrarCabecera_Factura(bd, numVentaReal, esBoleta)
    End Sub

    ''' <summary>
    ''' Both ByRef outputs are set to defaults first, so callers always get values back. A
    ''' non-numeric numventa such as "12a" returns at once with those defaults and runs no query.
    ''' </summary>
    Public Sub ObtenerFecha_ImporteVenta_X_numVenta(ByVal bd As ConexionNet, ByVal numventa As String,
                                                    ByRef fecha As String, ByRef importe As String)
        importe = App.StringTable.GetText(6601)
        fecha = ""
        Dim numeroVenta As Long
        If Not Long.TryParse(numventa, numeroVenta) Then Return
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(120949) & numeroVenta)
        If dt.Read Then
            ' A null date becomes the current time converted to a string, and a null amount
            ' becomes the same default as above.
            fecha = CStr(IIf(IsDBNull(dt.Item(App.StringTable.GetText(84631))), Now,
                             dt.Item(App.StringTable.GetText(84631))))
            importe = CStr(IIf(IsDBNull(dt.Item(App.StringTable.GetText(25233))), App.StringTable.GetText(6601),
                               dt.Item(App.StringTable.GetText(25233))))
        End If
        ' This line is reached only after a successful parse and query, so the early return above
        ' never gets here.
        dt.Close()
    End Sub

    Public Function TieneEsteItemEnVentaCerrada(ByVal bd As ConexionNet, ByVal NumAbono As Long, ByVal item As Object,
                                                ByVal tipo_Item As String) As Boolean
        Dim encontrado As Boolean = False
        Dim filtro As String = ""
        ' CType throws if item is not a ReadingRecord. The code's single quotes are doubled
        ' inline, as ValorSQL does.
        Dim registro As App.CashDeskHelpers.ReadingRecord = CType(item, App.CashDeskHelpers.ReadingRecord)
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(121072) & NumAbono &
                                                                  App.StringTable.GetText(5301) & Replace(registro.Code, "'", "''") &
                                                                  App.StringTable.GetText(121183) & filtro &
                                                                  App.StringTable.GetText(11494))
        ' Any returned row counts as a match, and only the first row is read.
        If dt.Read Then encontrado = True
        Return encontrado
    End Function
End Class
