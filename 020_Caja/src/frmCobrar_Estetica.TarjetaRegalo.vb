' Handles gift cards and discount vouchers while charging a sale on this form. The click handler
' opens the gift-card picker, applies the card's balance to the displayed total and keeps the
' result in the shared fields below. The other methods read or write voucher, gift-card, client
' and sale-detail rows through BD_Local, and build each SQL text or field list by string
' concatenation. Each reader-based method reads at most the first matching row and closes the
' reader before returning.
Imports Utilidades.Extensiones
Imports System.Data.SqlClient
Partial Public Class frmCobrar_Estetica
    Inherits Form

    Dim ClienteID As Long
    ''' <summary>
    ''' Set by cmdPagoTarjetaRegalo_Click: the chosen card number, the amount applied from the card,
    ''' the card balance left after covering the whole total (zero otherwise), and the card balance
    ''' as the picker returned it.
    ''' </summary>
    Dim NumTarjetaRegalo As Long
    Dim importeTarjeta As Double
    Dim importeSobrante As Double
    Dim importeTarjetaOriginal As Double

    ''' <summary>
    ''' Reads the voucher row and writes its amounts back to the same row, together with its
    ''' MotivoCanjeo and NumeroSerie values, using 0 for any null. If no row matches, nothing is
    ''' written.
    ''' </summary>
    Private Sub Obtengo_ImporteVale(ByVal numVale As Long)
        Dim Tabla As String = g_Tabla_ValesDescuento
        Dim Select_Campos As String = "*"
        Dim Sql As String = g_Select & Select_Campos & g_From & g_Tabla_ValesDescuento & g_Where & g_tCampo_Vales_NumeroVale & " = " & numVale
        Dim dr = BD_Local.ConsultaBD_DataTableReader(Sql)
        If dr.Read Then
            Dim impTotal As Double = g_double0
            Dim impRes As Double = g_double0
            If IsDBNull(dr(g_tCampo_Vales_ImporteVale)) = g_Falso Then impTotal = CDbl(dr(g_tCampo_Vales_ImporteVale))
            If IsDBNull(dr(g_tCampo_Vales_ImporteRestante)) = g_Falso Then impRes = CDbl(dr(g_tCampo_Vales_ImporteRestante))
            ' With partial vouchers enabled, the remaining amount is folded into the total and
            ' then cleared; for example, 30 and 20 become 50 and 0.
            If g_ValesParciales = g_Verdadero Then
                impTotal += impRes
                impRes = g_double0
            End If
            Dim Campos As String = ""
            Campos = g_tCampo_Vales_ImporteVale & " = '" & impTotal & "', "
            Campos += g_tCampo_Vales_ImporteRestante & " = '" & impRes & "', "
            Campos = Campos & g_tCampo_Vales_MotivoCanjeo & " = '" & IIf(IsDBNull(dr(g_tCampo_Vales_MotivoCanjeo)), 0, dr(g_tCampo_Vales_MotivoCanjeo)) & "', "
            Campos = Campos & g_tCampo_Vales_NumeroSerie & " = '" & IIf(IsDBNull(dr(g_tCampo_Vales_NumeroSerie)), 0, dr(g_tCampo_Vales_NumeroSerie)) & "', "
            ' Runs while the reader is still open, using values already copied from the current
            ' row.
            BD_Local.Update_BD_Local(Tabla, Campos, "", False, g_tCampo_Vales_NumeroVale & " = " & numVale, False, "", "", "", 0)
        End If
        dr.Close()
    End Sub

    ''' <summary>
    ''' Returns the voucher's ImporteVale, or 0 when no row matches or the column is null.
    ''' </summary>
    Private Function GetImporteActualVale(ByVal numVale As Long) As Double
        Dim resp As Double = g_double0
        Dim Tabla As String = g_Tabla_ValesDescuento
        Dim Select_Campos As String = "*"
        Dim Sql As String = g_Select & Select_Campos & g_From & g_Tabla_ValesDescuento & g_Where & g_tCampo_Vales_NumeroVale & " = " & numVale
        Dim dr = BD_Local.ConsultaBD_DataTableReader(Sql)
        If dr.Read Then
            If IsDBNull(dr(g_tCampo_Vales_ImporteVale)) = g_Falso Then
                resp = CDbl(dr(g_tCampo_Vales_ImporteVale))
            End If
        End If
        dr.Close()
        Return resp
    End Function

    ''' <summary>
    ''' Writes the invoice number into either the boleta column or the invoice column, never both,
    ''' depending on esBoleta.
    ''' </summary>
    Public Sub GraboFacturaAplicadaEnValesDescuento(ByVal valeAplicado As Long,
                                                    ByVal NumeroFacturaReal As Long,
                                                    ByVal esBoleta As Boolean)

        Dim Fact_Campos As String = g_tCampo_Vales_UsoFacturaDesc & " = '" & NumeroFacturaReal & "', "
        If esBoleta Then Fact_Campos = g_tCampo_Vales_UsoBoletaDesc & " = '" & NumeroFacturaReal & "', "
        BD_Local.Update_BD_Local(g_Tabla_ValesDescuento, Fact_Campos, g_Sucu_Id, g_Esta_Pc_es_el_Server, g_tCampo_Vales_NumeroVale & " = " & valeAplicado, False, "", "", "", 0)
    End Sub

    ''' <summary>
    ''' Adds a new voucher row rather than updating one. It stores the document number in the boleta
    ''' or invoice column, plus the voucher number and the current date and time as short strings.
    ''' </summary>
    Public Sub GraboFacturaConsumidaEnValesDescuento(ByVal valeAplicado As Long,
                                                     ByVal NumeroFacturaReal As Long,
                                                     ByVal importeVale As Double,
                                                     ByVal esBoleta As Boolean)

        Dim Fact_Campos As String = g_tCampo_Vales_NumeroFactura & " = '" & NumeroFacturaReal & "', "
        If esBoleta Then Fact_Campos = g_tCampo_Vales_NumeroBoleta & " = '" & NumeroFacturaReal & "', "
        Fact_Campos &= g_tCampo_Vales_NumeroVale & " = '" & valeAplicado & "', "
        Fact_Campos &= g_tCampo_Vales_Fecha & " = '" & Date.Now.ToShortDateString & "', "
        Fact_Campos &= g_tCampo_Vales_Hora & " = '" & Date.Now.ToShortTimeString & "', "
        BD_Local.Insert_BD_Local(g_Tabla_ValesDescuento, Fact_Campos, g_Sucu_Id, g_Esta_Pc_es_el_Server, "")

    End Sub

    ''' <summary>
    ''' The description shows the charged amount with any dot turned into a comma, so 12.5 becomes
    ''' "12,5".
    ''' </summary>
    Private Sub AgregoTarjetaRegalo(ByVal nuevoTotal As Double, ByVal ImporteCobrar As Double, ByVal numTarjeta As Long)
        Dim descObser As String = "Tarj. Regalo" & vbCrLf & "Num: " & numTarjeta & vbCrLf & Replace(CStr(ImporteCobrar), ".", ",")
        Dim nuevaD As String = g_tCampo_VENTAS_DET_Importe & " = '" & nuevoTotal & "', "
        ' The label is appended only when the new total equals g_importeTarjetaCompleto exactly.
        If nuevoTotal = g_importeTarjetaCompleto Then nuevaD += vbCrLf & g_etiqTarjetaCompleto
        BD_Local.Update_BD_Local(g_Tabla_VENTAS_DET, nuevaD, g_Sucu_Id, g_Esta_Pc_es_el_Server, descObser, False,
                                "", "", "", 0)
    End Sub

    ''' <summary>
    ''' Returns 1950-01-01 when the client row is missing or has no FechaAlta.
    ''' </summary>
    Private Function GetFechaAltaCliente(ByVal ClienteID As Long) As Object
        Dim FechaAlta As Date = New Date(1950, 1, 1)
        Dim Sql As String = g_Select & g_tCampo_Clientes_FechaAlta &
                            g_From & g_Tabla_Clientes &
                            g_Where & g_tCampo_Clientes_Cliente_ID & " = " & ClienteID
        Dim dr = BD_Local.ConsultaBD_DataTableReader(Sql)
        If dr.Read Then
            If IsDBNull(dr(g_tCampo_Clientes_FechaAlta)) = g_Falso Then
                FechaAlta = CDate(dr(g_tCampo_Clientes_FechaAlta))
            End If
        End If
        dr.Close()
        Return FechaAlta
    End Function

    ''' <summary>
    ''' True only when ImporteRestante is non-null and greater than zero. A missing row or a zero
    ''' balance gives False.
    ''' </summary>
    Private Function EstaActivoEnValesParciales(ByVal numVale As Long) As Boolean
        Dim EstaActivo As Boolean = g_Falso
        Dim Sql As String = g_Select & g_tCampo_Vales_ImporteRestante &
                            g_From & g_Tabla_ValesDescuento &
                            g_Where & g_tCampo_Vales_NumeroVale & " = " & numVale
        Dim dr = BD_Local.ConsultaBD_DataTableReader(Sql)
        If dr.Read Then
            If IsDBNull(dr(g_tCampo_Vales_ImporteRestante)) = g_Falso Then
                If dr(g_tCampo_Vales_ImporteRestante) > 0 Then
                    EstaActivo = g_Verdadero
                End If
            End If
        End If
        dr.Close()
        Return EstaActivo
    End Function

    Private Sub cmdPagoTarjetaRegalo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPagoTarjetaRegalo.Click
        ' Places the picker to the right of the vertical separator and below the top separator, so
        ' it fills the rest of the form.
        Dim Ubicacion As New Point(Me.Left + fr_SeparacionV.Left + fr_SeparacionV.Width, Me.Top + fr_SeparacionH1.Height)
        Dim Tamanio As New Size(Me.Width - Ubicacion.X, Me.Height - fr_SeparacionH1.Height)
        Dim frmTarjeta As New frmSelTarjetaRegalo(Ubicacion, Tamanio)
        If frmTarjeta.ShowDialog() = DialogResult.OK Then
            NumTarjetaRegalo = frmTarjeta.NumeroTarjeta
            ' An empty total box is treated as 0.
            Dim ImporteCobrar As String = CStr(CDbl(IIf(txtTotal.Text.Length > 0, txtTotal.Text, "0")))
            importeTarjeta = frmTarjeta.ImporteTarjeta
            importeTarjetaOriginal = importeTarjeta
            ' When the card covers the total, the amount taken from the card is capped at the
            ' total and the difference is kept. For example, with a card of 50 and a total of 30,
            ' importeSobrante becomes 20 and importeTarjeta becomes 30. The payment is then
            ' selected with nothing left to charge, and the finish button is highlighted.
            If importeTarjeta >= CDbl(ImporteCobrar) Then
                importeSobrante = Math.Round(importeTarjeta - CDbl(ImporteCobrar), g_CantDecimales)
                importeTarjeta = CDbl(ImporteCobrar)
                ImporteCobrar = CStr(0)
                SeleccionFPago(CStr(0), "Tarjeta Regalo")
                ResaltarBoton(cmdTerminarVenta, g_ColorBotonActivo)
            Else
                importeSobrante = 0
                ImporteCobrar = CStr(CDbl(ImporteCobrar) - importeTarjeta)
                txtTotal.Text = FormatNumber(ImporteCobrar, g_CantDecimales, TriState.True, TriState.False, TriState.True)
                ' The info label takes the voucher label's position and size, and its "#Importe#"
                ' placeholder is filled with the card amount.
                lblInfoTarjetaRegalo.Location = lblInfoVale.Location
                lblInfoTarjetaRegalo.Size = lblInfoVale.Size
                lblInfoTarjetaRegalo.Text = lblInfoTarjetaRegalo.Text.Replace("#Importe#", FormatNumber(importeTarjeta, g_CantDecimales, TriState.True, TriState.False, TriState.True))
                lblInfoTarjetaRegalo.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the invoice number on the gift-card row whose number matches numTarjeta.
    ''' </summary>
    Public Sub GraboFacturaAplicadaEnTarjetaRegalo(numTarjeta As Long, NumeroFacturaReal As Long)
        Dim Fact_Campos As String = g_tCampo_Tarjeta_Regalo_UsoFactura & " = '" & NumeroFacturaReal & "', "
        BD_Local.Update_BD_Local(g_Tabla_Tarjeta_Regalo, Fact_Campos, g_Sucu_Id, g_Esta_Pc_es_el_Server, g_tCampo_Tarjeta_Regalo_Numero & " = " & numTarjeta, False, "", "", "", 0)
    End Sub

    ''' <summary>
    ''' Stores nuevoTotal as the card's amount. The completed-card label is appended under the same
    ''' exact-equality rule used in AgregoTarjetaRegalo.
    ''' </summary>
    Private Sub GraboFacturaConsumidaEnTarjetaRegalo(ByVal nuevoTotal As Double, ByVal ImporteCobrar As Double, ByVal numTarjeta As Long)
        Dim descObser As String = "Tarj. Regalo" & vbCrLf & "Num: " & numTarjeta & vbCrLf & Replace(CStr(ImporteCobrar), ".", ",")
        Dim Fact_Campos As String = g_tCampo_Tarjeta_Regalo_Importe & " = '" & nuevoTotal & "', "
        If nuevoTotal = g_importeTarjetaCompleto Then Fact_Campos += vbCrLf & g_etiqTarjetaCompleto
        BD_Local.Update_BD_Local(g_Tabla_Tarjeta_Regalo, Fact_Campos, g_Sucu_Id, g_Esta_Pc_es_el_Server,
                                descObser, False, "", "", "", 0)
    End Sub

End Class
