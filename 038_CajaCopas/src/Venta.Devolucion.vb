' Reverses a sale or boleta. DevolverVenta first reads the original date and obtains a new sale
' number, which it returns through its ByRef argument. It then copies the original payment rows
' under that number, saves the receipt and writes reference records linking the two numbers. For
' non-admin users it finally deletes the original copy rows. The helpers below read from and write
' to the same connection passed in by the caller, and every SQL statement is built by
' concatenating text.
Partial Public Class Venta
    Public Sub DevolverVenta(bd As UtilidadesNet.ConexionNet, numVenta As Long, ByRef numVentaTemp As String, Optional esBoleta As Boolean = False)
        ' The date must be read here, because the deletes at the end remove the very row this
        ' query reads.
        Dim fechaventa As Date = obtenerFechaVenta(bd, numVenta, esBoleta)
        ' The caller receives the new number through numVentaTemp. Every later step uses it as the
        ' destination number.
        numVentaTemp = ObtenerNumVenta(bd)
        ' CopySaleLines takes a Long, so the String number is converted implicitly. A non-numeric
        ' value throws before any rows are copied.
        CopySaleLines(bd, numVenta, numVentaTemp, esBoleta)
        SaveReceiptLocal(bd, numVenta, numVentaTemp, esBoleta)
        ' The date is passed as a short date string, so its format follows the current culture.
        CrearReferencia_Modificacion(bd, numVenta, numVentaTemp, fechaventa.ToShortDateString)
        ' Admin sessions keep the original copy rows, and only other users have them removed.
        ' Sales and boletas live in different table pairs, so the flag picks which pair is
        ' cleared.
        If App.CashDeskHelpers.IsAdmin = False Then
            If Not esBoleta Then
                bd.GrabacionBD("DELETE FROM ContenidoVentasCopy WHERE NumVenta= " & numVenta)
                Dim respon As Integer = bd.GrabacionBD("DELETE FROM VentasCopy WHERE NumVenta=" & numVenta)
            Else
                Dim respon3 As Integer = bd.GrabacionBD("DELETE FROM BoletasCopy WHERE NumBoleta= " & numVenta)
                Dim respon4 As Integer = bd.GrabacionBD("DELETE FROM DetallesBoletasCopy WHERE NumBoleta=" & numVenta)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes two records whose statement prefixes come from the string table. Each single quote in
    ''' a value is doubled, and the client address is appended unquoted before the closing
    ''' parenthesis.
    ''' </summary>
    Public Sub CrearReferencia_Modificacion(bd As UtilidadesNet.ConexionNet, numeroOrigen As String, numerodestino As String, fechaventa As String)
        bd.GrabacionBD(App.StringTable.GetText(118892) & Replace(numeroOrigen, "'", "''") & "','" & Replace(numerodestino, "'", "''") & "'," & App.CashDeskHelpers.ClientAddress & ")")
        Dim respon As Integer = bd.GrabacionBD(App.StringTable.GetText(119066) & Replace(numeroOrigen, "'", "''") & "','" & Replace(fechaventa, "'", "''") & "'," & App.CashDeskHelpers.ClientAddress & ")")
    End Sub
    Public Sub EliminarReferencia_Modificacion(bd As UtilidadesNet.ConexionNet, numerodestino As String)
        ' Removes rows whose NumVentaModificada equals the destination number, and the condition
        ' is finished with string-table text and the client address. A second statement follows,
        ' built only from string-table text and the address.
        Dim resp As Integer = bd.GrabacionBD("DELETE FROM ReferencialModificaciones WHERE NumVentaModificada ='" & Replace(numerodestino, "'", "''") & App.StringTable.GetText(119410) & App.CashDeskHelpers.ClientAddress & "'")
        Dim resp2 As Integer = bd.GrabacionBD(App.StringTable.GetText(119441) & App.CashDeskHelpers.ClientAddress & "'")
    End Sub
    ''' <summary>
    ''' Returns the NumVenta of the first matching row, or an empty string when the query returns
    ''' nothing.
    ''' </summary>
    Public Function obtenerNumFacturaModificacion(bd As UtilidadesNet.ConexionNet, numventa As String) As String
        Dim resp As String
        Dim readre As DataTableReader = bd.ConsultaBD_DataTableReader(App.StringTable.GetText(119611) & App.CashDeskHelpers.ClientAddress & App.StringTable.GetText(119773) & Replace(numventa, "'", "''") & "'")
        resp = ""
        If readre.Read Then
            resp = readre("NumVenta")
        End If
        readre.Close()
        Return resp
    End Function
    Public Function obtenerFechaVenta(bd As UtilidadesNet.ConexionNet, numVenta As Long, Optional esBoleta As Boolean = False) As Date
        ' Today's date, without time, is the fallback when no row matches.
        obtenerFechaVenta = Date.Now.Date
        Dim consulta As String = "SELECT FechaVenta FROM VentasCopy WHERE NumVenta=" & numVenta
        If esBoleta = True Then consulta = "SELECT FechaVenta FROM BoletasCopy WHERE NumBoleta=" & numVenta
        Dim readre As DataTableReader = bd.ConsultaBD_DataTableReader(consulta)
        If readre.Read Then
            obtenerFechaVenta = readre("FechaVenta")
        End If
        readre.Close()
    End Function
    ''' <summary>
    ''' Copies each payment row of the original onto the new number in PagosClientesCopy. For admins
    ''' whose last modification number is above 0, the source switches to Pagos filtered by
    ''' NumVentaTactil and that modification.
    ''' </summary>
    Private Sub CopySaleLines(ByVal bd As UtilidadesNet.ConexionNet, ByVal numVenta As Long, ByVal numVentaNueva As Long, Optional ByVal esBoleta As Boolean = False)
        Dim valores As String
        Dim idUltimoPago As Long = GetSaleId(bd, numVenta)
        Dim contador As Integer = 1
        Dim consulta As String = "SELECT * FROM PagosCopy WHERE NumVenta=" & numVenta
        If esBoleta = True Then consulta = "SELECT * FROM PagosBoletasCopy WHERE NumBoleta=" & numVenta
        If App.CashDeskHelpers.IsAdmin = True Then
            Dim bdfacturas As New FacturacionElectronicaPV.ConexionNet(bd._conexion)
            Dim numModificacion As Long = FacturacionElectronicaPeru.FuncionesHistorialModificacioes.ObtenerNumUltimaModificacion(bdfacturas, numVenta, esBoleta)
            If numModificacion > 0 Then consulta = "SELECT Pagos.* FROM Pagos WHERE NumVentaTactil=" & numVenta & " AND NumModificacion=" & numModificacion
        End If
        Dim readre As DataTableReader = bd.ConsultaBD_DataTableReader(consulta)
        While readre.Read
            valores = "VALUES('" & numVentaNueva & "','"
            valores &= TextoSql(readre("PagaCon")) & "','"
            valores &= TextoSql(readre("Acumulado")) & "','"
            valores &= TextoSql(readre("Importe")) & "','"
            valores &= TextoSql(readre("Contabilidad")) & "','"
            ' NULL fields get defaults: 0 for IdUsuario, EsPropina and EsDevolucion, an empty
            ' string for NumFacturaTactil, and False for EsPropinaEfectivo.
            valores &= TextoSql(IIf(IsDBNull(readre("IdUsuario")), 0, readre("IdUsuario"))) & "','"
            valores &= TextoSql(readre("Fecha")) & "','"
            valores &= TextoSql(readre("Division")) & "','"
            valores &= TextoSql(readre("Literal")) & "','"
            valores &= TextoSql(readre("PuestoTrabajo")) & "','"

            ' EsBoleta comes from the argument, not from the source row. IIf yields a boxed
            ' Boolean, so the text "True" or "False" is written.
            valores &= IIf(esBoleta = True, True, False) & "','"
            valores &= TextoSql(IIf(IsDBNull(readre("EsPropina")), 0, readre("EsPropina"))) & "','"
            valores &= TextoSql(IIf(IsDBNull(readre("EsDevolucion")), 0, readre("EsDevolucion"))) & "'"
            valores &= ",'" & TextoSql(IIf(IsDBNull(readre("NumFacturaTactil")), "", readre("NumFacturaTactil"))) & "'"
            valores &= ",'" & TextoSql(readre("TipoEmpresa")) & "'"
            valores &= ",'" & TextoSql(readre("Restaurante")) & "'"
            valores &= ",'" & TextoSql(IIf(IsDBNull(readre("EsPropinaEfectivo")), False, readre("EsPropinaEfectivo"))) & "'"
            bd.GrabacionBD("INSERT INTO PagosClientesCopy (NumVenta,PagaCon,Acumulado,Importe,Contabilidad,IdUsuario,Fecha,Division,Literal,PuestoTrabajo,EsBoleta,EsPropina,EsDevolucion,NumFacturaTactil,TipoEmpresa,Restaurante,EsPropinaEfectivo) " & valores)
            contador += 1
        End While
        readre.Close()
    End Sub
    ''' <summary>
    ''' Concatenates the value with an empty string and doubles each single quote, so O'Hara becomes
    ''' O''Hara inside the quoted SQL literal.
    ''' </summary>
    Private Shared Function TextoSql(ByVal valor As Object) As String
        Return Replace("" & valor, "'", "''")
    End Function
    ''' <summary>
    ''' Returns the highest IdPago already stored for the sale. It returns 0 when there is no row or
    ''' MAX gives NULL.
    ''' </summary>
    Private Function GetSaleId(ByVal bd As UtilidadesNet.ConexionNet, ByVal numVenta As Long) As Long
        GetSaleId = 0
        Dim readre As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT MAX(IdPago) as IdUltimoPAgos FROM PagosClientesCopy Where NumVenta=" & numVenta)
        If readre.Read Then
            GetSaleId = IIf(IsDBNull(readre("IdUltimoPAgos")), 0, readre("IdUltimoPAgos"))
        End If
        readre.Close()
    End Function
    Private Sub InsertSaleHistoryRecord(ByVal bd As UtilidadesNet.ConexionNet, ByVal numVentaProvisional As Long, ByVal numVenta As Long)
        ' Writes the provisional number together with the date of the original sale, implicitly
        ' converted to text. The rest of the statement comes from the string table.
        Dim respon As Integer = bd.GrabacionBD("UPDATE VentasCopy SET VentasCopy.NumVentaProvisional=" & numVentaProvisional & ", VentasCopy.FechaVenta='" & obtenerFechaVenta(bd, numVenta) & App.StringTable.GetText(28002))
    End Sub
End Class
