' Loads the cash desk's startup configuration into module-level state by running a long series of
' queries on the passed connection. Each query opens a DataTableReader, reads at most its first
' row, and closes it before the next one opens. Column values that are DBNull fall back to fixed
' defaults, and a missing row usually leaves the previous value in place. Many queries are keyed
' by BranchCode & LicenseSerial, and a few steps insert a row when their query comes back empty.
' Helper loaders run between the query blocks, and the licence flag is only decided near the end.
Imports Caja_Copas
Imports System.Drawing.Printing
Imports FireSharp.Config
Imports FireSharp.Response
Imports FireSharp.Interfaces
Imports UtilidadesNet

Namespace Global.App
Partial Module CashDeskHelpers
    ''' <summary>
    ''' Because branchSerial is passed ByVal, the value assigned to it below stays local and the
    ''' caller's argument is unchanged.
    ''' </summary>
    Public Sub LoadConfiguration(ByVal dbConnection As ConexionNet, ByVal branchSerial As String)

        RunStartupStatements()
        branchSerial = BranchCode & LicenseSerial
        ' IsLicensed is cleared first, so it stays False until HasValidLicense runs further down;
        ' an exception before that point leaves it False.
        IsLicensed = False

        Dim SQL As String = StringTable.GetText(94782)

        Dim DRI_Datos As DataTableReader

        ' If this query returns no row, none of the Business fields or the options below are
        ' touched and they keep whatever values they held.
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(SQL)

        If DRI_Datos.Read Then
            BusinessName = DRI_Datos(StringTable.GetText(13605))
            ' IIf evaluates both branches and returns Object, so every DBNull column becomes an
            ' empty string, and the assignment relies on implicit conversion.
            BusinessAddress = IIf(IsDBNull(DRI_Datos(StringTable.GetText(8366))), "", DRI_Datos(StringTable.GetText(8366)))
            BusinessTown = IIf(IsDBNull(DRI_Datos(StringTable.GetText(8385))), "", DRI_Datos(StringTable.GetText(8385)))
            BusinessProvince = IIf(IsDBNull(DRI_Datos(StringTable.GetText(8281))), "", DRI_Datos(StringTable.GetText(8281)))
            BusinessPostalCode = IIf(IsDBNull(DRI_Datos(StringTable.GetText(9048))), "", DRI_Datos(StringTable.GetText(9048)))
            BusinessTaxId = IIf(IsDBNull(DRI_Datos(StringTable.GetText(13618))), "", DRI_Datos(StringTable.GetText(13618)))
            BusinessPhone = IIf(IsDBNull(DRI_Datos(StringTable.GetText(13630))), "", DRI_Datos(StringTable.GetText(13630)))
            BusinessEmail = IIf(IsDBNull(DRI_Datos(StringTable.GetText(13623))), "", DRI_Datos(StringTable.GetText(13623)))
            ' A DBNull rounding value becomes 0.
            RoundingDigits = IIf(IsDBNull(DRI_Datos(StringTable.GetText(94827))), 0, DRI_Datos(StringTable.GetText(94827)))

            If IsDBNull(DRI_Datos(StringTable.GetText(94852))) Then
                CurrentProfile = ""
            Else
                CurrentProfile = DRI_Datos(StringTable.GetText(94852))
            End If

            ' With no stored path, DataPath becomes the executable's folder followed by a fixed
            ' suffix.
            DataPath = IIf(IsDBNull(DRI_Datos(StringTable.GetText(94879))), Application.StartupPath & StringTable.GetText(40002), DRI_Datos(StringTable.GetText(94879)))
            ' Options 1 to 4 are assigned directly with no DBNull check, so they rely on these
            ' columns holding values.
            ConfigOption1 = DRI_Datos(StringTable.GetText(33349))
            ConfigText1 = IIf(IsDBNull(DRI_Datos(StringTable.GetText(94898))), StringTable.GetText(94911), DRI_Datos(StringTable.GetText(94898)))
            ConfigOption2 = DRI_Datos(StringTable.GetText(94932))
            ConfigOption3 = DRI_Datos(StringTable.GetText(94977))
            ConfigOption4 = DRI_Datos(StringTable.GetText(95014))
            ' A DBNull number becomes 1.
            ConfigNumber1 = IIf(IsDBNull(DRI_Datos(StringTable.GetText(95041))), 1, DRI_Datos(StringTable.GetText(95041)))
        End If
        DRI_Datos.Close()

        ' These loaders run only after the first reader is closed, so at most one reader from this
        ' method is open at a time.
        LoadLicenseDates()
        LoadRecordingState()

        'Cogemos si las facturas van controladas por la fecha o el numero
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(95058) & BranchCode & LicenseSerial & StringTable.GetText(13245))
        If DRI_Datos.Read Then
            If IsDBNull(DRI_Datos(StringTable.GetText(9413))) Then
                InvoicesControlledByDate = False
            Else
                ' The flag is True only when the column equals the fixed comparison text; DBNull
                ' gives False, and no row leaves the previous value.
                InvoicesControlledByDate = IIf(DRI_Datos(StringTable.GetText(9413)) = StringTable.GetText(60799), True, False)
            End If
        End If
        DRI_Datos.Close()

        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(95216) & BranchCode & LicenseSerial & StringTable.GetText(13245))
        If DRI_Datos.Read Then
            If IsDBNull(DRI_Datos(StringTable.GetText(9413))) Then
                ControlOption2 = False
            Else
                ControlOption2 = IIf(DRI_Datos(StringTable.GetText(9413)) = StringTable.GetText(60799), True, False)
            End If
        End If
        DRI_Datos.Close()

        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(95370) & BranchCode & LicenseSerial & StringTable.GetText(13245))
        If DRI_Datos.Read Then
            If IsDBNull(DRI_Datos(StringTable.GetText(9413))) Then
                ControlOption3 = False
            Else
                ControlOption3 = IIf(DRI_Datos(StringTable.GetText(9413)) = StringTable.GetText(60799), True, False)
            End If
        End If
        DRI_Datos.Close()

        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(95528))
        If DRI_Datos.Read Then
            ' DBNull gives state 1; with no row, LastSaleState keeps its earlier value.
            LastSaleState = IIf(IsDBNull(DRI_Datos(StringTable.GetText(9391))), 1, DRI_Datos(StringTable.GetText(9391)))
        End If
        DRI_Datos.Close()

        'Cogemos la ultima venta de salas para sacar si las lineas son todas abiertas o cerradas
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(95655))
        If DRI_Datos.Read Then
            LastRoomSaleState = IIf(IsDBNull(DRI_Datos(StringTable.GetText(9391))), 1, DRI_Datos(StringTable.GetText(9391)))
        End If
        DRI_Datos.Close()

        'Cogemos la impresora local de hosteleria
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(95789) & BranchCode & LicenseSerial & StringTable.GetText(13245))
        If DRI_Datos.Read Then
            LocalHospitalityPrinter = IIf(IsDBNull(DRI_Datos(StringTable.GetText(95912))), StringTable.GetText(6833), DRI_Datos(StringTable.GetText(95912)))
        End If
        DRI_Datos.Close()

        ' The prefix starts at a fixed default and is replaced only if the query returns a row.
        DatabasePrefix = StringTable.GetText(95945)
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(95958))
        If DRI_Datos.Read Then
            DatabasePrefix = DRI_Datos(StringTable.GetText(9402))
        End If
        DRI_Datos.Close()

        AutoSettingEnabled = False

        ' With a row, the setting is enabled only when the column equals 1. With no row, a default
        ' row is written and the setting is enabled, so the next load finds that row.
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(96100) & BranchCode & LicenseSerial & StringTable.GetText(13245))
        If DRI_Datos.Read Then
            If DRI_Datos(StringTable.GetText(9391)) = 1 Then AutoSettingEnabled = True
        Else
            Dim RC As Int32 = dbConnection.GrabacionBD(StringTable.GetText(96254) & BranchCode & LicenseSerial & StringTable.GetText(13071))
            AutoSettingEnabled = True
        End If
        DRI_Datos.Close()

        'Si entran las facturas sin escaner
        InvoicesWithoutScanner = False
        ' This is an existence test: any row at all sets the flag, whatever its contents.
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(96408))
        If DRI_Datos.Read Then
            InvoicesWithoutScanner = True
        End If
        DRI_Datos.Close()

        'Comprobamos entran los presupesto sin escanear
        QuotesWithoutScanner = False
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(96540))
        If DRI_Datos.Read Then
            QuotesWithoutScanner = True
        End If
        DRI_Datos.Close()

        ' These two flags are only ever set to True here, so a True value from an earlier load
        ' survives even when no row is found.
        SQL = StringTable.GetText(96680)
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(SQL)
        If DRI_Datos.Read Then
            PendingSalesFound = True
            SalesRefreshNeeded = True
        End If
        DRI_Datos.Close()

        ' Each contact slot's found flag comes from the return value; the slots are loaded in the
        ' order 5, 4, 3, 1, 2.
        ContactFound5 = LoadContactDetails(dbConnection, 5, ContactName5, ContactNumber5)
        ContactFound4 = LoadContactDetails(dbConnection, 4, ContactName4, ContactNumber4)
        ContactFound3 = LoadContactDetails(dbConnection, 3, ContactName3, ContactNumber3)
        ContactFound1 = LoadContactDetails(dbConnection, 1, ContactName1, ContactNumber1)
        ContactFound2 = LoadContactDetails(dbConnection, 2, ContactName2, ContactNumber2)

        '************************************
        'Cogemos las series de las facturas
        '************************************
        LoadRegisterStatus()
        ' SkipFallbackQuery takes the result of IsAdminUser, evaluated after the register status
        ' has been loaded.
        SkipFallbackQuery = IsAdminUser()


        '***************************************
        'Cogemos las series de los presupuestos
        '***************************************
        QuoteSeriesId = -1
        QuoteSeriesCode = StringTable.GetText(6833)

        SecondQuoteSeriesId = -1
        SecondQuoteSeriesCode = StringTable.GetText(6833)

        'Llenamos Fecha/hora de siempre tiene que estar
        DateTimeCounter = 0

        LoadOwnerInfo()
        AdminRecordExists = HasAdminRecord()
        StoredName = GetStoredName()
        AdminCodeRecordExists = HasAdminRecordForCode()

        ' The licence is only decided here, after the owner and admin checks above it have run.
        IsLicensed = HasValidLicense()
        ConfigRowExists = HasConfigRow()
        SettingRowExists = HasSettingRow()
        UserRowExists = HasUserRow()

        LoadAdditionalSettings()

        CompanyName = GetCompanyName()
        ' RunSync is called after CompanyName has been refreshed.
        RunSync()

        'cogemos si es equipo maestro
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(96814))
        If DRI_Datos.Read Then
            IsMasterStation = True
        End If
        DRI_Datos.Close()

        'Comprobamos que esten las teclas tactiles correctamente sobre todo el anular y cancelar
        Dim rc1 = dbConnection.Update_BD_Local(StringTable.GetText(96946), StringTable.GetText(96989) & ClientAddress & StringTable.GetText(97008), "", False, StringTable.GetText(97043), False, "", "", "", -1)
        Dim rc2 = dbConnection.Update_BD_Local(StringTable.GetText(65933), StringTable.GetText(97084), "", False, StringTable.GetText(97043), False, "", "", "", -1)

        'mapa de mesas
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(97105))
        If DRI_Datos.Read() Then
            HasTableMap = True
        End If
        DRI_Datos.Close()

        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(97224))
        If DRI_Datos.Read() Then
            HasRoomLayout = True
        End If
        DRI_Datos.Close()

        ' The flag is reset and then set again on both branches, so it always reflects the latest
        ' query.
        SpecialOptionEnabled = False
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(97349))
        If DRI_Datos.Read() Then
            SpecialOptionEnabled = True
        Else
            SpecialOptionEnabled = False
        End If
        DRI_Datos.Close()

        'Miramos si tiene salas virtuales
        HasPendingRecord = False
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(97479))
        If DRI_Datos.Read() Then
            HasPendingRecord = True
        End If
        DRI_Datos.Close()

        SQL = StringTable.GetText(15159)
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(SQL)
        If DRI_Datos.Read Then
            ' CurrentUserRole changes only when a row exists and the column is non-null; otherwise
            ' it keeps its earlier value.
            If Not IsDBNull(DRI_Datos(StringTable.GetText(13605))) Then CurrentUserRole = DRI_Datos(StringTable.GetText(13605))
        End If
        DRI_Datos.Close()

        'Miramos si tiene hostelera abierto
        HospitalityOpen = False
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(97617))
        If DRI_Datos.Read() Then
            HospitalityOpen = True
        End If
        DRI_Datos.Close()

        '****************************
        'Copiar Facturas a la Nube
        CopyInvoicesToCloud = False
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(97795))
        If DRI_Datos.Read Then
            CopyInvoicesToCloud = True
        Else
            CopyInvoicesToCloud = False
        End If
        DRI_Datos.Close()

        'Salas Virtuales
        HasVirtualRooms = False
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(97922))
        If DRI_Datos.Read Then
            HasVirtualRooms = True
        End If
        DRI_Datos.Close()

        '***********************************
        'Cogemos si tiene Ticketbai ACTIVADO
        Dim cConexion = New FacturacionElectronicaPV.ConexionNet(Connection)
        ' Data and the pending-send count are loaded only when TicketBai is enabled; otherwise
        ' TicketBaiPendingSends keeps its previous value.
        TicketBaiEnabled = FacturacionElectronicaPeru.FuncionesComunes.TieneActivadoTicketbai(cConexion)
        If TicketBaiEnabled Then
            FacturacionElectronicaPeru.FuncionesComunes.CargarDatosTicketBai(cConexion)
            TicketBaiPendingSends = FacturacionElectronicaPeru.FuncionesComunes.EnviosPendientesTicketBai(cConexion)
        End If

        '***********************************
        'Cogemos si tiene Verifactu ACTIVADO
        VeriFactuEnabled = FacturacionElectronicaPeru.FuncionesComunes.TieneActivadoVeriFactu(cConexion)
        If VeriFactuEnabled Then
            FacturacionElectronicaPeru.FuncionesComunes.CargarDatosVeriFactu(cConexion)
            VeriFactuPendingSends = FacturacionElectronicaPeru.FuncionesComunes.EnviosPendientesVeriFactu(cConexion)
        End If

        LoadPendingUpdateFlag()
        LoadAdminFlag()

        OptionalFeatureEnabled = False
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(98047))
        If DRI_Datos.Read() Then
            OptionalFeatureEnabled = True
        End If
        DRI_Datos.Close()

        'Cogemos el numero de serie que se va a poner por defecto en las facturas borradas
        'Ahora el algoritmo busca primero el 35. Tipo ventas
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(StringTable.GetText(98183) & BranchCode & LicenseSerial & StringTable.GetText(13245))
        ' DBNull gives a fixed default series; with no row, DeletedInvoiceSeries keeps its earlier
        ' value.
        If DRI_Datos.Read Then
            If IsDBNull(DRI_Datos(StringTable.GetText(9413))) Then
                DeletedInvoiceSeries = StringTable.GetText(27176)
            Else
                DeletedInvoiceSeries = DRI_Datos(StringTable.GetText(9413))
            End If

        End If
        DRI_Datos.Close()

        'Cogemos si hay pendiente de sacar los datos que faltan de los clientes de dic2013
        PendingClientDataFix = False
        SQL = StringTable.GetText(98345)
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(SQL)
        If DRI_Datos.Read Then
            If Not IsDBNull(DRI_Datos(StringTable.GetText(9402))) Then
                If DRI_Datos(StringTable.GetText(9402)) = StringTable.GetText(60799) Then
                    PendingClientDataFix = False
                End If
            End If
        Else
            ' When no row exists, a row is written so that later loads find one.
            Dim CampoPrecio = dbConnection.GrabacionBD(StringTable.GetText(98477))
            PendingClientDataFix = False
        End If
        DRI_Datos.Close()

        'Cogemos si hay pendiente de sacar los datos que faltan de los clientes de dic2013
        PendingClientDataFix = False
        SQL = StringTable.GetText(98631)
        DRI_Datos = dbConnection.ConsultaBD_DataTableReader(SQL)
        ' True only when the column equals the fixed comparison text; DBNull or a different value
        ' leaves it False, and no row triggers the write below.
        If DRI_Datos.Read Then
            If Not IsDBNull(DRI_Datos(StringTable.GetText(9402))) Then
                If DRI_Datos(StringTable.GetText(9402)) = StringTable.GetText(60799) Then
                    PendingClientDataFix = True
                End If
            End If
        Else
            Dim CampoPrecio = dbConnection.GrabacionBD(StringTable.GetText(98758))
            PendingClientDataFix = False
        End If
        DRI_Datos.Close()
    End Sub

End Module
End Namespace
