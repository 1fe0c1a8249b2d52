' Re-records the temporary invoice lines of a sale, either all of them or one chosen line. It
' reads each matching Factura_Temp row and inserts a copy, stamped with the current date and time,
' through the connection object. For each row it asks VentaYaCerrada whether the sale is already
' closed. That choice sets the AUTO_ALMACEN_SI or AUTO_ALMACEN_NO flag and, when the sale is
' closed, raises stock-recovery incidents. TRASPASO and ART_ENCARGO items also trigger an
' Empleados update, and Option Compare Text makes those item-type checks case-insensitive.
Option Compare Text

Namespace Caja_Textil
Partial Public Class Venta

    Sub AnularDetalle_Factura_Temp(ByVal bd As Utilidades.ConexionBD, ByVal NumFactura As Long, Optional ByVal codigo As Long = -1, Optional ByVal tipo_item As String = "", Optional ByVal codEmp As Long = -1, Optional ByVal linea As Integer = -1)
        Dim s As String, SQL As String
        Dim WhereNum As String = "SELECT * FROM Factura_Temp WHERE FACTURA = " & NumFactura

        ' The default codigo of -1 selects every line of the invoice. Any value from 0 up adds all
        ' four filters, so the caller must also pass the matching tipo_item, codEmp and linea; for
        ' example, codigo 0 with linea left at -1 matches only LINEA = -1.
        If codigo > -1 Then
            WhereNum = WhereNum & " And CODIGO = " & codigo & " And TIPO_ITEM = '" & Replace(tipo_item, "'", "''") & "' And CODIGO_EMPLEADO = " & codEmp & "  And LINEA = " & linea
        End If

        Dim r As DataTableReader = bd.ConsultaBD_DataTableReader(WhereNum)
        While r.Read
            ' Text columns go through TextoLiteralSQL and are quoted, while numeric columns are
            ' appended bare, in a fixed column order.
            SQL = "('" & TextoLiteralSQL(r("TIPO_DOC"))
            SQL &= "', '" & TextoLiteralSQL(r("SERIE_DOC"))
            SQL &= "', " & r("FACTURA")
            SQL &= ", " & r("LINEA")
            SQL &= ", '" & TextoLiteralSQL(r("CODIGO_EMPLEADO"))
            SQL &= "', '" & TextoLiteralSQL(r("TIPO_ITEM"))
            SQL &= "', '" & TextoLiteralSQL(r("CODIGO"))
            SQL &= "', " & r("RELLENO1")
            SQL &= ", " & r("RELLENO2")
            SQL &= ", " & r("TALLA")
            SQL &= ", " & r("CANTIDAD_VENDIDA")
            SQL &= ", " & r("TIPO_IVA")
            SQL &= ", " & r("BASE")
            SQL &= ", " & r("PORCEN_DTO")
            SQL &= ", " & r("IMPORTE_DTO")
            SQL &= ", '" & TextoLiteralSQL(r("APLICAR_DTO"))
            SQL &= "', " & r("PVP_UNIDAD")
            SQL &= ", " & r("COSTE_UNITARIO")
            SQL &= ", " & r("PRECIO_FINAL")
            SQL &= ", " & r("PORCENTAJE_IVA")
            SQL &= ", " & r("PRECIO_SIN_IVA")
            SQL &= ", " & r("CUOTA_IVA")
            SQL &= ", " & r("TOTAL_TARIFA")
            SQL &= ", " & r("TOTAL_IVA")
            SQL &= ", " & r("TOTAL_SIN_IVA")
            SQL &= ", '" & Now.ToShortDateString
            SQL &= "', '" & Now.ToShortTimeString
            ' A null CUENTA becomes an empty string, and it is passed to Insert_BD_Local as its
            ' own argument rather than placed among the values.
            Dim cu As String = IIf(IsDBNull(r("CUENTA")), "", r("CUENTA"))
            Dim num_incide As Long = 0
            ' This check runs once per row with the same NumFactura, and num_incide starts at 0
            ' before the call and is the number quoted in the incident messages.
            If VentaYaCerrada(bd, NumFactura, num_incide) Then
                SQL &= ", 'AUTO_ALMACEN_SI"
                bd.GenerarIncidencia("RECUPERAR_VENTA_CERRADA", "Se ha recuperado el almacen del número de incidencia: " & num_incide, "", "", "TXA_MONITOR", r("CODIGO"), "Recuperación de almacen por devolución de artículo, incidencia = " & num_incide & ". Dato: " & r("FACTURA") & "-" & r("LINEA"))
                ' Transfers and ordered articles get a second incident whose data text names only
                ' the invoice, not the invoice and line.
                If r("TIPO_ITEM") = "TRASPASO" Or r("TIPO_ITEM") = "ART_ENCARGO" Then
                    bd.GenerarIncidencia("RECUPERAR_VENTA_CERRADA", "Se ha recuperado el almacen del número de incidencia: " & num_incide, "", "", "TXA_MONITOR", r("CODIGO"), "Recuperación de almacen por devolución de artículo, incidencia = " & num_incide & ". Dato: " & r("FACTURA"))
                End If
            Else
                SQL &= ", 'AUTO_ALMACEN_NO"
            End If
            SQL &= "', '" & TextoLiteralSQL(r("TIPO_TARIFA"))
            SQL &= "', " & r("IMPORTE_BASE")
            SQL &= ", " & r("PORCENTAJE_RE")
            SQL &= ", " & r("CUOTA_RE")
            SQL &= ", " & r("RELLENO3")
            SQL &= ", " & r("RELLENO4")
            SQL &= ", " & r("PORCENTAJE_IRPF")
            SQL &= ", " & r("PVP_CON_IVA_UNIDAD")
            SQL &= ", " & r("PRECIO_SIN_DTO")
            SQL &= ", " & r("CUOTA_IRPF")
            SQL &= ", " & r("TOTAL_CON_IVA")

            bd.Insert_BD_Local("Factura_Temp", SQL, cu, False, "")

            ' The Empleados update key is built from UPDATE_Empleados, the item code, CON_ID and
            ' the employee code, so code 15 with employee 3 gives UPDATE_Empleados15CON_ID3.
            If r("TIPO_ITEM") = "ART_ENCARGO" Then
                s = "UPDATE_Empleados"
                Dim SQL_UPD4 = s & r("CODIGO") & "CON_ID" & r("CODIGO_EMPLEADO")
                bd.Update_BD_Local("Empleados", s, "", False, SQL_UPD4, False, "", "", "")
            End If

            ' Transfers send the same Empleados update as ordered articles.
            If r("TIPO_ITEM") = "TRASPASO" Then
                s = "UPDATE_Empleados"
                Dim SQL_UPD4 = s & r("CODIGO") & "CON_ID" & r("CODIGO_EMPLEADO")
                bd.Update_BD_Local("Empleados", s, "", False, SQL_UPD4, False, "", "", "")
            End If

        End While
        r.Close()
    End Sub

    ''' <summary>
    ''' Convert.ToString turns DBNull into an empty string, and each apostrophe is doubled so the
    ''' text can sit inside a quoted SQL literal; for example, D'Or becomes D''Or.
    ''' </summary>
    Private Shared Function TextoLiteralSQL(ByVal valor As Object) As String
        Return Replace(Convert.ToString(valor), "'", "''")
    End Function

End Class
End Namespace
