' Collects the rows that a report uses to print a budget or a sale document. The method reads the
' sale lines into DatosListados objects and sums the amount, tax and base totals. It then reads
' one joined header row and copies those totals, the header labels, the lot details and the
' document numbering onto every line. A second query of the _asiento table fills the subreport
' list. For non-budget sales it also adds observations about payments and the pending balance and,
' when TicketBai is on, an identifier and a saved QR image. The class-level flag esPresupuesto and
' NumeroVentaImprimir decide which tables and rows are read, and the results leave through
' listaResultado, listaSubInforme and listaObservaciones.
Imports System.ServiceModel
Imports System.Text
Imports ThoughtWorks.QRCode.Codec
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net.Http
Imports Newtonsoft.Json


Partial Public Class GenerarListado

    ''' <summary>
    ''' Fills listaResultado and listaSubInforme for the sale in NumeroVentaImprimir, and adds rows
    ''' to listaObservaciones. It runs in a fixed order: lines, then header, then subreport, then
    ''' payments, then TicketBai, then translations. The header step needs the totals that the line
    ''' loop has summed, and the payment step reads those totals back from the first line.
    ''' </summary>
    Sub CrearListadoPresupuesto()
        Dim TextoCodigo1 = Codigo1
        Dim esDevolucion = False
        Dim esFacturaAnterior = False
        Dim listaVentaProductos As New List(Of DatosListados)
        Dim TextoFacturaAnterior = ""
        ' Holds the number of the linked earlier invoice or repair part, taken from the header.
        ' When it is nonzero at the end, TieneIRPF is set.
        Dim idfactura = 0.0
        Dim Importe = 0.0
        ' Adds up Importe plus Impuesto for each line. For a ticket-type sale the header's
        ' Numerico7 is subtracted from it later.
        Dim BaseImponibleTotal = 0.0
        Dim TotalImpuesto = 0.0
        Dim FechaVenta As Date = Date.Now
        Dim FechaSistema = FechaVenta
        Dim TextoFacturaBD = ""
        Dim DIRECCION_FISCAL_CLIENTE = ""
        ' Only turned on for budgets. When true and no lot row is found, Texto10 and Texto12 to
        ' Texto15 are read from the delivery-comment columns instead of the size and space
        ' comments.
        Dim IncluirFechaEntregaComoComentario = False
        Dim TextoTablaPrincipal = Well_tablaPrincipal
        Dim TextoTablaLineas = Well_tablaLineas
        ' Budgets read the Well tables and every other document reads the WellTicket tables. Every
        ' table name in the queries below is built from these two strings.
        If Not esPresupuesto Then
            TextoTablaPrincipal = WellTicket_tablaPrincipal
            TextoTablaLineas = WellTicket_tablaLineas
        End If
        If esPresupuesto Then
            IncluirFechaEntregaComoComentario = UsarDatosEnvio()
        End If
        Dim TextoCliente = "Cliente"
        If UCase(TituloCliente) = "EMPRESA" Then TextoCliente = "Empresa"
        Dim IdFacturaAnterior As Long = -1
        ' Decides whether the sale counts as a ticket. That choice changes how line amounts and
        ' totals treat Numerico7, the label written to Texto31, and which columns the subreport
        ' query selects.
        esFacturaAnteriorEsTicket = esVentaConTipoComprobante(TextoTablaPrincipal, NumeroVentaImprimir)
        ' The subquery takes Numerico5 from the matching _asiento row that has the same
        ' NumeroVenta and id, and returns it under the name Facturasanteriores.
        Dim sql = "Select " + TextoTablaLineas + ".*
,(Select " + TextoTablaLineas + "_asiento.Numerico5 from " + TextoTablaLineas + "_asiento where " + TextoTablaLineas + "_asiento.NumeroVenta=" + TextoTablaLineas + ".NumeroVenta AND " + TextoTablaLineas + ".id=" + TextoTablaLineas + "_asiento.id) as Facturasanteriores
from " + TextoTablaLineas + " "
        If Not esPresupuesto Then
            ' For non-budget documents, the inner join keeps only the lines of a sale that has a
            ' _roturaStock row with IDFacturaoriginal above zero.
            sql = sql + " INNER JOIN " + TextoTablaLineas + "_roturaStock On " + TextoTablaLineas + "_roturaStock.NumeroVenta=" + TextoTablaLineas + ".NumeroVenta AND " + TextoTablaLineas + "_roturaStock.IDFacturaoriginal>0"
        End If
        ' IdFacturaAnterior is set to -1 above, so here the filter uses NumeroVenta. An id filter
        ' is used only when that variable holds a positive value.
        If IdFacturaAnterior > 0 Then
            sql = sql + " Where " + TextoTablaLineas + ".id=" + TextoTablaLineas + ".id AND Numerico5>0 AND id=" & IdFacturaAnterior
        Else
            sql = sql + " Where " + TextoTablaLineas + ".id=" + TextoTablaLineas + ".id AND Numerico5>0 AND NumeroVenta=" & NumeroVentaImprimir
        End If
        Dim tablaResultado As OleDb.OleDbDataReader = Conexion.ConsultaBD(sql)
        While tablaResultado.Read
            Dim lineaDatos As New DatosListados
            lineaDatos.Numerico1 = NumeroVentaImprimir
            lineaDatos.Texto18 = tablaResultado("CodigoProducto")
            lineaDatos.Texto19 = tablaResultado("texto")
            ' Once a line's text contains DEVOLUCION, the flag stays true for the rest of the
            ' sale. The test is case-sensitive, unlike the RECTIFICA test below, which upper-cases
            ' the text first.
            If Not esDevolucion Then
                If tablaResultado("texto").ToString.Contains("DEVOLUCION") Then
                    esDevolucion = True
                End If
            End If
            If Not esFacturaAnterior Then
                If UCase(tablaResultado("texto")).ToString.Contains("RECTIFICA") Then
                    esFacturaAnterior = True
                End If
            End If
            lineaDatos.Numerico2 = tablaResultado("Cantidad")
            lineaDatos.Numerico3 = tablaResultado("Precio")
            lineaDatos.Numerico4 = tablaResultado("Impuesto")
            lineaDatos.Numerico5 = tablaResultado("Descuento")
            lineaDatos.Numerico6 = tablaResultado("Importe")
            ' When the sale is not a ticket, the line amount shown also includes the line's
            ' Numerico7. Example: Importe 100 and Numerico7 5 give a printed amount of 105. The
            ' running totals below still use only Importe.
            If Not esFacturaAnteriorEsTicket Then
                lineaDatos.Numerico6 = tablaResultado("Importe") + tablaResultado("Numerico7")
            End If
            lineaDatos.Texto30 = ""
            ' Only invoices show lot or serial data. If a line has both a lot number and a serial
            ' number, the serial text replaces the lot text, because the serial check is made
            ' second.
            If Not esPresupuesto Then
                If Not IsDBNull(tablaResultado("NumeroLote")) Then
                    lineaDatos.Texto30 = "Lote: " & tablaResultado("NUMEROLOTE")
                    If Not IsDBNull(tablaResultado("FechaCaducidad")) Then
                        lineaDatos.Texto30 = lineaDatos.Texto30 & " - " & tablaResultado("FECHACADUCIDAD")
                    End If
                End If
                If Not IsDBNull(tablaResultado("NumeroSerie")) Then
                    lineaDatos.Texto30 = "N/S: " & tablaResultado("NumeroSerie")
                    If Not IsDBNull(tablaResultado("Garantia")) Then
                        lineaDatos.Texto30 = lineaDatos.Texto30 & " - " & tablaResultado("GARANTIA")
                    End If
                End If
            End If
            ' Example for one line with Importe 100 and Impuesto 18: Importe grows by 100,
            ' BaseImponibleTotal by 118 and TotalImpuesto by 18.
            Importe = Importe + tablaResultado("Importe")
            BaseImponibleTotal = BaseImponibleTotal + (tablaResultado("Importe") + tablaResultado("Impuesto"))
            TotalImpuesto = TotalImpuesto + tablaResultado("Impuesto")
            listaVentaProductos.Add(lineaDatos)
        End While
        tablaResultado.Close()
        ' The logo path falls back to the DocumentosUsuario folder. It becomes the full file path
        ' only when RutaLogo names a file that exists inside that folder.
        Dim rutaLogoDocumento = Application.StartupPath + "\DocumentosUsuario"
        If IsDBNull(RutaLogo) Or RutaLogo.Length > 0 Then
            If File.Exists(Application.StartupPath + "\DocumentosUsuario\" + RutaLogo) Then
                rutaLogoDocumento = Application.StartupPath + "\DocumentosUsuario\" + RutaLogo
            End If
        End If
        ' Fetches the single header row of the sale, joined with the client, the client's site,
        ' lots, products, observations, TicketBai, letter settings and supplier orders. Only
        ' budgets select DatosEnvio, and only non-budget documents select FacturaBD.
        sql = "SELECT " + TextoTablaPrincipal + ".*," + TextoTablaPrincipal + ".texto15," + TextoTablaPrincipal + ".texto22," + TextoTablaPrincipal + ".Comentario1," + TextoTablaPrincipal + ".Comentario2," + TextoTablaPrincipal + ".Comentario3," + TextoTablaPrincipal + ".comentario45," + TextoTablaPrincipal + ".numerolote," &
            IIf(esPresupuesto, TextoTablaPrincipal + ".DatosEnvio", "") &
            IIf(Not esPresupuesto, TextoTablaPrincipal + ".FacturaBD", "") &
            " FROM " & TextoTablaPrincipal &
            " LEFT JOIN clientes" &
            " ON clientes.ID=CodigoCliente" &
            " LEFT JOIN sede" &
            " ON sede.id=clientes.sede" &
            " LEFT JOIN LoteFactura" &
            " ON LoteFactura.NumeroVentaI=NumeroVenta" &
            " LEFT JOIN ConfiguracionClase_productosLotes ccpl" &
            " ON LoteFactura.IDlote=ccpl.ID" &
            " LEFT JOIN ConfiguracionClase_productos ccp" &
            " ON ccp.CodigoProducto=LoteFactura.CodigoProducto" &
            " LEFT JOIN Observaciones" &
            " ON Observaciones.id=ID" &
            " LEFT JOIN TicketBai" &
            " ON TicketBai.NumeroVenta=NumeroVenta" &
            " LEFT JOIN personalizacionCartas" &
            " ON personalizacionCartas.EtiquetaCampo=NumeroVenta" &
            " LEFT JOIN ConfiguracionClase_productosPedidosProveedor ccppp" &
            " ON ccppp.IDPEDIDO=IDPedidoProveedor" &
            " AND ccppp.CODIGOPRODUCTO=ccp.CodigoProducto" &
            " Where " & TextoTablaPrincipal & ".NumeroVenta>0 and " & TextoTablaPrincipal & ".CodigoCliente>0 and clientes" & ".id=" & TextoTablaPrincipal & ".CodigoCliente AND NumeroVenta=" & NumeroVentaImprimir
        tablaResultado = Conexion.ConsultaBD(sql)
        ' If no header row matches, for example when CodigoCliente is zero, the lines keep only
        ' the fields set in the first loop. No totals, labels or lot data are added to them.
        If tablaResultado.Read Then
            If Not IsDBNull(tablaResultado("Numerico5")) Then
                If tablaResultado("Numerico5") <> 0 Then
                    TextoFacturaAnterior = "Rectifica factura"
                    idfactura = tablaResultado("Numerico5")
                End If
            End If

            ' This check comes after the Numerico5 check, so a nonzero repair number replaces the
            ' rectified-invoice text and id.
            If Not IsDBNull(tablaResultado("NumericoReparaciones")) Then
                If tablaResultado("NumericoReparaciones") <> 0 Then
                    TextoFacturaAnterior = "Parte Número"
                    idfactura = tablaResultado("NumericoReparaciones")
                End If
            End If

            ' For tickets, the header Numerico7 is taken off both totals, and Importe is rounded
            ' to sDecimalesenBD places with halves rounded away from zero. Example: Importe
            ' 118.255, Numerico7 10, with 2 decimals, gives 108.26.
            If esFacturaAnteriorEsTicket Then
                BaseImponibleTotal = BaseImponibleTotal - tablaResultado("Numerico7")
                Importe = Math.Round(Importe - tablaResultado("Numerico7"), sDecimalesenBD, MidpointRounding.AwayFromZero)
            End If

            ' Every line gets the same sale-wide values, so the report can print the totals and
            ' header data from any single row.
            For Each VentaProducto As DatosListados In listaVentaProductos
                VentaProducto.Texto31 = IIf(esFacturaAnteriorEsTicket, "Presupuestado", "Vendido")
                VentaProducto.Numerico30 = sDecimalesenBD
                VentaProducto.Numerico7 = BaseImponibleTotal
                VentaProducto.Numerico8 = TotalImpuesto
                VentaProducto.Numerico9 = Importe
                VentaProducto.Numerico10 = tablaResultado("Numerico7")
                VentaProducto.Numerico11 = tablaResultado("Numerico5")
                VentaProducto.Texto21 = TextoFacturaAnterior
                VentaProducto.Numerico20 = idfactura
                VentaProducto.Fecha1 = tablaResultado("texto18")
                VentaProducto.Texto20 = texto19
                ' When NumeroLoteAbono is positive, the lot texts come from the first LoteFactura
                ' row in idventas order, but only if ConMostrarLotes is on and such a row exists.
                ' Otherwise they come from the header row itself. When it is not positive, Texto8
                ' is set to "-" and the other lot fields are cleared.
                If tablaResultado("NumeroLoteAbono") > 0 Then
                    Dim nombre = ""
                    Dim Codigo = ""
                    Dim DescVenta = ""
                    Dim NombreProducto = ""
                    Dim TextoLote = ""
                    Dim DescVenta2 = ""
                    Dim texto_15 = ""
                    Dim Texto48 = ""
                    Dim Texto51 = ""
                    Dim datosencontrados = False
                    If ConMostrarLotes Then
                        ' Only the first row is read, so when a sale has several lots, the one
                        ' with the lowest idventas fills the lot fields.
                        Dim consultaLotes = "SELECT ccpl.NUMEROLOTE numerolote,comentarioTamaño,comentarioEspacio3,comentarioEspacio4,texto15,texto22,Comentario2,Comentario3,comentario45 from LoteFactura INNER JOIN ConfiguracionClase_productosLotes ccpl on LoteFactura.IDlote=ccpl.ID where LoteFactura.NumeroVentaI=" & NumeroVentaImprimir & " order by LoteFactura.idventas"
                        Dim tablaResultado2 As OleDb.OleDbDataReader = Conexion.ConsultaBD(consultaLotes)
                        If tablaResultado2.Read Then
                            nombre = IIf(IsDBNull(tablaResultado2("numerolote")), "", tablaResultado2("numerolote"))
                            Codigo = IIf(IsDBNull(tablaResultado2("comentarioTamaño")), "", tablaResultado2("comentarioTamaño"))
                            DescVenta = IIf(IsDBNull(tablaResultado2("comentarioEspacio3")), "", tablaResultado2("comentarioEspacio3"))
                            NombreProducto = IIf(IsDBNull(tablaResultado2("comentarioEspacio4")), "", tablaResultado2("comentarioEspacio4"))
                            TextoLote = IIf(IsDBNull(tablaResultado2("texto15")), "", tablaResultado2("texto15"))
                            DescVenta2 = IIf(IsDBNull(tablaResultado2("texto22")), "", tablaResultado2("texto22"))
                            texto_15 = IIf(IsDBNull(tablaResultado2("Comentario3")), "", tablaResultado2("Comentario3"))
                            Texto48 = IIf(IsDBNull(tablaResultado2("Comentario2")), "", tablaResultado2("Comentario2"))
                            Texto51 = IIf(IsDBNull(tablaResultado2("comentario45")), "", tablaResultado2("comentario45"))
                            datosencontrados = True
                        End If
                        tablaResultado2.Close()
                    End If
                    If datosencontrados Then
                        VentaProducto.Texto8 = nombre
                        VentaProducto.Texto9 = TextoLote
                        VentaProducto.Texto10 = Codigo
                        VentaProducto.Texto11 = DescVenta2
                        VentaProducto.Texto12 = Texto48
                        VentaProducto.Texto13 = texto_15
                        VentaProducto.Texto14 = DescVenta
                        VentaProducto.Texto15 = NombreProducto
                        VentaProducto.Texto45 = Texto51
                    Else
                        VentaProducto.Texto8 = IIf(IsDBNull(tablaResultado("numerolote")), "", tablaResultado("numerolote"))
                        VentaProducto.Texto9 = IIf(IsDBNull(tablaResultado("texto15")), "", tablaResultado("texto15"))
                        VentaProducto.Texto11 = IIf(IsDBNull(tablaResultado("texto22")), "", tablaResultado("texto22"))
                        If esPresupuesto And IncluirFechaEntregaComoComentario Then
                            VentaProducto.Texto10 = IIf(IsDBNull(tablaResultado("comentarioFechaEntrega")), "", tablaResultado("comentarioFechaEntrega"))
                            VentaProducto.Texto12 = IIf(IsDBNull(tablaResultado("comentarioPrecio")), "", tablaResultado("comentarioPrecio"))
                            VentaProducto.Texto13 = IIf(IsDBNull(tablaResultado("comentarioFechas")), "", tablaResultado("comentarioFechas"))
                            VentaProducto.Texto14 = IIf(IsDBNull(tablaResultado("comentario14")), "", tablaResultado("comentario14"))
                            VentaProducto.Texto15 = IIf(IsDBNull(tablaResultado("comentario15")), "", tablaResultado("comentario15"))
                        Else
                            VentaProducto.Texto10 = IIf(IsDBNull(tablaResultado("comentarioTamaño")), "", tablaResultado("comentarioTamaño"))
                            VentaProducto.Texto12 = IIf(IsDBNull(tablaResultado("Comentario2")), "", tablaResultado("Comentario2"))
                            VentaProducto.Texto13 = IIf(IsDBNull(tablaResultado("Comentario3")), "", tablaResultado("Comentario3"))
                            VentaProducto.Texto14 = IIf(IsDBNull(tablaResultado("comentarioEspacio3")), "", tablaResultado("comentarioEspacio3"))
                            VentaProducto.Texto15 = IIf(IsDBNull(tablaResultado("comentarioEspacio4")), "", tablaResultado("comentarioEspacio4"))
                        End If
                        VentaProducto.Texto45 = IIf(IsDBNull(tablaResultado("comentario45")), "", tablaResultado("comentario45"))
                    End If
                Else
                    VentaProducto.Texto8 = "-"
                    VentaProducto.Texto9 = ""
                    VentaProducto.Texto10 = ""
                    VentaProducto.Texto11 = ""
                    VentaProducto.Texto12 = ""
                    VentaProducto.Texto13 = ""
                    VentaProducto.Texto14 = ""
                    VentaProducto.Texto15 = ""
                End If

                VentaProducto.Texto16 = IIf(esPresupuesto, "NumeroSerie", "N/Ref Linea")
                ' Empty label settings become ":" so the report column keeps its width. Labels
                ' that may stay blank get an empty string instead.
                VentaProducto.Texto1 = IIf(TextoCodigo1.Length = 0, ":", TextoCodigo1)
                VentaProducto.Texto2 = IIf(TextoCabecera2.Length = 0, "", TextoCabecera2)
                'Pongo por defecto dos puntos para mantener la columna, asi desbordan menos los textos.
                VentaProducto.Texto7 = IIf(DenominacionProducto.Length = 0, ":", DenominacionProducto)

                VentaProducto.Texto3 = IIf(FechaFactura.Length = 0, ":", FechaFactura)
                VentaProducto.Texto6 = IIf(CodigoCliente.Length = 0, ":", CodigoCliente)
                VentaProducto.Texto4 = IIf(TextoCabecera4.Length = 0, "", TextoCabecera4)
                VentaProducto.Texto5 = IIf(Cantidad.Length = 0, ":", Cantidad)
                VentaProducto.Texto25 = IIf(TituloCliente.Length = 0, "", TituloCliente)
                VentaProducto.Texto26 = IIf(TextoCabecera26.Length = 0, "", TextoCabecera26)
                VentaProducto.Texto27 = IIf(EstadoPagado.Length = 0, "", EstadoPagado)

                VentaProducto.Texto34 = TextoAvisoPositivo
                VentaProducto.Texto35 = rutaLogoDocumento
                VentaProducto.Texto36 = TextoCliente
                ' Builds the document number prefix. It is the optional year of texto18 followed
                ' by "/", then, for invoices, the series and a run of zeros. Str puts a leading
                ' space before a positive number, so 1234 gives length 5, the loop runs from 0 to
                ' 3, and "SERIE/0000" is produced. The sale number itself is not added here.
                VentaProducto.Texto17 = IIf(ConMostrarAnoDocumento, Year(tablaResultado("texto18")) & "/", "")
                If Not esPresupuesto Then
                    VentaProducto.Texto17 = VentaProducto.Texto17 + SerieDocumento
                    If VentaProducto.Texto17.Length > 0 Then
                        VentaProducto.Texto17 = VentaProducto.Texto17 + "/"
                        For contador = 0 To 8 - Str(NumeroVentaImprimir).Length
                            VentaProducto.Texto17 = VentaProducto.Texto17 + "0"
                        Next
                    End If
                End If

                VentaProducto.Texto22 = NombreEmpresa
                VentaProducto.Texto28 = TextoVenta
                VentaProducto.Numerico29 = NumeroSerieFacturas
                VentaProducto.Numerico28 = NumeroFacturaBD

                ' A FacturaBD value of -1 marks the invoice as rectified. That text later adds the
                ' invoice and address observations, unless payment observations were already
                ' added.
                If Not IsDBNull(tablaResultado("FacturaBD")) Then
                    If tablaResultado("FacturaBD") = -1 Then
                        TextoFacturaBD = "Rectificada"
                    End If
                End If
                ' The address is built from Direccion, then Am1 and Am2 each with a "/" in front
                ' when present, then a period and a line break, and finally texto18.
                If Not esPresupuesto Then
                    DIRECCION_FISCAL_CLIENTE = "DIRECCION FISCAL EMISOR: " & IIf(IsDBNull(tablaResultado("Direccion")), "", tablaResultado("Direccion"))
                    DIRECCION_FISCAL_CLIENTE = DIRECCION_FISCAL_CLIENTE & IIf(IsDBNull(tablaResultado("Am1")), "", "/" & tablaResultado("Am1"))
                    DIRECCION_FISCAL_CLIENTE = DIRECCION_FISCAL_CLIENTE & IIf(IsDBNull(tablaResultado("Am2")), "", "/" & tablaResultado("Am2"))
                    DIRECCION_FISCAL_CLIENTE = DIRECCION_FISCAL_CLIENTE + "." + vbCrLf
                    DIRECCION_FISCAL_CLIENTE = DIRECCION_FISCAL_CLIENTE & IIf(IsDBNull(tablaResultado("texto18")), tablaResultado("texto18"), tablaResultado("texto18"))
                End If
                ' For budgets that have delivery data, the company name printed on every line gets
                ' the delivery details added after " - ".
                If esPresupuesto AndAlso Not IsDBNull(tablaResultado("DatosEnvio")) Then
                    VentaProducto.Texto22 = VentaProducto.Texto22 & " - " & tablaResultado("DatosEnvio")
                End If
                If matriz_memo.Length > 0 Then
                    VentaProducto.Memo1 = matriz_memo
                End If
            Next
        End If
        ' Subreport rows come from the _asiento table in alfab order. Non-ticket sales also select
        ' NumeroLineaPadre and idModuloFactura, but only the line number, product code, Numerico2
        ' and Numerico3 are copied.
        Dim listadoSubInforme As New List(Of DatosListados)
        If IdFacturaAnterior > 0 Then
            If Not esFacturaAnteriorEsTicket Then
                sql = "SELECT Numerolinea,CodigoProducto,texto,Numerico2,Numerico3,Numerico4,Numerico6,Numerico5,NumeroLineaPadre,idModuloFactura FROM " + TextoTablaLineas + "_asiento WHERE ID<" & IdFacturaAnterior
            Else
                sql = "SELECT Numerolinea,CodigoProducto,texto,Numerico2,Numerico3,Numerico4,Numerico6,Numerico5 FROM " + TextoTablaLineas + "_asiento WHERE ID<" & IdFacturaAnterior
            End If
        Else
            If Not esFacturaAnteriorEsTicket Then
                sql = "SELECT Numerolinea,CodigoProducto,texto,Numerico2,Numerico3,Numerico4,Numerico6,Numerico5,NumeroLineaPadre,idModuloFactura FROM " + TextoTablaLineas + "_asiento WHERE NumeroVenta=" & NumeroVentaImprimir
            Else
                sql = "SELECT Numerolinea,CodigoProducto,texto,Numerico2,Numerico3,Numerico4,Numerico6,Numerico5 FROM " + TextoTablaLineas + "_asiento WHERE NumeroVenta=" & NumeroVentaImprimir
            End If
        End If
        sql = sql + " order by alfab"
        tablaResultado = Conexion.ConsultaBD(sql)
        While tablaResultado.Read
            Dim lineaDatos As New DatosListados
            lineaDatos.Numerico1 = tablaResultado("Numerolinea")
            lineaDatos.Numerico2 = tablaResultado("Codigoproducto")
            lineaDatos.Numerico3 = tablaResultado("Numerico2")
            lineaDatos.Numerico4 = tablaResultado("Numerico3")
            lineaDatos.Texto34 = TextoAvisoPositivo
            lineaDatos.Numerico30 = sDecimalesenBD
            listadoSubInforme.Add(lineaDatos)
        End While
        ' The connection is closed here, yet the payment, TicketBai and translation steps below
        ' still query Conexion. Those calls depend on Conexion being able to reopen or keep
        ' working after CerrarConexion.
        CerrarConexion()
        Dim tieneNoPermitidoFacturaAnteriores = False
        ' Only invoices get a payment balance. The balance starts from the first line's total, or
        ' from zero when the sale has no lines.
        If Not esPresupuesto Then
            ' The balance starts from the first line's total, or from zero when the sale has no
            ' lines.
            Dim TotalBaseImponible = If(listaVentaProductos.Count > 0, listaVentaProductos(0).Numerico7, 0)
            Dim hayasiento = False
            ' If personalizacionCartas has any row with Valor '0' for this sale, payments are
            ' skipped and the observations about the invoice and the pending line are suppressed.
            sql = "SELECT Count(*) AS Numerico5 FROM personalizacionCartas WHERE Valor='0' AND EtiquetaCampo=" & NumeroVentaImprimir
            tablaResultado = Conexion.ConsultaBD(sql)
            If tablaResultado.Read Then
                If tablaResultado("Numerico5") = 0 Then
                    hayasiento = True
                Else
                    tieneNoPermitidoFacturaAnteriores = True
                End If
            End If
            tablaResultado.Close()
            If hayasiento Then
                Dim mostrarMarca = True
                ' Ticket sales look up payments with Marca 'False' and other sales with Marca
                ' 'True', because the Boolean is joined into the SQL as its text form.
                If TextoTablaPrincipal = WellTicket_tablaPrincipal Then
                    mostrarMarca = False
                Else
                    mostrarMarca = True
                End If
                sql = "SELECT texto18,ImportePago,FormaPago FROM PagosVenta WHERE NumeroVenta=" & NumeroVentaImprimir & " AND Marca='" & mostrarMarca & "'"
                sql = sql + " order by texto18"
                tablaResultado = Conexion.ConsultaBD(sql)
                tablaResultado.Close()
                Dim tablaPagos = Conexion.ConsultaBD_DataTable(sql)
                If tablaPagos.Rows.Count > 0 Then
                    tieneNoPermitidoFacturaAnteriores = True
                    For Each filaPago As DataRow In tablaPagos.Rows
                        ' Each payment lowers the pending amount and is printed with it. Example:
                        ' a total of 100 with payments of 30 and 50 gives observations showing
                        ' pending amounts of 70 and then 20.
                        TotalBaseImponible = Math.Round(TotalBaseImponible - filaPago("ImportePago"), sDecimalesenBD, MidpointRounding.AwayFromZero)
                        Dim lineaObservacion As New DatosListados
                        lineaObservacion.Texto1 = filaPago("texto18") & " Pago: " & filaPago("ImportePago") & " " & filaPago("FormaPago") & " Pendiente: " & TotalBaseImponible
                        listaObservaciones.Add(lineaObservacion)
                    Next
                End If
                If MuestraPagos Then
                    For Each lineaVenta As DatosListados In listaVentaProductos
                        lineaVenta.Texto16 = "Pagos"
                    Next
                End If
            End If
        End If
        ' When payment observations or a blocking letter setting were found, neither the
        ' rectified-invoice notes nor the pending-line note is added.
        If Not tieneNoPermitidoFacturaAnteriores Then
            If TextoFacturaBD.Length > 0 Then
                Dim lineaObservacion As New DatosListados
                lineaObservacion.Texto1 = "Factura: " + TextoFacturaBD
                listaObservaciones.Add(lineaObservacion)
                lineaObservacion = New DatosListados
                lineaObservacion.Texto1 = "Dirección: " + DIRECCION_FISCAL_CLIENTE
                listaObservaciones.Add(lineaObservacion)
            Else
                ' Numerico11 holds the header's Numerico5, so this note appears only when the sale
                ' has lines and refers to an earlier document.
                If listaVentaProductos.Count > 0 AndAlso Not listaVentaProductos(0).Numerico11 = 0 Then
                    Dim lineaObservacion As New DatosListados
                    lineaObservacion.Texto1 = IIf(esPresupuesto, "NumeroSerie", "N/Ref Linea") & " con importe pendiente"
                    listaObservaciones.Add(lineaObservacion)
                End If
            End If
        End If
        If Not esPresupuesto Then
            If TicketbaiActivado Then
                Dim IdentificadorTBAI = ""
                Dim CadenaQR = ""
                If TicketbaiActivado Then
                    ' Reads the first TicketBai row for the sale. Missing or null values leave the
                    ' identifier and the QR string empty, and then neither is added to the lines.
                    Dim tablaTicketbai As OleDb.OleDbDataReader = Conexion.ConsultaBD("SELECT IdentificadorTBAI,CadenaQR FROM TicketBai WHERE NumeroVenta=" & NumeroVentaImprimir)
                    If tablaTicketbai.Read Then
                        IdentificadorTBAI = IIf(IsDBNull(tablaTicketbai("IdentificadorTBAI")), "", tablaTicketbai("IdentificadorTBAI"))
                        CadenaQR = IIf(IsDBNull(tablaTicketbai("CadenaQR")), "", tablaTicketbai("CadenaQR"))
                    End If
                    tablaTicketbai.Close()
                    If IdentificadorTBAI.Length > 0 Then
                        For Each lineaVenta As DatosListados In listaVentaProductos
                            lineaVenta.Texto32 = IdentificadorTBAI
                        Next
                    End If
                    Dim AltoQR As Single = 30
                    Dim TextoQR = CadenaQR
                    If TextoQR.Length > 0 Then
                        Dim colorQR = Color.FromArgb(255, 255, 255, 255)
                        Dim colorFondo = colorQR.ToArgb
                        colorQR = Color.FromArgb(255, 0, 0, 0)
                        Dim colorFrente = colorQR.ToArgb
                        Dim codificadorQR As New QRCodeEncoder
                        ' Byte mode with version 0 lets the encoder choose the QR size from the
                        ' string length. A scale of 3 sets how many pixels each module takes. The
                        ' colours give black modules on white.
                        codificadorQR.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                        codificadorQR.QRCodeScale = Integer.Parse(3)
                        codificadorQR.QRCodeVersion = 0
                        codificadorQR.QRCodeBackgroundColor = Color.FromArgb(colorFondo)
                        codificadorQR.QRCodeForegroundColor = Color.FromArgb(colorFrente)
                        ' Any encoding or save error is shown to the user. Texto33 then stays unset,
                        ' and the document prints without the QR image.
                        Try
                            Using imagenQR As Image = codificadorQR.Encode(TextoQR, Encoding.UTF8)
                                AltoQR = imagenQR.Height
                                ' The image is written to one fixed file under the application
                                ' folder, so each print overwrites the QR of the document printed
                                ' before it.
                                imagenQR.Save(Application.StartupPath + "\QRTicketbai.png", ImageFormat.Png)
                            End Using
                            For Each lineaVenta As DatosListados In listaVentaProductos
                                lineaVenta.Texto33 = Application.StartupPath + "\QRTicketbai.png"
                            Next
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End If
        ' Every line receives the translated report captions. These run after all the other steps,
        ' so Texto31, Texto45, Texto48 and Texto51 end up holding the translations and not the
        ' values set earlier.
        For Each l As DatosListados In listaVentaProductos
            l.Texto48 = traducirTexto(Conexion, "{ImprimirTextosModificador}")
            l.Texto51 = traducirTexto(Conexion, "{TituloEnvase}")
            l.Texto29 = traducirTexto(Conexion, "{NotaCreditoRef}")
            l.Texto31 = traducirTexto(Conexion, "Vendido")
            l.Texto52 = traducirTexto(Conexion, "{TituloNumSerieAbonoLinea}")

            l.Texto53 = traducirTexto(Conexion, "{TituloHojaAbonoLinea}")
            l.Texto45 = traducirTexto(Conexion, "{TituloTamañoAbonoLinea}")

            l.Texto44 = traducirTexto(Conexion, "{IdentificadorPersonalLoteAbono}")
            l.Texto47 = traducirTexto(Conexion, "Odometro")
            l.Texto46 = traducirTexto(Conexion, "{NumeroLotePicos}")

            l.Texto37 = traducirTexto(Conexion, "{TituloCantidadAbonoLinea}")
            l.Texto38 = traducirTexto(Conexion, "{TituloPrecioAbonoLinea}")
            l.Texto39 = traducirTexto(Conexion, "{TituloRentaAbonoLinea}")

            l.Texto40 = traducirTexto(Conexion, "{ImporteAbonoLinea}")
            l.Texto43 = traducirTexto(Conexion, "{AbonoLinea}")
            l.Texto41 = traducirTexto(Conexion, "{NumeroDeVentaAbonoLinea}")
            l.Texto42 = traducirTexto(Conexion, "{NumeroDeLoteAbonoLinea}")
            l.Texto50 = traducirTexto(Conexion, "NumVenta")
        Next
        ' The results are handed over through class fields and not through a return value, so
        ' callers read listaResultado and listaSubInforme once this method returns.
        listaResultado = listaVentaProductos
        listaSubInforme = listadoSubInforme
        If Not idfactura = 0 Then
            TieneIRPF = True
        End If
    End Sub

End Class
