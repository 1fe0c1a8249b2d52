' Loads the stored detail lines of one sale into a grid and counts the open sales that are
' finalised but unpaid. ObtenerDatosDetalle appends one grid row per DetallesVenta record, marks
' lines that are pending return, and gathers any open pending-pickup comments for the product.
' ObtenerCantidadVentasActivas builds a count query whose filters depend on a global setting and
' on the current user and development.
Imports Utilidades.ConexionBD
Imports System.Data.SqlClient
Imports Utilidades.Validaciones
Imports Utilidades
Imports Utilidades.Redondeo
Imports Utilidades.Conversor
Imports Caja_Textil.Login
Imports System.Drawing
Imports System.Drawing.Printing
Imports LocucionVoz.TextoVoz
Imports Microsoft.VisualBasic.FileIO
Imports BotonAyuda.Ayuda
Imports Visor.VisorSecundario

Namespace Caja_Textil
Partial Public Class Venta

    Private _operatorName As String

#Region "Metodos generales"
    ''' <summary>
    ''' Adds rows to the grid without clearing it, so calling it twice for the same sale duplicates
    ''' the lines.
    ''' </summary>
    Public Sub ObtenerDatosDetalle(bd As Utilidades.ConexionBD, NumVenta As Long, grid As DataGridView)
        Dim Textema = ""
        Dim VentasAplazadas As Long

        Dim sqlDet As String = "SELECT * FROM DetallesVenta WHERE NumVenta = " & NumVenta & ""
        Dim dtreadStockDet As DataTableReader
        dtreadStockDet = bd.ConsultaBD_DataTableReader(sqlDet)
        While dtreadStockDet.Read
            Dim indiceDet As Integer = grid.Rows.Add
            ' The cells are written on the last row of the grid, which is taken to be the row just
            ' added.
            Dim filaDet As Integer = (grid.Rows.Count - 1)

            grid.Rows(filaDet).Cells("IDPro").Value = dtreadStockDet("IDProducto")
            grid.Rows(filaDet).Cells("RefPro").Value = dtreadStockDet("Referencia")
            grid.Rows(filaDet).Cells("DesPro").Value = dtreadStockDet("Descripcion")
            grid.Rows(filaDet).Cells("UnidadMedidadPro").Value = dtreadStockDet("UnidadMedida")
            grid.Rows(filaDet).Cells("CantPro").Value = dtreadStockDet("Cantidad")
            grid.Rows(filaDet).Cells("Estado").Value = dtreadStockDet("Estado")
            grid.Rows(filaDet).Cells("desc").Value = dtreadStockDet("Descuento")
            grid.Rows(filaDet).Cells("CantModificada").Value = dtreadStockDet("Cantidad")
            grid.Rows(filaDet).Cells("NumVenta").Value = NumVenta
            grid.Rows(filaDet).Cells("IVA").Value = dtreadStockDet("Iva")
            grid.Rows(filaDet).Cells("DescApl").Value = dtreadStockDet("DescApl")
            grid.Rows(filaDet).Cells("UsuarioDescuento").Value = dtreadStockDet("UsuarioDescuento")
            grid.Rows(filaDet).Cells("CostePro").Value = dtreadStockDet("Coste")
            grid.Rows(filaDet).Cells("codBarrasPro").Value = dtreadStockDet("codBarras")
            grid.Rows(filaDet).Cells("ImportePro").Value = dtreadStockDet("Importe")
            ' Textema stays empty, so this cell is blank unless a comment is found further down.
            grid.Rows(filaDet).Cells("Comentario").Value = Textema
            grid.Rows(filaDet).Cells("Sync").Value = dtreadStockDet("Sync")
            grid.Rows(filaDet).Cells("Importe_sin_dto").Value = dtreadStockDet("Importe_sin_dto")
            grid.Rows(filaDet).Cells("UserId").Value = dtreadStockDet("UserId")
            grid.Rows(filaDet).Cells("TipoProductoID").Value = dtreadStockDet("TipoProductoID")
            ' VentasAplazadas is never assigned here, so this cell always gets the Long default of
            ' 0.
            grid.Rows(filaDet).Cells("VentasAplazadasID").Value = VentasAplazadas
            grid.Rows(filaDet).Cells("precio_editado").Value = _operatorName
            grid.Rows(filaDet).Cells("Pack").Value = dtreadStockDet("Pack")
            grid.Rows(filaDet).Cells("ProductoPackID").Value = dtreadStockDet("ProductoPackID")
            grid.Rows(filaDet).Cells("UnidadCajaPro").Value = dtreadStockDet("UnidadCaja")
            grid.Rows(filaDet).Cells("MetrajePro").Value = dtreadStockDet("Metraje")
            grid.Rows(filaDet).Cells("MetrosCuadradosPro").Value = dtreadStockDet("MetrosCuadrados")

            ' A line flagged for return shows "Eliminar", or "ELIMINAR TALLAR" when its state is
            ' TALLAR. Any other line takes its value from CapitalActivos with the line number and
            ' product ID.
            If dtreadStockDet("Pendiente_devolucion") = 1 Then
                grid.Rows(filaDet).Cells("Pendiente").Value = "Eliminar"

                If dtreadStockDet("Estado") = "TALLAR" Then
                    grid.Rows(filaDet).Cells("Pendiente").Value = "ELIMINAR TALLAR"
                End If
            Else
                grid.Rows(filaDet).Cells("Pendiente").Value = CapitalActivos(bd, dtreadStockDet("NumLinea"), dtreadStockDet("IDProducto"))
            End If

            grid.Rows(filaDet).Cells("IVAclave").Value = dtreadStockDet("IVA")
            ' A NULL row discount becomes the string "0" in both discount cells, and the same
            ' applies to the cancelling user below.
            grid.Rows(filaDet).Cells("descFilaROJO").Value = If(IsDBNull(dtreadStockDet("DescuentoFila")), "0", dtreadStockDet("DescuentoFila"))
            grid.Rows(filaDet).Cells("descFila").Value = If(IsDBNull(dtreadStockDet("DescuentoFila")), "0", dtreadStockDet("DescuentoFila"))
            grid.Rows(filaDet).Cells("cancelado_usuario").Value = If(IsDBNull(dtreadStockDet("UsuarioDevolucion")), "0", dtreadStockDet("UsuarioDevolucion"))

            ' This reads back the Estado cell set above, so TALLAR lines are marked in the "deta"
            ' column as well.
            If grid.Rows(filaDet).Cells("Estado").Value = "TALLAR" Then
                grid.Rows(filaDet).Cells("deta").Value = "TALLAR"
            End If


            Dim TecladoText As String = ""
            ' Single quotes in the product ID are doubled before it is embedded. Comments whose
            ' Devuelto is NULL or not 'True' are kept.
            Dim sqlComentario As String = "SELECT TecladoText, Fecha FROM ComentariosPendienteRecoger WHERE NumVenta = " & NumVenta & " AND IDProducto = '" & Replace(dtreadStockDet("IDProducto").ToString(), "'", "''") & "' AND (Devuelto <> 'True' OR Devuelto Is NULL)"
            Dim dtreadComentario As DataTableReader
            dtreadComentario = bd.ConsultaBD_DataTableReader(sqlComentario)
            While dtreadComentario.Read
                ' Each comment is appended with no separator, followed by a space and the first 16
                ' characters of its date.
                TecladoText &= CStr(dtreadComentario("TecladoText")) & " " & Mid(CStr(dtreadComentario("Fecha")), 1, 16)
                ' The first six characters are cut from the whole accumulated text on every pass,
                ' not just once. For example, a 10-character text keeps its last 4 characters, and
                ' a second comment cuts six more from the front of the combined text.
                If TecladoText.Length > 6 Then
                    TecladoText = Mid(TecladoText, 7, TecladoText.Length - 6)
                End If
                grid.Rows(filaDet).Cells("Comentario").Value = TecladoText

            End While

        End While
        dtreadStockDet.Close()

    End Sub

    'Función que devuelve la cantidad de ventas no cerradas de la tienda que las llama.
    Public Function ObtenerCantidadVentasActivas(bd As Utilidades.ConexionBD) As Integer
        Dim CantidadVentas As Integer = 0
        Dim sqlCantidad As String = "SELECT Count(*) As Cantidad FROM venta WHERE Cerrado IS NULL"
        ' When the global setting is True, open sales from all users and developments are counted.
        ' Otherwise the count is limited to the current usuario and Desarrollo, with quotes
        ' doubled.
        If GLOBAL_INI_AnalizarVentasTodasTiendas = True Then
            ' Rows whose Devuelto or Abono is NULL do not satisfy NOT ... = 'True' in SQL, so they
            ' are not counted.
            sqlCantidad &= " AND NOT Devuelto = 'True' AND NOT Abono = 'True' AND primerEstado='FINALIZAR' AND (Pagado IS NULL OR Pagado = 0)"
        Else
            sqlCantidad &= " AND NOT Devuelto = 'True' AND NOT Abono = 'True' AND primerEstado='FINALIZAR' AND (Pagado IS NULL OR Pagado = 0) AND usuarioID = '" & Replace(usuario, "'", "''") & "' AND Desarrollo = '" & Replace(Desarrollo, "'", "''") & "'"
        End If
        Dim dtreadCant As DataTableReader
        dtreadCant = bd.ConsultaBD_DataTableReader(sqlCantidad)
        ' If no row is read, the function returns 0.
        If (dtreadCant.Read) Then
            CantidadVentas = dtreadCant("Cantidad")
        End If
        dtreadCant.Close()
        ObtenerCantidadVentasActivas = CantidadVentas
    End Function

#End Region

End Class
End Namespace
