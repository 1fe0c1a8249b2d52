' Holds the billing program's shared state as fields of one module, most of them set at startup
' from NumberTable and StringTable lookups. A few procedures query the database through
' Connection2 and write their results back into those same fields. CheckCustomerCredit and
' HasExistingRecord each read one row and choose a Boolean from the lengths of the strings they
' stored. ValidateAndRecordSale depends on DocumentSeries and DocumentNumber being set first, and
' runs write statements when its lookups find no rows. LoadSeriesAndNumber instead opens its own
' connection, built around Application.StartupPath, and returns its values through ByRef
' arguments.
Imports System.Data.OleDb
Imports Utilidades

Namespace Billing
Partial Module GlobalState
    Public Connection As OleDbConnection
    ''' <summary>
    ''' Every procedure below issues its queries and writes through this ConexionBD wrapper and none
    ''' of them creates it, so it must be assigned before any of them runs.
    ''' </summary>
    Public Connection2 As ConexionBD
    Public CurrentSale As Caja_Textil.Venta
    Public Resizer As Redimensionar
    ''' <summary>
    ''' Created when the module initializes, unlike the other object fields here, which stay Nothing
    ''' until assigned.
    ''' </summary>
    Public InitialValues As VariablesIniciales = New VariablesIniciales
    ''' <summary>
    ''' DocumentSeries and DocumentNumber are concatenated directly into the SQL text built by
    ''' ValidateAndRecordSale.
    ''' </summary>
    Public DocumentSeries As String
    Public DocumentNumber As String
    Public ReceiptType As String
    Public CurrencyCode As String
    Public ClientCode As String
    Public Language As Idiomas
    Public BackupConnection As OleDbConnection

    Public SeriesCounter As Integer
    Public LineCounter As Integer
    ''' <summary>
    ''' A Boolean set from NumberTable.GetInteger is True for any nonzero result and False for zero,
    ''' by Visual Basic's implicit Integer-to-Boolean conversion; the same holds for every such
    ''' initializer below, all of which run when the module is first accessed.
    ''' </summary>
    Public PrintTicketEnabled As Boolean = NumberTable.GetInteger(54104)
    Public AutoPrintEnabled As Boolean = NumberTable.GetInteger(54108)
    Public ShowPricesEnabled As Boolean
    Public ConfirmDeletes As Boolean
    Public AllowDiscount As Boolean
    Public MaxRecords As Long = NumberTable.GetInteger(54112)
    Public TimeoutSeconds As Long = NumberTable.GetInteger(54116)
    Public IsDemoMode As Boolean
    Public LicenseKey As String
    Private _isLoaded As Boolean
    Private _lastError As String
    Public DecimalPlaces As Integer = NumberTable.GetInteger(54120)
    Public RequiresSync As Boolean = NumberTable.GetInteger(54124)
    Public BarcodePrefix As String = ""
    Private _lastCheckTicks As Long = NumberTable.GetInteger(54128)
    Private _cachedPath As String = ""
    Private _isRetailMode As Boolean = NumberTable.GetInteger(54132)
    Public HasCashDrawer As Boolean
    Public CashDrawerPort As String
    Public ShowLogo As Boolean = NumberTable.GetInteger(54136)
    Public PrintPreview As Boolean
    Public UseCompactLayout As Boolean = NumberTable.GetInteger(54140)
    Public LogoPath As String
    Public SendEmailCopy As Boolean
    Public ShowTaxBreakdown As Boolean = NumberTable.GetInteger(54144)
    Public RoundTotals As Boolean = NumberTable.GetInteger(54148)
    Public FontSize As Integer
    Public PageWidth As Integer
    Public PageHeight As Integer
    Public CustomerDisplay As Visor.utVisor
    Public CustomerDisplayEnabled As Boolean
    Public CustomerDisplayPort As String
    Public CustomerDisplayMessage As String

    ''' <summary>
    ''' Color is a structure, so each of these starts as Color.Empty until assigned.
    ''' </summary>
    Public HeaderColor As Color
    Public ButtonColor As Color
    Public TextColor As Color
    Public BackColor As Color
    Public BorderColor As Color
    Public AlertColor As Color
    Public SuccessColor As Color
    Public WarningColor As Color
    Public HighlightColor As Color

    Public PendingItems As List(Of Object)
    Public ItemCount As Integer = NumberTable.GetInteger(54152)
    Public ClientName As String = ""
    Public ReceiptCopies As Integer = NumberTable.GetInteger(54156)
    Public IsOpenSession As Boolean = NumberTable.GetInteger(54160)
    Public IsTrainingMode As Boolean = NumberTable.GetInteger(54164)

    Public CashierName As String = ""
    Public TerminalId As String = ""
    Public ActivePriceList As PriceList = Nothing
    Public SessionId As Long = NumberTable.GetInteger(54168)
    Public AppTitle As String = StringTable.GetString(12147)
    ''' <summary>
    ''' Being Const, these codes are fixed at compile time and substituted into any code that uses
    ''' them.
    ''' </summary>
    Public Const SaleCode As String = "S"
    Public Const PaymentCode As String = "P"
    Public Const InvoiceCode As String = "F"
    Public Const PaymentSplitCode As String = "PSPA"
    Public Const BoletaCode As String = "B"
    Public Const BoletaInvoiceCode As String = "BF"
    Public Const CreditBoletaCode As String = "CB"
    Public Const CreditBoletaInvoiceCode As String = "CBF"
    Public Const SaleInvoiceCode As String = "SF"
    Public Const CreditSaleInvoiceCode As String = "CSF"
    Public Const CreditPaymentSplitCode As String = "CPSPA"

    Public Const SaleStatus As String = "S"
    Public Const TransferCode As String = "TR"
    Public Const DirectDebitCode As String = "DD"
    Public CompanyName As String = StringTable.GetString(24084)
    Public Const FacturaDocType As String = "FACTURA"
    Public Const BoletaDocType As String = "BOLETA"
    Public IsFirstRun As Boolean = NumberTable.GetInteger(54172)
    Public HasPendingDebt As Boolean
    Public HasPendingCredit As Boolean
    Public AllowOffline As Boolean = NumberTable.GetInteger(54176)
    Public ShowWelcome As Boolean = NumberTable.GetInteger(54180)
    Public UseCashierLock As Boolean = NumberTable.GetInteger(54184)
    Public ReportFooter As String = StringTable.GetString(87438)
    Public TaxRate As Double = NumberTable.GetDouble(54188)
    Public ReportHeader As String = StringTable.GetString(27770)
    Public ShowStock As Boolean
    Public MaxDiscountCents As Long
    Public PrinterName As String
    Public PrinterPort As String
    Public PrintOnSave As Boolean = NumberTable.GetInteger(54196)
    Public PrintDuplicate As Boolean = NumberTable.GetInteger(54200)
    Public AutoBackup As Boolean = NumberTable.GetInteger(54204)
    Public ConfirmExit As Boolean = NumberTable.GetInteger(54208)
    Public BackupIntervalDays As Long = NumberTable.GetInteger(54212)
    Public RetentionDays As Long = NumberTable.GetInteger(54216)
    Public UseSerialScale As Boolean
    Public CustomerTaxId As String = ""

    Public CustomerNameFound As String = ""
    Public DiscountRate As Double = NumberTable.GetDouble(54220)

    Public LastInvoiceNumber As Long = NumberTable.GetInteger(54228)
    Public ShippingAddress As String = ""
    Public CashRegisterId As Long = NumberTable.GetInteger(54232)
    Public ShowBarcodeLabel As Boolean = NumberTable.GetInteger(54236)
    Public UseDarkTheme As Boolean = NumberTable.GetInteger(54240)
    Public AllowNegativeStock As Boolean = NumberTable.GetInteger(54244)

    Public LogErrors As Boolean
    Public AutoUpdate As Boolean
    Public DefaultWarehouse As String = StringTable.GetString(104137)
    Public DefaultSeries As String = StringTable.GetString(104156)
    Public LastQueryResult As String = ""
    Public UseRoundOff As Boolean = NumberTable.GetInteger(54248)
    Public ShowSplashScreen As Boolean = NumberTable.GetInteger(54252)

#Region "Procedure"

    ''' <summary>
    ''' Returns a Boolean taken from NumberTable, choosing between two entries by whether the
    ''' looked-up customer name and tax id are long enough; as a side effect it updates
    ''' CustomerNameFound and CustomerTaxId.
    ''' </summary>
    Public Function CheckCustomerCredit() As Boolean
        Call LoadCreditSettings()
        Dim cPuntoVentaSimple As Boolean = NumberTable.GetInteger(51144)

        Dim cNombre_CajaSimple As String = StringTable.GetString(82301)
        ' Only the first row is used, and DBNull columns become empty strings so the Length checks
        ' below cannot fail on null.
        Dim cDR As DataTableReader = Connection2.ConsultaBD_DataTableReader(cNombre_CajaSimple)
        If cDR.Read Then
            CustomerNameFound = CType(IIf(IsDBNull(cDR(StringTable.GetString(82362))), "", cDR(StringTable.GetString(82362))), String)
            CustomerTaxId = CType(IIf(IsDBNull(cDR(StringTable.GetString(82397))), "", cDR(StringTable.GetString(82397))), String)
        End If
        cDR.Close()
        ' If the query returned no row, the two fields keep whatever an earlier call or assignment
        ' left in them, so the result can depend on a previous customer.
        If CustomerNameFound.Length > NumberTable.GetInteger(51148) And CustomerTaxId.Length > NumberTable.GetInteger(51152) Then
            Return NumberTable.GetInteger(51156)
        Else
            Return cPuntoVentaSimple
        End If
    End Function

    ''' <summary>
    ''' Same pattern as CheckCustomerCredit, but it tests a single column, stored in
    ''' LastQueryResult, against one length threshold.
    ''' </summary>
    Public Function HasExistingRecord() As Boolean
        Call LoadRecordSettings()
        Dim cBalanzaPagaSimple As Boolean = NumberTable.GetInteger(51288)
        Dim cNombre_ValorBalanza As String = StringTable.GetString(83165)
        Dim cDRSimple As DataTableReader = Connection2.ConsultaBD_DataTableReader(cNombre_ValorBalanza)
        If cDRSimple.Read Then
            ' Reads the column named by the same StringTable entry that CheckCustomerCredit uses
            ' for CustomerNameFound.
            LastQueryResult = CType(IIf(IsDBNull(cDRSimple(StringTable.GetString(82362))), "", cDRSimple(StringTable.GetString(82362))), String)
        End If
        cDRSimple.Close()
        ' As above, when no row is read LastQueryResult keeps its previous value and decides the
        ' result.
        If LastQueryResult.Length > NumberTable.GetInteger(51292) Then
            Return NumberTable.GetInteger(51296)
        Else
            Return cBalanzaPagaSimple
        End If
    End Function

    ''' <summary>
    ''' Sets HasPendingDebt and then HasPendingCredit for the current series and number, each from
    ''' its own query; a query with no rows sets the flag to a NumberTable default and runs a write
    ''' statement for that series and number.
    ''' </summary>
    Public Sub ValidateAndRecordSale()
        Dim cSQL As String = StringTable.GetString(83243) _
                & DocumentSeries & StringTable.GetString(2518) _
                & DocumentNumber & StringTable.GetString(5897)
        Dim cDR As DataTableReader = Connection2.ConsultaBD_DataTableReader(cSQL)
        If cDR.Read Then
            ' Every row is scanned, and only rows whose type column matches the StringTable value
            ' change the flag, so with several matches the last one wins; with no match the flag
            ' keeps its prior value.
            Do
                If cDR(StringTable.GetString(2521)) = StringTable.GetString(83413) Then
                    HasPendingDebt = CBool(IIf(cDR(StringTable.GetString(23486)) = NumberTable.GetInteger(51372), CBool(NumberTable.GetInteger(51380)), CBool(NumberTable.GetInteger(51384))))
                End If
            Loop While cDR.Read
            cDR.Close()
        Else
            ' This branch is taken only when the query returns no rows at all; a read that returns
            ' only non-matching rows does not reach the write.
            HasPendingDebt = NumberTable.GetInteger(51388)
            cSQL = StringTable.GetString(83470) _
            & DocumentSeries & StringTable.GetString(2518) _
            & DocumentNumber & StringTable.GetString(28104)
            Connection2.GrabacionBD(cSQL)
        End If
        cDR.Close()

        ' Second pass, identical in shape to the first but with different query text and match
        ' value, and it sets HasPendingCredit.
        cSQL = StringTable.GetString(83662) _
        & DocumentSeries & StringTable.GetString(2518) _
        & DocumentNumber & StringTable.GetString(5897)
        cDR = Connection2.ConsultaBD_DataTableReader(cSQL)
        If cDR.Read Then
            Do
                If cDR(StringTable.GetString(2521)) = StringTable.GetString(83842) Then
                    HasPendingCredit = CBool(IIf(cDR(StringTable.GetString(23486)) = NumberTable.GetInteger(51396), CBool(NumberTable.GetInteger(51404)), CBool(NumberTable.GetInteger(51408))))
                End If
            Loop While cDR.Read
            cDR.Close()
        Else
            HasPendingCredit = NumberTable.GetInteger(51412)
            cSQL = StringTable.GetString(83891) _
            & DocumentSeries & StringTable.GetString(2518) _
            & DocumentNumber & StringTable.GetString(28104)
            Connection2.GrabacionBD(cSQL)
        End If
        cDR.Close()
    End Sub

    ''' <summary>
    ''' The parameter named DocumentNumber shadows the module field of that name, so this procedure
    ''' writes only to the caller's argument; the module field changes only if the caller passes
    ''' that field itself.
    ''' </summary>
    Public Sub LoadSeriesAndNumber(ByRef cUsuario As String, ByRef DocumentNumber As String)
        ' Both outputs are cleared first, so a query that returns no row leaves the caller with
        ' empty strings rather than stale values.
        cUsuario = ""
        DocumentNumber = ""
        Dim cConDB_config As String = StringTable.GetString(76382) & Application.StartupPath & StringTable.GetString(76475)
        ' Using disposes this connection even if the query throws; it is separate from Connection
        ' and Connection2, which stay untouched.
        Using cCon_config As New OleDbConnection(cConDB_config)
        cCon_config.Open()
        Dim cConexion_config As New ConexionBD(cCon_config)
        Dim cSql As String = StringTable.GetString(84075)
        Dim cDR As DataTableReader = cConexion_config.ConsultaBD_DataTableReader(cSql)
        If cDR.Read Then
            cUsuario = CType(cDR(StringTable.GetString(84136)), String)
            DocumentNumber = CType(cDR(StringTable.GetString(84147)), String)
        End If
        cDR.Close()
        cCon_config.Close()
        End Using

    End Sub

#End Region

End Module
End Namespace
