' Removes or voids the stored records of a sale: detail lines, headers, their temporary copies and
' the kitchen orders tied to a sale number. Each method builds one SQL text by joining the numbers
' it is given and runs it through the ConexionNet calls: ConsultaBD_DataTableReader for reads,
' GrabacionBD for deletes and Insert_BD_Local for the voided-header copy. Most methods pick
' between invoice tables and receipt tables with esBoleta. Detail rows can be removed one at a
' time, keyed by article, employee and line, or all together for a sale.
Imports UtilidadesNet

Partial Public Class Venta

    ''' <summary>
    ''' Copies the first matching invoice or receipt header into Anul_facturas_cabecera, using
    ''' NumFactura as the voided number. If no header matches, nothing is inserted.
    ''' </summary>
    Public Sub AnularCabecera_Factura(bd As ConexionNet, NumFactura As Long, esBoleta As Boolean, Optional codEmpleadoElimina As Long = -1)
        Dim queryaViejo As String = "SELECT * FROM facturas_cabecera where Cab_NumFactura= " & NumFactura
        Dim strSQL As String
        If (esBoleta = True) Then
            queryaViejo = "SELECT * FROM boletas_cabecera z where z.Cab_NumBoleta= " & NumFactura
        End If
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader(queryaViejo)
        If dt.Read Then
            strSQL = "Insert Into Anul_facturas_cabecera " &
                    "(Cab_NumFac ,Cab_FecFac ,Cab_NumVen ,Cab_TotalIgic ,Cab_BaseImponible ,Cab_TotalIgic1 ,Cab_BaseImponible1 ," &
                    "Cab_TotalFactura ,Cab_TotalDtoLineas ,Cab_HoraFac ,Cab_CodCliente ,Cab_TotalIgic2 ,Cab_BaseImponible2 ," &
                    "Cab_Propina ,Cab_Litros98 ,Cab_Precio98 ,Cab_Litros95 ,Cab_Precio95 ,Cab_EnLocal ,Cab_CodEmpleado ," &
                    "Cab_Tienda ,Cab_Mecanico ,Cab_Serie ) values(" & NumFactura & ""
            ' The stored date and time are the moment of voiding, not the original header's date.
            strSQL = strSQL & ",'" & Date.Now.ToShortDateString() & ""
            strSQL = strSQL & "'," & dt.Item("Cab_NumVenta") & ""
            ' Null tax, base, total and discount values become 0 so the VALUES list keeps one
            ' entry per column.
            strSQL = strSQL & "," & IIf(IsDBNull(dt.Item("Cab_TotalIgic")), 0, dt.Item("Cab_TotalIgic")) & ""
            strSQL = strSQL & "," & IIf(IsDBNull(dt.Item("Cab_BaseImponible")), 0, dt.Item("Cab_BaseImponible")) & ""
            strSQL = strSQL & "," & IIf(IsDBNull(dt.Item("Cab_TotalIgic1")), 0, dt.Item("Cab_TotalIgic1")) & ""
            strSQL = strSQL & "," & IIf(IsDBNull(dt.Item("Cab_BaseImponible1")), 0, dt.Item("Cab_BaseImponible1")) & ""
            strSQL = strSQL & "," & IIf(IsDBNull(dt.Item("Cab_TotalFactura")), 0, dt.Item("Cab_TotalFactura")) & ""
            strSQL = strSQL & "," & IIf(IsDBNull(dt.Item("Cab_TotalDtoLineas")), 0, dt.Item("Cab_TotalDtoLineas")) & ""
            strSQL = strSQL & ",'" & Date.Now.ToShortTimeString() & ""
            strSQL = strSQL & "'," & dt.Item("Cab_CodCliente") & ""
            ' Cab_TotalIgic2 and Cab_BaseImponible2 are always written as 0, whatever the source
            ' row holds.
            strSQL &= ",0,0"
            strSQL = strSQL & "," & dt.Item("Cab_Propina") & ""
            strSQL = strSQL & "," & dt.Item("Cab_Litros98") & ""
            strSQL = strSQL & "," & dt.Item("Cab_Precio98") & ""
            strSQL = strSQL & "," & dt.Item("Cab_Litros95") & ""
            strSQL = strSQL & "," & dt.Item("Cab_Precio95") & ""
            ' Only -1 carries over as -1. Any other stored value, for example 1, is written as 0.
            ' Cab_Mecanico below follows the same rule.
            strSQL = strSQL & "," & IIf(dt.Item("Cab_EnLocal") = -1, -1, 0) & ""
            strSQL = strSQL & "," & dt.Item("Cab_CodEmpleado") & ""
            strSQL = strSQL & ",'" & dt.Item("Cab_Tienda") & ""
            strSQL = strSQL & "'," & IIf(dt.Item("Cab_Mecanico") = -1, -1, 0) & ""
            strSQL = strSQL & ",'" & dt.Item("Cab_Serie") & ""
            strSQL &= "'"
            strSQL &= ")"
            bd.Insert_BD_Local("Anul_facturas_cabecera", strSQL, "", False, "")
        End If
        dt.Close()
    End Sub

    ''' <summary>
    ''' Returns True when any header exists for the sale. numFacturayaCerrada then takes the first
    ''' row's Cab_NumFactura. When no header exists, it keeps the caller's value.
    ''' </summary>
    Public Function VentaYaCerrada(bd As ConexionNet, numVenta As Long, ByRef numFacturayaCerrada As Long) As Boolean
        VentaYaCerrada = False
        Dim strSQL As String = "select * From [facturas_cabecera] where Cab_NumVenta=" & numVenta
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader(strSQL)
        If dt.Read Then
            numFacturayaCerrada = dt.Item("Cab_NumFactura")
            VentaYaCerrada = True
        End If
    End Function

    ''' <summary>
    ''' Defaults to today's date at midnight. That default is kept when no row matches or when
    ''' Cab_FechaFactura is null.
    ''' </summary>
    Public Function obtenerFechaVentaYaCerrada(bd As ConexionNet, numVenta As Long, numFacturayaCerrada As Long, ByRef formapago As Long) As DateTime
        obtenerFechaVentaYaCerrada = Date.Now.Date
        Dim strSQL As String = "select * From [facturas_cabecera] where Cab_NumVenta=" & numVenta & " and Cab_NumFactura=" & numFacturayaCerrada
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader(strSQL)
        If dt.Read Then
            If Not IsDBNull(dt.Item("Cab_FechaFactura")) Then
                obtenerFechaVentaYaCerrada = dt.Item("Cab_FechaFactura")
            End If
            ' A null payment method comes back as -1. If no row matches, formapago keeps the
            ' caller's value.
            formapago = IIf(IsDBNull(dt.Item("Cab_FormaPago")), -1, dt.Item("Cab_FormaPago"))
        End If
    End Function

    ''' <summary>
    ''' Same date lookup, keyed only by invoice number, with no payment method.
    ''' </summary>
    Public Function obtenerFechaVentaYaCerrada(bd As ConexionNet, numFacturayaCerrada As Long) As DateTime
        obtenerFechaVentaYaCerrada = Date.Now.Date
        Dim strSQL As String = "select * From [facturas_cabecera] where Cab_NumFactura=" & numFacturayaCerrada
        Dim dt As DataTableReader = bd.ConsultaBD_DataTableReader(strSQL)
        If dt.Read Then
            If Not IsDBNull(dt.Item("Cab_FechaFactura")) Then
                obtenerFechaVentaYaCerrada = dt.Item("Cab_FechaFactura")
            End If
        End If
    End Function

    ''' <summary>
    ''' With codigo at -1 or borratodo True, every temporary detail line of the sale is removed.
    ''' Otherwise only the line matching article, employee and line number is removed. For example,
    ''' codigo=5, codEmp=2, linea=3 keeps every line except that one.
    ''' </summary>
    Public Sub BorrarDetalle_Factura_Temp(bd As ConexionNet, numVenta As Long, Optional codigo As Long = -1, Optional codEmp As Long = -1, Optional linea As Integer = -1, Optional borratodo As Boolean = False)
        Dim queryDelete As String = "Delete From Facturas_Detalle_Temp where Det_NumVenta= " & numVenta
        If codigo > -1 Then
            If borratodo = False Then
                queryDelete &= " and Det_CodArticulo=" & codigo & " and Det_CodEmpleado=" & codEmp & " and Det_Linea=" & linea
                ' Consumption rows are cleared only in the single-line case. They are matched on
                ' Con_ComTarjeta = article code.
                Dim n As Integer = bd.GrabacionBD("Delete From Consumos_Temp where Con_NumVenta= " & numVenta & " and Con_ComTarjeta =" & codigo)
            End If
        End If
        Dim r As Integer = bd.GrabacionBD(queryDelete)
    End Sub

    ''' <summary>
    ''' The detail delete behaves like the non-menu version. The consumption delete always runs, and
    ''' it also filters on Con_lineaOriginal.
    ''' </summary>
    Public Sub BorrarDetalle_Factura_Temp_Menu(bd As ConexionNet, numVenta As Long, Optional codigo As Long = -1, Optional codEmp As Long = -1, Optional linea As Integer = -1)
        Dim queryDelete As String = "Delete From Facturas_Detalle_Temp where Det_NumVenta= " & numVenta
        If codigo > -1 Then
            queryDelete &= " and Det_CodArticulo=" & codigo & " and Det_CodEmpleado=" & codEmp & " and Det_Linea=" & linea
        End If
        Dim r As Integer = bd.GrabacionBD(queryDelete)
        ' When codigo and linea keep their defaults, this filter looks for -1 in both columns
        ' rather than clearing all of the sale's consumptions.
        queryDelete = "Delete From Consumos_Temp where Con_NumVenta= " & numVenta & " and Con_ComTarjeta =" & codigo & " and Con_lineaOriginal=" & linea
        r = bd.GrabacionBD(queryDelete)
    End Sub

    ''' <summary>
    ''' Deletes committed detail lines from the invoice or receipt table. It uses the same
    ''' single-line narrowing as the temporary version.
    ''' </summary>
    Public Sub BorrarDetalle_Factura(bd As ConexionNet, numVenta As Long, esBoleta As Boolean, Optional codigo As Long = -1, Optional codEmp As Long = -1, Optional linea As Integer = -1)
        Dim queryDelete As String = "Delete From Facturas_Detalle where Det_NumVenta= " & numVenta
        If (esBoleta = True) Then
            queryDelete = "Delete From Boletas_Detalle z where z.Det_NumVenta= " & numVenta
        End If
        If codigo > -1 Then
            queryDelete &= " and Det_CodArticulo=" & codigo & " and Det_CodEmpleado=" & codEmp & " and Det_Linea=" & linea
        End If
        Dim r As Integer = bd.GrabacionBD(queryDelete)
    End Sub

    Public Sub BorrarDetalle_Factura_Temp(bd As ConexionNet, numVenta As Long, fila As System.Windows.Forms.DataGridViewRow)
        ' The article, employee and line numbers come from the grid row's cells. borratodo False
        ' makes this remove just that line and its consumption rows.
        BorrarDetalle_Factura_Temp(bd, numVenta, fila.Cells(COD_ARTICULO).Value, fila.Cells(COD_EMPLEADO).Value, fila.Cells(POS_CAMPO_LINEA).Value, False)
    End Sub


    Public Sub BorrarCabecera_Factura_Temp(bd As ConexionNet, numVenta As Long)
        ' Removes the sale's temporary header, keyed by Cab_NumVenta.
        Dim queryDeleteTemp As String = "Delete From FacturasTemp where Cab_NumVenta= " & numVenta
        Dim r As Integer = bd.GrabacionBD(queryDeleteTemp)
    End Sub

    Public Sub BorrarCabecera_Factura(bd As ConexionNet, numVenta As Long, esBoleta As Boolean)
        ' esBoleta switches the delete to the receipt header table. Every header with that sale
        ' number is removed.
        Dim queryDelete As String = "Delete From facturas_cabecera where Cab_NumVenta= " & numVenta
        If (esBoleta = True) Then
            queryDelete = "Delete From boletas_cabecera z where z.Cab_NumVenta= " & numVenta
        End If
        Dim r As Integer = bd.GrabacionBD(queryDelete)
    End Sub

    Public Sub BorrarEnviosAcocina(bd As ConexionNet, numVenta As Long)
        ' Borramos los envios a cocina que se hubieran hecho (Definitivos de envios a cocina) 
        Dim queryDeleteEnvia_Com As String = "Delete FROM [Envia_Com] z where z.Id_mesa= " & numVenta
        ' The sale number is matched against Id_mesa in both kitchen-order tables. It is matched
        ' against NumVenta in the message table.
        Dim resul As Integer = bd.GrabacionBD(queryDeleteEnvia_Com)
        queryDeleteEnvia_Com = "Delete FROM [Envia_Com_Hist] z where z.Id_mesa= " & numVenta
        resul = bd.GrabacionBD(queryDeleteEnvia_Com)
        queryDeleteEnvia_Com = "Delete FROM [Envio_Mensaje_Cocina] z where z.NumVenta= " & numVenta
        bd.GrabacionBD(queryDeleteEnvia_Com)
    End Sub

End Class
