' Sends VeriFactu records automatically for one invoice number, with one entry point for invoicing
' and one for the point of sale. EnvioAutomaticoVeriFactu_Facturacion uses the ..._F sender
' classes and EnvioAutomaticoVeriFactu_tpv uses the ..._T classes. Each entry point picks a block
' from the tipo text and the esBoleta flag, and calls Principal.bd.Update_BD_Local on the facturas
' row that matches numero and a tipofac code. It then reads the matching rows, builds a sender
' object from their columns and calls its Enviar. For rectifying invoices, esAbono reads the
' rectified invoice's row to choose between the Abono and Modificacion senders.
Imports ThoughtWorks.QRCode.Codec
Imports Npgsql
Imports System.Xml.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.XPath
Imports System.ServiceModel
Imports FirmaXadesNet
Imports System.Security.Cryptography.Xml
Imports System.Drawing.Imaging

Partial Public Class frmConsultaFacturasVF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the exact tipo values "FACTURAS", "RECTIFICATIVAS" and "ANULADAS" are handled, each
    ''' with separate blocks for esBoleta False and True. Any other tipo leaves the method without
    ''' doing anything. The blocks' conditions exclude one another, so at most one block runs per
    ''' call. The tipofac codes used are 1 for an invoice, 2 for a boleta, 3 for a rectifying
    ''' invoice and 4 for a rectifying boleta.
    ''' </summary>
    Public Sub EnvioAutomaticoVeriFactu_Facturacion(ByVal numero As Long, ByVal tipo As String, ByVal esBoleta As Boolean)
        Dim select_1 As String
        Dim dtr As DataTableReader

        'ENVIO AUTOMATICO FACTURAS VERIFACTU
        '---------------------------------------------------------------------------------------------
        '---------------------------------------------------------------------------------------------
        '--------- ENVIO AUTOMATICO DE FACTURAS ------------
        If tipo = "FACTURAS" And esBoleta = False Then
            Dim update As String = ""
            update = "UPDATE facturas SET "
            ' In this block esBoleta is False, so IIf always yields 1. For numero 57 the filter
            ' reads "numero=57 AND tipofac=1".
            Dim whereupdate As String = "numero=" & numero & " AND tipofac=" & IIf(esBoleta = False, 1, 2)
            Principal.bd.Update_BD_Local("facturas", update, "", False, whereupdate, False, "", "", "", -1)
            '--------- FIN ENVIO AUTOMATICO DE FACTURAS ------------
            '--------- ENVIO AUTOMATICO DE FACTURAS ------------
            select_1 = "SELECT * FROM facturas WHERE numero=" & numero & " LIMIT 1"
            dtr = Principal.bd.ConsultaBD_DataTableReader(select_1)
            Do While dtr.Read
                ' A row with a null identifier is skipped without any notice. The third
                ' constructor argument is False here and True in the boleta block below.
                If IsDBNull(dtr(DatosFactura.Identificador)) = False Then
                    Dim envio As New EnviarFacturaVF_F(Principal.bd, dtr(DatosFactura.Identificador), False)
                    envio.Enviar()
                    ' When the sender sets ErrorServidor, the method returns at once. The boleta
                    ' block below does not check this flag.
                    If envio.ErrorServidor = True Then Exit Sub
                End If
            Loop
            dtr.Close()
            '--------- FIN ENVIO AUTOMATICO DE FACTURAS ------------
        End If
        If tipo = "FACTURAS" And esBoleta = True Then
            Dim update As String = ""
            update = "UPDATE facturas SET "
            ' Here esBoleta is True, so IIf yields 2 and the filter targets the boleta row.
            Dim whereupdate As String = "numero=" & numero & " AND tipofac=" & IIf(esBoleta = False, 1, 2)
            Principal.bd.Update_BD_Local("facturas", update, "", False, whereupdate, False, "", "", "", -1)
            '--------- FIN ENVIO AUTOMATICO DE FACTURAS ------------
            '--------- ENVIO AUTOMATICO DE FACTURAS ------------
            select_1 = "SELECT * FROM facturas WHERE numero=" & numero & " AND tipofac=2" & " LIMIT 1"
            dtr = Principal.bd.ConsultaBD_DataTableReader(select_1)
            Do While dtr.Read
                If IsDBNull(dtr(DatosFactura.Identificador)) = False Then
                    Dim envio As New EnviarFacturaVF_F(Principal.bd, dtr(DatosFactura.Identificador), True)
                    envio.Enviar()
                End If
            Loop
            dtr.Close()
            '--------- FIN ENVIO AUTOMATICO DE FACTURAS ------------
        End If
        '---------------------------------------------------------------------------------------------
        '---------------------------------------------------------------------------------------------

        '--------- ENVIO AUTOMATICO DE RECTIFICATIVAS ------------
        If tipo = "RECTIFICATIVAS" And esBoleta = False Then
            Dim update As String = ""
            update = "UPDATE facturas SET "
            ' Rectifying invoices are stored with tipofac 3; the boleta block below uses 4.
            Dim whereupdate As String = "numero=" & numero & " AND tipofac=" & 3 & ""
            Principal.bd.Update_BD_Local("facturas", update, "", False, whereupdate, False, "", "", "", -1)
            'Nuevos datos de factura rectificativa
            select_1 = "SELECT * FROM rectificativas WHERE numero=" & numero & "  AND tipofac=3" & " LIMIT 1"
            dtr = Principal.bd.ConsultaBD_DataTableReader(select_1)
            Do While dtr.Read
                ' Both rect_Serie and rect_numero must be non-null. The non-short-circuit And
                ' evaluates both IsDBNull calls, which is harmless here.
                If IsDBNull(dtr(DatosFactura.rect_Serie)) = False And IsDBNull(dtr(DatosFactura.rect_numero)) = False Then
                    ' Passing False makes esAbono search for the rectified invoice with tipofac 1.
                    ' A rect_numero that cannot convert to Long throws at this call.
                    If esAbono(dtr(DatosFactura.rect_numero), False) = True Then
                        ' The argument order differs between the two senders: AbonoFacturaVF_F
                        ' takes numero then serie, while ModificacionFacturaVF_F takes serie then
                        ' numero. Swapping them would pass the wrong values without any error if
                        ' the values still convert.
                        Dim envio As New AbonoFacturaVF_F(Principal.bd, dtr(DatosFactura.rect_numero), dtr(DatosFactura.rect_Serie), esBoleta)
                        envio.Enviar()
                    Else
                        Dim wsEnvio As New ModificacionFacturaVF_F(Principal.bd, dtr(DatosFactura.rect_Serie), dtr(DatosFactura.rect_numero), esBoleta)
                        wsEnvio.Enviar()
                    End If
                End If
            Loop
            dtr.Close()
            '--------- FIN   ENVIO AUTOMATICO DE RECTIFICATIVAS ------------
        End If
        If tipo = "RECTIFICATIVAS" And esBoleta = True Then
            Dim update As String = ""
            update = "UPDATE facturas SET "
            ' A rectifying boleta is stored with tipofac 4.
            Dim whereupdate As String = "numero=" & numero & " AND tipofac=" & 4 & ""
            Principal.bd.Update_BD_Local("facturas", update, "", False, whereupdate, False, "", "", "", -1)
            'Nuevos datos de factura rectificativa
            select_1 = "SELECT * FROM rectificativas WHERE numero=" & numero & "  AND tipofac=4" & " LIMIT 1"
            dtr = Principal.bd.ConsultaBD_DataTableReader(select_1)
            Do While dtr.Read
                If IsDBNull(dtr(DatosFactura.rect_Serie)) = False And IsDBNull(dtr(DatosFactura.rect_numero)) = False Then
                    ' Passing True makes esAbono search for the rectified boleta with tipofac 2.
                    If esAbono(dtr(DatosFactura.rect_numero), True) = True Then
                        Dim envio As New AbonoFacturaVF_F(Principal.bd, dtr(DatosFactura.rect_numero), dtr(DatosFactura.rect_Serie), esBoleta)
                        envio.Enviar()
                    Else
                        Dim wsEnvio As New ModificacionFacturaVF_F(Principal.bd, dtr(DatosFactura.rect_Serie), dtr(DatosFactura.rect_numero), esBoleta)
                        wsEnvio.Enviar()
                    End If
                End If
            Loop
            dtr.Close()
            '--------- FIN   ENVIO AUTOMATICO DE RECTIFICATIVAS ------------
        End If

        '---------------------------------------------------------------------------------------------
        '---------------------------------------------------------------------------------------------

        ' ANULACIONES
        '--------- ENVIO AUTOMATICO DE ANULADAS ------------
        If tipo = "ANULADAS" And esBoleta = False Then
            Dim update As String = ""
            update = "UPDATE facturas SET "
            update &= ""
            ' esBoleta is False here, so the update targets the tipofac 1 row for this numero.
            Dim whereupdate As String = "numero=" & numero & " AND tipofac=" & IIf(esBoleta = False, 1, 2)
            Principal.bd.Update_BD_Local("facturas", update, "", False, whereupdate, False, "", "", "", -1)
            '--------- FIN ENVIO AUTOMATICO DE ANULADAS ------------
            '--------- ENVIO AUTOMATICO DE ANULADAS ------------

            select_1 = "SELECT * FROM " & tablas.facturas_anuladas_ & " WHERE numero=" & numero & ""
            dtr = Principal.bd.ConsultaBD_DataTableReader(select_1)
            Do While dtr.Read
                If IsDBNull(dtr(DatosFactura.rect_Serie)) = False Then
                    Dim envio As New AnulacionFacturaVF_F(Principal.bd, dtr(DatosFactura.rect_Serie), False)
                    envio.Enviar()
                End If
            Loop
            dtr.Close()
            '--------- FIN ENVIO AUTOMATICO DE ANULADAS ------------
        End If
        If tipo = "ANULADAS" And esBoleta = True Then
            Dim update As String = ""
            update = "UPDATE facturas SET "
            update &= ""
            ' IIf yields 2 in this block, so the boleta row is targeted.
            Dim whereupdate As String = "numero=" & numero & " AND tipofac=" & IIf(esBoleta = False, 1, 2)
            Principal.bd.Update_BD_Local("facturas", update, "", False, whereupdate, False, "", "", "", -1)
            '--------- FIN ENVIO AUTOMATICO DE ANULADAS ------------
            '--------- ENVIO AUTOMATICO DE ANULADAS ------------
            select_1 = "SELECT * FROM " & tablas.facturas_anuladas_ & " WHERE numero=" & numero & ""
            dtr = Principal.bd.ConsultaBD_DataTableReader(select_1)
            Do While dtr.Read
                If IsDBNull(dtr(DatosFactura.rect_Serie)) = False Then
                    ' Boleta annulments use SubsanacionAnulacionVF_F with True, not the
                    ' AnulacionFacturaVF_F sender used for invoices.
                    Dim envio As New SubsanacionAnulacionVF_F(Principal.bd, dtr(DatosFactura.rect_Serie), True)
                    envio.Enviar()
                End If
            Loop
            dtr.Close()
            '--------- FIN ENVIO AUTOMATICO DE ANULADAS ------------
        End If

        '---------------------------------------------------------------------------------------------
        '---------------------------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Point-of-sale counterpart of EnvioAutomaticoVeriFactu_Facturacion. It has only the
    ''' non-boleta blocks and builds the ..._T senders, so a call with esBoleta True does nothing.
    ''' </summary>
    Public Sub EnvioAutomaticoVeriFactu_tpv(ByVal numero As Long, ByVal tipo As String, ByVal esBoleta As Boolean)
        Dim select_1 As String
        Dim dtr As DataTableReader

        'ENVIO AUTOMATICO FACTURAS VERIFACTU
        '---------------------------------------------------------------------------------------------
        '---------------------------------------------------------------------------------------------
        '--------- ENVIO AUTOMATICO DE FACTURAS ------------
        If tipo = "FACTURAS" And esBoleta = False Then
            Dim update As String = ""
            update = "UPDATE facturas SET "
            ' Always yields tipofac 1 here, because esBoleta is False in this block.
            Dim whereupdate As String = "numero=" & numero & " AND tipofac=" & IIf(esBoleta = False, 1, 2)
            Principal.bd.Update_BD_Local("facturas", update, "", False, whereupdate, False, "", "", "", -1)
            '--------- FIN ENVIO AUTOMATICO DE FACTURAS ------------
            '--------- ENVIO AUTOMATICO DE FACTURAS ------------
            select_1 = "SELECT * FROM facturas WHERE numero=" & numero & " LIMIT 1"
            dtr = Principal.bd.ConsultaBD_DataTableReader(select_1)
            Do While dtr.Read
                If IsDBNull(dtr(DatosFactura.Identificador)) = False Then
                    Dim envio As New EnviarFacturaVF_T(Principal.bd, dtr(DatosFactura.Identificador), False)
                    envio.Enviar()
                    ' A server error flagged by the sender makes the method return immediately, as
                    ' in the invoicing variant.
                    If envio.ErrorServidor = True Then Exit Sub
                End If
            Loop
            dtr.Close()
            '--------- FIN ENVIO AUTOMATICO DE FACTURAS ------------
        End If
        '---------------------------------------------------------------------------------------------
        '---------------------------------------------------------------------------------------------

        '--------- ENVIO AUTOMATICO DE RECTIFICATIVAS ------------
        If tipo = "RECTIFICATIVAS" And esBoleta = False Then
            Dim update As String = ""
            update = "UPDATE facturas SET "
            ' Rectifying invoices use tipofac 3 in both the update and the query below.
            Dim whereupdate As String = "numero=" & numero & " AND tipofac=" & 3 & ""
            Principal.bd.Update_BD_Local("facturas", update, "", False, whereupdate, False, "", "", "", -1)
            'Nuevos datos de factura rectificativa
            select_1 = "SELECT * FROM rectificativas WHERE numero=" & numero & "  AND tipofac=3" & " LIMIT 1"
            dtr = Principal.bd.ConsultaBD_DataTableReader(select_1)
            Do While dtr.Read
                If IsDBNull(dtr(DatosFactura.rect_Serie)) = False And IsDBNull(dtr(DatosFactura.rect_numero)) = False Then
                    ' False makes esAbono look for the rectified invoice with tipofac 1.
                    If esAbono(dtr(DatosFactura.rect_numero), False) = True Then
                        ' esBoleta is always False inside this block, so both senders receive
                        ' False as their last argument.
                        Dim envio As New AbonoFacturaVF_T(Principal.bd, dtr(DatosFactura.rect_numero), dtr(DatosFactura.rect_Serie), esBoleta)
                        envio.Enviar()
                    Else
                        ' The serie and numero order is reversed relative to the Abono constructor
                        ' above.
                        Dim wsEnvio As New ModificacionFacturaVF_T(Principal.bd, dtr(DatosFactura.rect_Serie), dtr(DatosFactura.rect_numero), esBoleta)
                        wsEnvio.Enviar()
                    End If
                End If
            Loop
            dtr.Close()
            '--------- FIN   ENVIO AUTOMATICO DE RECTIFICATIVAS ------------
        End If

        '---------------------------------------------------------------------------------------------
        '---------------------------------------------------------------------------------------------

        ' ANULACIONES
        '--------- ENVIO AUTOMATICO DE ANULADAS ------------
        If tipo = "ANULADAS" And esBoleta = False Then
            Dim update As String = ""
            update = "UPDATE facturas SET "
            update &= ""
            Dim whereupdate As String = "numero=" & numero & " AND tipofac=" & IIf(esBoleta = False, 1, 2)
            Principal.bd.Update_BD_Local("facturas", update, "", False, whereupdate, False, "", "", "", -1)
            '--------- FIN ENVIO AUTOMATICO DE ANULADAS ------------
            '--------- ENVIO AUTOMATICO DE ANULADAS ------------

            select_1 = "SELECT * FROM " & tablas.facturas_anuladas_ & " WHERE numero=" & numero & ""
            dtr = Principal.bd.ConsultaBD_DataTableReader(select_1)
            Do While dtr.Read
                If IsDBNull(dtr(DatosFactura.rect_Serie)) = False Then
                    Dim envio As New AnulacionFacturaVF_T(Principal.bd, dtr(DatosFactura.rect_Serie), False)
                    envio.Enviar()
                End If
            Loop
            dtr.Close()
            '--------- FIN ENVIO AUTOMATICO DE ANULADAS ------------
        End If
        '---------------------------------------------------------------------------------------------
        '---------------------------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Decides whether a rectification is a credit (abono) by reading the rectified invoice's own
    ''' row. It returns True only when that row exists and its rect_Tipo column holds non-empty
    ''' text. A missing row, a null value or an empty string all give False.
    ''' </summary>
    Public Function esAbono(ByVal numRet As Long, ByVal esBoleta As Boolean) As Boolean
        Dim select_1 As String
        Dim dtr As DataTableReader
        Dim result As Boolean = False

        'Datos de la factura rectificada
        '---------------------------------------------------------------------------------------------
        '---------------------------------------------------------------------------------------------
        select_1 = "SELECT * FROM " & tablas.facturas_ & " WHERE numero=" & numRet & " AND tipofac=1"
        If esBoleta = True Then
            select_1 = "SELECT * FROM " & tablas.facturas_ & " WHERE numero=" & numRet & " AND tipofac=2"
        End If
        dtr = Principal.bd.ConsultaBD_DataTableReader(select_1)
        ' Only the first returned row is examined. With no row, result keeps its initial False.
        If dtr.Read Then
            If IsDBNull(dtr(DatosFactura.rect_Tipo)) = False Then
                ' Any non-empty text counts, whatever its value, so even a single character makes
                ' the rectification an abono.
                If dtr(DatosFactura.rect_Tipo).ToString.Length > 0 Then
                    result = True
                End If
            End If
        End If
        dtr.Close()

        Return result

    End Function

End Class
