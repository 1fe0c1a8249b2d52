' Totals a date range's sales into report text, filtered by the date, cash-register,
' invoice-number and series fields held here. ObtenerVentasTotalizado runs one summary query, adds
' each row's amount minus any incentive into _grandTotal, and accumulates retention amounts per
' key into _taxTotals. Obtenertotalesimpuestos runs a separate per-tax-group query and formats one
' line per group. Both methods read DateFrom, DateTo and _fromInvoiceNumber, so these must be set
' before either is called, and _database must already be assigned; ObtenerVentasTotalizado also
' needs _taxTotals to exist.
Imports Utilidades
Imports CajaHelpers

Partial Public Class Listados_Caja

    Private DateFrom, DateTo As Date
    Private _seriesFilter As String
    ''' <summary>
    ''' A value of -1 means no invoice-number filter; anything above -1 adds that clause to both
    ''' queries.
    ''' </summary>
    Private _fromInvoiceNumber As Long
    ''' <summary>
    ''' A value of -1 means all cash registers; anything above -1 adds the register clause to the
    ''' sales query.
    ''' </summary>
    Private _cashRegisterId As Integer
    Private _decimalPlaces As Integer
    Private _dateFormat As String

    Public FacturasPeruChile As Boolean
    Public Doblenumeracion As Boolean

    ''' <summary>
    ''' Chooses whether rows are totalled from the baseimpo or the impuestos column, and whether
    ''' Obtenertotalesimpuestos adds tax to the base.
    ''' </summary>
    Public impuestoincluido As Boolean

    Private _database As ConexionBD

    ''' <summary>
    ''' Must be created before ObtenerVentasTotalizado runs; a missing key is added, an existing one
    ''' has the new amount summed in.
    ''' </summary>
    Private _taxTotals As Dictionary(Of String, Double)
    ''' <summary>
    ''' Nothing shown here resets this, so each call to ObtenerVentasTotalizado adds onto the
    ''' previous total.
    ''' </summary>
    Private _grandTotal As Double


    Public Function ObtenerVentasTotalizado() As String
        Dim resp As String = ""
        Dim dtrocupa As DataTableReader
        Dim textoreport As String = ""
        Dim totalretencion As Double
        Dim actualiza As Integer
        Dim incenticket As Double

        Dim numcien As Integer = 1000


        Dim blnContinuar As Boolean = False

        Dim TotalVentaItems As Double = 0
        ' The query is assembled from string resources around the formatted dates; IIf adds the
        ' register clause only when _cashRegisterId > -1.
        resp = StringResources.GetString(72280) & Format(DateFrom, _dateFormat) & StringResources.GetString(1021) & Format(DateTo, _dateFormat) & StringResources.GetString(7637) & IIf(_cashRegisterId > -1, StringResources.GetString(7713) & CStr(_cashRegisterId) & StringResources.GetString(1098), "")
        If _fromInvoiceNumber > -1 Then resp = resp & StringResources.GetString(65885) & CStr(_fromInvoiceNumber)
        If _seriesFilter <> "" Then
            ' The series value is inserted twice, so it is escaped once beforehand to keep its
            ' quotes doubled in both places.
            Dim seriesText As String = EscapeSqlText(_seriesFilter)
            resp = resp & StringResources.GetString(7640) & seriesText & StringResources.GetString(66023) & seriesText & StringResources.GetString(1098)
        End If
        resp += StringResources.GetString(73014)

        dtrocupa = _database.ConsultaBD_DataTableReader(resp)
        While dtrocupa.Read
            '******************************************************************
            ' añadimos todos los impuestos 
            If impuestoincluido Then
                textoreport += TextoDetalle(dtrocupa.Item("Impuesto"), IIf(FacturasPeruChile Or Doblenumeracion, StringResources.GetString(73406), StringResources.GetString(66438)), dtrocupa.Item("baseimpo"), _decimalPlaces, False) + vbCrLf
                _grandTotal += dtrocupa.Item("baseimpo")

            Else
                textoreport += TextoDetalle(dtrocupa.Item("Impuesto"), IIf(FacturasPeruChile Or Doblenumeracion, StringResources.GetString(73406), StringResources.GetString(66438)), dtrocupa.Item("impuestos"), _decimalPlaces, False) + vbCrLf
                _grandTotal += dtrocupa.Item("impuestos")

            End If

            '******************************************************************
            incenticket = 0
            ' When CalculaIncentivo returns True, the incentive it sets is listed as a negative
            ' amount and taken off the grand total.
            If CajaQueries.CalculaIncentivo(_database, dtrocupa.Item("ventareal"), incenticket, False) Then
                textoreport += TextoDetalle(dtrocupa.Item("Impuesto"), "Incentivo", -incenticket, _decimalPlaces, False) & vbCrLf
                _grandTotal -= incenticket
            End If

            numcien = dtrocupa.Item("Tipo")
            ' Type 3 rows take their retentions from a per-tax detail query, summing each row's
            ' total under its base as key.
            If dtrocupa.Item("Tipo") = 3 Then
                Dim dtretencion As DataTableReader
                dtretencion = _database.ConsultaBD_DataTableReader("CAJR_ObtenerDetsRetencionAcumulada " & dtrocupa.Item("Impuesto"))
                While dtretencion.Read
                    If Not _taxTotals.Keys.Contains(CStr(dtretencion.Item("base"))) Then
                        _taxTotals.Add(dtretencion.Item("base"), dtretencion.Item("total"))
                    Else
                        _taxTotals(dtretencion.Item("base")) += dtretencion.Item("total")
                    End If
                End While
            Else
                If dtrocupa.Item("DescimpuestoANT") > 0 Then

                    ' nuevo codigo para añadir  la retencion 
                    Dim basev As Double

                    If impuestoincluido Then
                        basev = dtrocupa.Item("baseimpo")
                    Else
                        basev = dtrocupa.Item("impuestos")
                    End If

                    ' comprobamos si hay asociada retencion en esta factura 
                    Dim ClaveSQL As String
                    ' If reading either column throws, basev keeps whatever value it had reached
                    ' and processing continues.
                    Try
                        ' Example: basev 200 with TotalAnticipo 50 and Retencion 10 leaves 140;
                        ' null or non-positive values subtract nothing.
                        If Not IsDBNull(dtrocupa.Item("TotalAnticipo")) AndAlso dtrocupa.Item("TotalAnticipo") > 0 Then
                            basev -= dtrocupa.Item("TotalAnticipo")
                        End If
                        Dim retencion As Double = 0
                        If Not IsDBNull(dtrocupa.Item("Retencion")) Then
                            retencion = dtrocupa.Item("Retencion")
                        End If
                        If retencion > 0 Then
                            basev -= retencion
                        End If

                    Catch ex As Exception

                    End Try

                    ClaveSQL = CajaQueries.ObtenerClaveSqlFactura(_database, dtrocupa.Item("Tipo"))

                    ' modificamos el sistema de retenciones para sumar cuando encuentre dos facturas y a su vez
                    ' recoja las anuladas y lo haga correctamente 
                    If Not _taxTotals.Keys.Contains(ClaveSQL) Then
                        Dim strsql As String = StringResources.GetString(73449) & -2 & StringResources.GetString(74297) & dtrocupa.Item("Tipo") & ",'" & Format(DateFrom, _dateFormat) & "','" & Format(DateTo, _dateFormat) & StringResources.GetString(7637)
                        Dim dtrtotalretencion As DataTableReader = _database.ConsultaBD_DataTableReader(strsql)
                        totalretencion = 0
                        While dtrtotalretencion.Read
                            totalretencion = dtrtotalretencion.Item("TotalRetencion") + totalretencion
                        End While

                        ' fin modificaciones para el apartado de retenciones 
                        ' ESTO SE LLEVA ASI por diferencia en el listado de detalle  
                        basev += totalretencion
                        _taxTotals.Add(ClaveSQL, basev)
                    Else
                        _taxTotals(ClaveSQL) = _taxTotals(ClaveSQL) + basev
                    End If

                End If
            End If
        End While

        dtrocupa.Close()

        ' This assignment replaces the lines built in the loop, so only the Total Items line is
        ' returned; per-row results remain in _grandTotal and _taxTotals.
        textoreport = TextoDetalle("", "Total Items", _grandTotal, _decimalPlaces, False)
        Return textoreport
    End Function

    Public Function Obtenertotalesimpuestos() As String

        Dim sqlcomando As String = ""
        Dim textoreport As String = ""
        Dim datatrimp As DataTableReader

        sqlcomando = "CAJR_ConsultaImpuestosTOTAL '" & Format(DateFrom, _dateFormat) & "','" & Format(DateTo, _dateFormat) & StringResources.GetString(1036)
        If _fromInvoiceNumber > -1 Then sqlcomando = sqlcomando & StringResources.GetString(65885) & CStr(_fromInvoiceNumber)
        sqlcomando += StringResources.GetString(75108)

        datatrimp = _database.ConsultaBD_DataTableReader(sqlcomando)
        Dim grupimp As Integer
        Dim key As String
        Dim totalimpuesto, sumabase As Double

        While datatrimp.Read
            grupimp = datatrimp.Item(StringResources.GetString(75189))
            ' Str puts a leading space before non-negative numbers, so group 21 becomes the key "
            ' 21".
            key = Str(grupimp)
            totalimpuesto = datatrimp.Item("ImpuestoImporte")
            sumabase = datatrimp.Item("Baseimponible")
            ' Example: base 100 with tax 21 gives 121 when tax is not included, and 100 when it
            ' is.
            If Not impuestoincluido Then sumabase += totalimpuesto
            textoreport += TextoDetalle(key, datatrimp.Item("ImpuestoImporte"), sumabase, _decimalPlaces, False) + vbCrLf

        End While
        datatrimp.Close()
        Return textoreport
    End Function

    Private Shared Function EscapeSqlText(ByVal value As String) As String
        ' Nothing passes through unchanged; otherwise each single quote is doubled, so O'Neil
        ' becomes O''Neil.
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function


End Class
