' Builds an UPDATE statement for one line of Pedidos_tmp from the cells of a grid row and passes
' it to the local database layer. Numeric cells are written with invariant culture, and text cells
' have their single quotes doubled. The dejar_pend flag decides whether the statement goes to the
' insert call or to the update call. On either path, an incident carrying the statement text is
' raised when VentaYaCerrada returns True.
Imports System.Data.SqlClient


Namespace Caja_Textil
Partial Public Class Venta

    ''' <summary>
    ''' Passed unchanged to both the insert call and the update call.
    ''' </summary>
    Private _includeDetails As Boolean

    Private Sub SaveLocalSale(ByVal cn As Utilidades.ConexionBD, ByVal linea As datagridviewrow, ByVal dejar_pend As Boolean)

        Dim cadena As String = ""

        cadena = "UPDATE Pedidos_tmp SET "

        ' Invariant culture always writes a point as the decimal separator, so 12,5 under a
        ' Spanish locale becomes 12.5 in the SQL.
        cadena += "Precio_Costo = " & Convert.ToString(linea.Cells("Precio_Costo").Value, System.Globalization.CultureInfo.InvariantCulture)
        cadena += ", Porc_Desc = " & Convert.ToString(linea.Cells("Porc_Desc").Value, System.Globalization.CultureInfo.InvariantCulture)
        cadena += ", Desc_Unid = " & Convert.ToString(linea.Cells("Desc_Unid").Value, System.Globalization.CultureInfo.InvariantCulture)
        cadena += ", Importe = " & Convert.ToString(linea.Cells("Importe").Value, System.Globalization.CultureInfo.InvariantCulture)
        cadena += ", Id_Producto = " & linea.Cells("Id_producto").Value

        ' Cell 12 is read as a boolean and selects the text 'Si' or 'No' for Pagado.
        If linea.Cells(12).Value = True Then
            cadena += ", Pagado = 'Si'"
        Else
            cadena += ", Pagado = 'No'"
        End If

        ' An empty cell 9 writes NULL. Any other value goes into the SQL unquoted.
        If linea.Cells(9).Value = "" Then
            cadena += ",Serie_Id_Serie = NULL "
        Else
            cadena += ",Serie_Id_Serie = " & linea.Cells(9).Value
        End If

        If linea.Cells(10).Value = "" Then
            cadena += ",Serie_Id_Protocolo = NULL "
        Else
            cadena += ",Serie_Id_Protocolo = " & linea.Cells(10).Value
        End If


        cadena += ",Articulos_Series = '" & Replace(Convert.ToString(linea.Cells("Articulos_Series").Value), "'", "''") & "'"

        cadena += ",Iva = " & linea.Cells("Iva").Value
        cadena += ",Observaciones = '" & Replace(Convert.ToString(linea.Cells("Observaciones").Value), "'", "''") & "'"
        cadena += ", Fecha_Cobro = '" & TextoLiteral(linea.Cells("Fecha_Cobro").Value) & "'"

        cadena += ", Numero_Empleado = " & linea.Cells("Numero_Empleado").Value
        cadena += ", Numero_Empleado_Maquina = " & linea.Cells("Numero_Empleado_Maquina").Value
        cadena += ", Numero_Cliente = " & linea.Cells("Numero_Cliente").Value
        cadena += ", Fecha = '" & TextoLiteral(linea.Cells("Fecha").Value) & "'"
        cadena += ", Productos_stock = " & linea.Cells("Productos_stock").Value
        cadena += ", Pendiente = '" & TextoLiteral(linea.Cells("Pendiente").Value) & "'"
        cadena += ", Vale = '" & TextoLiteral(linea.Cells("Vale").Value) & "'"


        ' The WHERE clause limits the update to the current IdVenta and to the line id held in
        ' cell 8.
        cadena += " WHERE (Pedidos_tmp.IdVentas=" & IdVenta & ") AND (Pedidos_tmp.Id_Linea = " & linea.Cells(8).Value & ")"
        ' A pending line goes to Insert_BD_Local, and the method returns before the update call.
        If dejar_pend Then
            cn.Insert_BD_Local("Pedidos_tmp", cadena, _operatorName, _includeDetails, "")
            ' The incident detail joins the SQL text, the product id, the user number and the
            ' customer number.
            If Me.VentaYaCerrada(cn, Billing.GlobalState.MaxRecords, IdVenta, False) Then
                cn.GenerarIncidencia("Caja", "ALERTA: Actualizacion Detalle Venta Abierta. Id:" & IdVenta, "", "", "Pedido", 0, String.Concat({cadena, linea.Cells("Id_producto").Value, "Numero_Empleado: ", Utilidades.Utilidades.NumeroUsuario, "Numero_Cliente: ", Utilidades.Utilidades.NumeroCliente}))
            End If
            Exit Sub
        End If

        ' The boolean argument is True when the Pagado cell holds anything other than "No".
        cn.Update_BD_Local("Pedidos_tmp", cadena, _operatorName, _includeDetails, "", linea.Cells("Pagado").Value <> "No", "", "", "", linea.Cells(8).Value)
        If Me.VentaYaCerrada(cn, Billing.GlobalState.MaxRecords, IdVenta, False) Then
            cn.GenerarIncidencia("Caja", "ALERTA: Actualizacion Detalle Venta Abierta. Id:" & IdVenta, "", "", "Pedido", 0, String.Concat({cadena, linea.Cells("Id_producto").Value, "Numero_Empleado: ", Utilidades.Utilidades.NumeroUsuario, "Numero_Cliente: ", Utilidades.Utilidades.NumeroCliente}))
        End If
    End Sub

    ''' <summary>
    ''' Concatenating with "" turns Nothing into empty text, and single quotes are doubled, so
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function TextoLiteral(ByVal valor As Object) As String
        Return Replace("" & valor, "'", "''")
    End Function

End Class
End Namespace
