' Copies the rows of one document into a detail table under numFacturaReal and numAbono. For
' product codes that the existence check does not find, it also puts the line quantity back on the
' product and logs the movement. Each row of the source query gets a field list rebuilt from
' scratch, with its flag columns normalized and two nullable columns given defaults. The quantity
' adjustment and movement row are written before the detail row, and a detail row is written for
' every source row. The existence check reads through Connection2, while the quantity read and all
' writes use bd.
Partial Public Class Venta

    Public Sub GrabarDetalle_Abono(ByVal bd As UtilidadesNet.ConexionNet, ByVal numAbono As Long, ByVal NumFactura As Long, ByVal numFacturaReal As Long, ByVal esBOleta As Boolean)

        ' GetSaleId returns the highest IdPago in PagosClientesCopy for numFacturaReal, or 0 when
        ' there is none.
        Dim idCaja As Long = GetSaleId(bd, numFacturaReal)

        Dim instruccion_actual As String = ""
        Dim instruccion_principal As String = ""

        Dim comando_cobros As String = Global.App.StringTable.GetText(121224) & NumFactura

        Dim fila As System.Data.DataTableReader = bd.ConsultaBD_DataTableReader(comando_cobros)

        While fila.Read
            ' The list is assigned, not appended to, so each source row starts a fresh field list.
            instruccion_principal = Global.App.StringTable.GetText(4118) & numFacturaReal & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(121337) & numAbono & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(4146) & ValorSQL(fila.Item(Global.App.StringTable.GetText(3582))) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(4161) & ValorSQL(fila.Item(Global.App.StringTable.GetText(599))) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(52988) & ValorSQL(fila.Item(Global.App.StringTable.GetText(82333))) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(53007) & ValorSQL(fila.Item(Global.App.StringTable.GetText(667))) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(66352) & ValorSQL(fila.Item(Global.App.StringTable.GetText(17821))) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(82350) & ValorSQL(fila.Item(Global.App.StringTable.GetText(969))) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(53022) & ValorSQL(fila.Item(Global.App.StringTable.GetText(82367))) & Global.App.StringTable.GetText(4143)
            ' Only an exact -1 is kept; any other value, such as 1 or 0, is written as 0. The next
            ' two flags follow the same rule.
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(82390) & IIf(fila.Item(Global.App.StringTable.GetText(78465)) = -1, -1, 0) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(4444) & IIf(fila.Item(Global.App.StringTable.GetText(1071)) = -1, -1, 0) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(4508) & IIf(fila.Item(Global.App.StringTable.GetText(1100)) = -1, -1, 0) & Global.App.StringTable.GetText(4143)
            ' A null in column 26498 is replaced by text 4115 before ValorSQL. The last field
            ' likewise writes a null column 1577 as 0.
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(67050) & ValorSQL(IIf(IsDBNull(fila.Item(Global.App.StringTable.GetText(26498))), Global.App.StringTable.GetText(4115), fila.Item(Global.App.StringTable.GetText(26498)))) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(66333) & ValorSQL(fila.Item(Global.App.StringTable.GetText(1225))) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(82405) & ValorSQL(fila.Item(Global.App.StringTable.GetText(1299))) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(4346) & ValorSQL(fila.Item(Global.App.StringTable.GetText(82432))) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(4371) & ValorSQL(fila.Item(Global.App.StringTable.GetText(3635))) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(4402) & ValorSQL(fila.Item(Global.App.StringTable.GetText(171))) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(118359) & ValorSQL(fila.Item(Global.App.StringTable.GetText(26477))) & Global.App.StringTable.GetText(4143)
            instruccion_principal = instruccion_principal & Global.App.StringTable.GetText(4571) & ValorSQL(IIf(IsDBNull(fila.Item(Global.App.StringTable.GetText(1577))), 0, fila.Item(Global.App.StringTable.GetText(1577)))) & Global.App.StringTable.GetText(4143)

            ' The stock fix runs only when ExistsByCode finds no row for the code. Codes it does
            ' find get only the detail row.
            If Not ExistsByCode(CStr(fila.Item(Global.App.StringTable.GetText(3582)))) Then
                Dim instruccion_subTabla As String = ""
                instruccion_subTabla = ""
                ' The new value is the current quantity from GetQuantityByCode minus column 82333
                ' of the line. A stored 10 with a line value of 2 gives 8, and with -2 gives 12.
                instruccion_subTabla = instruccion_subTabla & Global.App.StringTable.GetText(116122) & (GetQuantityByCode(bd, CStr(fila.Item(Global.App.StringTable.GetText(3582)))) + -fila.Item(Global.App.StringTable.GetText(82333))) & Global.App.StringTable.GetText(4143)

                bd.Update_BD_Local(Global.App.StringTable.GetText(14037), instruccion_subTabla, _tienda, _migracion, Global.App.StringTable.GetText(65981) & ValorSQL(fila.Item(Global.App.StringTable.GetText(3582))), False, "", "", "", -1)

                instruccion_actual = ""
                instruccion_actual = instruccion_actual & Global.App.StringTable.GetText(66972) & ValorSQL(fila.Item(Global.App.StringTable.GetText(3582))) & Global.App.StringTable.GetText(4143)
                instruccion_actual = instruccion_actual & Global.App.StringTable.GetText(115739) & ValorSQL(fila.Item(Global.App.StringTable.GetText(599))) & Global.App.StringTable.GetText(4143)
                ' The movement row stores the line quantity with its sign flipped, the source
                ' column as its company value, numFacturaReal as the ticket, and the fixed
                ' fragment 121358.
                instruccion_actual = instruccion_actual & Global.App.StringTable.GetText(115754) & -fila.Item(Global.App.StringTable.GetText(82333)) & Global.App.StringTable.GetText(4143)
                instruccion_actual = instruccion_actual & Global.App.StringTable.GetText(43744) & DateTime.Now.ToShortDateString() & Global.App.StringTable.GetText(4143)
                instruccion_actual = instruccion_actual & Global.App.StringTable.GetText(115773) & numFacturaReal & Global.App.StringTable.GetText(4143)
                instruccion_actual &= Global.App.StringTable.GetText(121358)
                bd.Insert_BD_Local(Global.App.StringTable.GetText(115814), instruccion_actual, _tienda, _migracion, "")

            End If
            ' This insert runs after any adjustment and for every source row, whether or not the
            ' code was found.
            bd.Insert_BD_Local(Global.App.StringTable.GetText(121373), instruccion_principal, _tienda, _migracion, "")

        End While

    End Sub

End Class
