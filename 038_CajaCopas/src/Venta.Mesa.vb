' Reads and changes the sale-header records in cabeceraVenta and its history table, the Mesas
' table and Empleados, all through the passed ConexionNet. AnularDetalle_Preticket_Temp copies
' history header rows, with caller-supplied units, price and tax, into AnulacionDetallePrecuenta.
' LiberarMesa either deletes or updates a sale header depending on its table code.
' ObtenerDatosCabecera loads one header into ByRef outputs and calls ObtenerEmpleadoXCodigo and
' obtenerNombreYNumeroMesa_x_codigo for the waiter and the table. It also sets the shared
' App.CashDeskHelpers.EstaImpreso flag. Every method opens a DataTableReader, reads it and then
' closes it.
Imports UtilidadesNet

Partial Public Class Venta

    ''' <summary>
    ''' Builds one insert statement for each matching history row and passes it to Insert_BD_Local.
    ''' Units, price and tax come from the arguments, while the other values are copied from the
    ''' row. If no rows match, nothing is inserted.
    ''' </summary>
    Sub AnularDetalle_Preticket_Temp(ByVal bd As ConexionNet,
                                     ByVal NumFactura As Long,
                                     Optional ByVal codigo As Long = -1,
                                     Optional ByVal codEmp As Long = -1,
                                     Optional ByVal linea As Integer = -1,
                                     Optional ByVal precioTmp As Double = 0,
                                     Optional ByVal ImpuestoTmp As Double = 0,
                                     Optional ByVal unidadesTmp As Double = 0)
        Dim sql As String
        Dim tmpConsulta As String = "SELECT * From cabeceraVenta_Historico WhERE NumFactura=" & NumFactura

        ' The line filter applies only when codigo is 0 or more, and then codEmp and linea are
        ' used as well, so callers must pass all three together. Example: codigo=5, codEmp=2,
        ' linea=3 restricts the query to that article, employee and line number; with the default
        ' -1 every history row of the invoice is processed.
        If codigo > -1 Then
            tmpConsulta += " AND CodArticulo=" & codigo & " AND codEmpleado=" & codEmp & " AND Numlinea=" & linea
        End If

        Dim dts As DataTableReader = bd.ConsultaBD_DataTableReader(tmpConsulta)

        While dts.Read
            ' The statement is assembled from string-table fragments, and each value is followed
            ' by the same separator fragment.
            sql = App.StringTable.GetText(4118) & dts(App.StringTable.GetText(931)) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(4146) & dts("Codigo") & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(4161) & dts(App.StringTable.GetText(599)) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(52988) & unidadesTmp & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(53007) & precioTmp & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(66352) & dts(App.StringTable.GetText(17821)) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(82350) & dts(App.StringTable.GetText(969)) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(53022) & dts(App.StringTable.GetText(82367)) & App.StringTable.GetText(4143)
            ' These two flag columns are normalised, so -1 is kept and any other stored value is
            ' written as 0.
            sql = sql & App.StringTable.GetText(4444) & IIf(dts(App.StringTable.GetText(1071)) = -1, -1, 0) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(4508) & IIf(dts(App.StringTable.GetText(1100)) = -1, -1, 0) & App.StringTable.GetText(4143)
            ' A null in this column is replaced by a fallback text from the string table.
            sql = sql & App.StringTable.GetText(67050) & IIf(IsDBNull(dts(App.StringTable.GetText(26498))), App.StringTable.GetText(4115), dts(App.StringTable.GetText(26498))) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(66333) & ImpuestoTmp & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(82405) & dts(App.StringTable.GetText(1299)) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(4346) & dts(App.StringTable.GetText(82432)) & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(4371) & dts(App.StringTable.GetText(3635)) & App.StringTable.GetText(4143)
            sql += App.StringTable.GetText(109010)
            ' Date and time use the short patterns of the current culture, so the stored text
            ' depends on the machine's regional settings.
            sql = sql & App.StringTable.GetText(109029) & System.DateTime.Now.ToShortDateString & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(109060) & System.DateTime.Now.ToShortTimeString & App.StringTable.GetText(4143)
            sql = sql & App.StringTable.GetText(43945) & dts(App.StringTable.GetText(1269)) & App.StringTable.GetText(4143)
            If App.CashDeskHelpers.OwnerEmail.Length > 0 Then sql = sql & App.StringTable.GetText(109089) & CLng(IIf(App.CashDeskHelpers.OwnerEmail = "", -1, App.CashDeskHelpers.OwnerEmail)) & App.StringTable.GetText(4143)
            sql += App.StringTable.GetText(109126)
            bd.Insert_BD_Local("AnulacionDetallePrecuenta", sql)
        End While
        dts.Close()
    End Sub

    ''' <summary>
    ''' codigo is an invoice number held as text, and an empty or non-numeric value does nothing.
    ''' Only headers whose ImpresoraDirecta is null are looked at.
    ''' </summary>
    Sub LiberarMesa(ByVal bd As ConexionNet,
                    ByVal codigo As String)

        ' Liberar la mesa
        Dim numFactura As Long
        If codigo <> "" AndAlso Long.TryParse(codigo, numFactura) Then
            Dim tmpConsulta As String = "SELECT idMesa FROM cabeceraVenta WHERE ImpresoraDirecta is Null AND numfactura = " & numFactura
            Dim dts As DataTableReader = bd.ConsultaBD_DataTableReader(tmpConsulta)
            If dts.Read Then
                ' The header row is deleted when GetFlagByName is true for its idMesa or when
                ' idMesa is 100, 200, 999 or -1. Because Or is used rather than OrElse, every
                ' comparison is evaluated.
                If App.CashDeskHelpers.GetFlagByName(dts("idMesa")) Or dts("idMesa") = 100 Or dts("idMesa") = 200 Or dts("idMesa") = 999 Or dts("idMesa") = -1 Then
                    bd.GrabacionBD("DELETE FROM cabeceraVenta WHERE ImpresoraDirecta is Null AND numfactura =" & numFactura)
                Else
                    ' In all other cases the header row stays and is updated in place with a set
                    ' clause from the string table, filtered on numfactura.
                    Dim Alerta = bd.Update_BD_Local("cabeceraVenta", App.StringTable.GetText(65944), "", False, "numfactura =" & numFactura)
                End If
            End If
            dts.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fills the ByRef outputs from the header row. If no row exists, the outputs keep the caller's
    ''' values and EstaImpreso stays False.
    ''' </summary>
    Sub ObtenerDatosCabecera(ByVal bd As ConexionNet,
                             ByVal numVenta As Long,
                             ByRef emp As Object,
                             ByRef codCliente As Long,
                             ByRef fechaInicio As DateTime,
                             ByRef totalCabecera As Double,
                             ByRef hora As String,
                             ByRef codMesa As String,
                             ByRef numeromesa As String,
                             ByRef nombremesa As String,
                             ByRef codSalon As String)

        ' Reset first so that a value left over from a previous sale does not survive a missing
        ' row or a null PreCuenta.
        App.CashDeskHelpers.EstaImpreso = False

        Dim tmpConsulta As String = "SELECT * From CabeceraVenta WhERE NumFactura=" & numVenta

        Dim dts As DataTableReader = bd.ConsultaBD_DataTableReader(tmpConsulta)

        If dts.Read Then
            emp = ObtenerEmpleadoXCodigo(bd, dts("CodCamarero"))
            codCliente = dts("CodCliente")
            fechaInicio = dts("Fecha")
            ' Nulls count as 0, and the tip is taken off the total; for example, TOTAL 50 and
            ' Propina 5 give 45.
            totalCabecera = IIf(IsDBNull(dts("TOTAL")), 0, dts("TOTAL")) - IIf(IsDBNull(dts("Propina")), 0, dts("Propina"))
            hora = IIf(IsDBNull(dts("Hora")), System.DateTime.Now.ToShortTimeString, dts("Hora"))
            ' A null idMesa turns into an empty string here, which fails TryParse, so the table
            ' number and name come back empty.
            obtenerNombreYNumeroMesa_x_codigo(bd, dts("idMesa").ToString(), numeromesa, nombremesa)

            ' codMesa and codSalon are strings, so the -1 fallback arrives as the text "-1".
            codMesa = IIf(IsDBNull(dts("idMesa")), -1, dts("idMesa"))
            codSalon = IIf(IsDBNull(dts("idSalon")), -1, dts("idSalon"))

            ' A non-zero PreCuenta marks the sale as printed, while a null keeps the False set by
            ' the earlier reset.
            If Not IsDBNull(dts("PreCuenta")) Then
                If dts("PreCuenta") = 0 Then
                    App.CashDeskHelpers.EstaImpreso = False
                Else
                    App.CashDeskHelpers.EstaImpreso = True
                End If
            End If
        End If

        dts.Close()

    End Sub

    Sub obtenerNombreYNumeroMesa_x_codigo(ByVal bd As ConexionNet,
                                          ByVal cod As String,
                                          ByRef Numero As String,
                                          ByRef nombre As String)

        ' The outputs are cleared before parsing, so a non-numeric code or a missing Mesas row
        ' yields empty strings.
        Numero = ""
        nombre = ""
        Dim codigoMesa As Long
        If Not Long.TryParse(cod, codigoMesa) Then Exit Sub
        Dim dts As DataTableReader = bd.ConsultaBD_DataTableReader("SELECT Num_Mesa, Nombre FROM Mesas WHERE (Codigo =" & codigoMesa & ")")

        If dts.Read Then
            Numero = IIf(IsDBNull(dts("Num_Mesa")), "", dts("Num_Mesa"))
            nombre = IIf(IsDBNull(dts("Nombre")), "", dts("Nombre"))
        End If
        dts.Close()
    End Sub

    ''' <summary>
    ''' The return type is undeclared, so the method returns Object: either an ItemDetails or
    ''' Nothing when no employee has that code.
    ''' </summary>
    Function ObtenerEmpleadoXCodigo(ByVal bd As ConexionNet,
                                    ByVal codigo As Long)
        Dim emp As App.CashDeskHelpers.ItemDetails = Nothing
        Dim tmpConsulta As String = "SELECT Codigo, Multi_Idioma, dni, Nombre,Apellido1, Apellido2 From Empleados Where Codigo=" & codigo
        Dim dts As DataTableReader = bd.ConsultaBD_DataTableReader(tmpConsulta)

        If dts.Read Then
            ' Every column goes through ToString, so a null value becomes an empty string.
            emp = New App.CashDeskHelpers.ItemDetails(dts("Codigo").ToString(), dts("Nombre").ToString(), dts("Apellido1").ToString(), dts("Apellido2").ToString(), dts("dni").ToString(), dts("Multi_Idioma").ToString())
        End If
        dts.Close()
        Return emp
    End Function

End Class
