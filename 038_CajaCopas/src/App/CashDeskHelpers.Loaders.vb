' Reads configuration, licence and user records through shared database connections and copies the
' results into module-level state such as IsAdmin, StartDate, ClientAddress, OwnerName and
' ServerPath, or returns them to the caller. Every query text comes from StringTable.GetText,
' joined with values like BranchCode, LicenseSerial, ClientAddress or a caller's argument. Each
' routine reads at most the first row of a DataTableReader. Call order matters where one routine's
' state feeds another's query: LoadLicenseDates refreshes ClientAddress first, and
' LoadContactDetails and LoadOwnerInfo embed ClientAddress without loading it, so it must already
' be set. LoadLicenseCredentials opens its own OLE DB connection to a file under the application
' startup path instead.
Imports Caja_Copas
Imports UtilidadesNet

Namespace Global.App
Partial Module CashDeskHelpers

    ''' <summary>
    ''' The delete and the insert are both keyed by BranchCode followed directly by LicenseSerial,
    ''' with no separator. Running the delete first means the new value replaces a matching earlier
    ''' row rather than being added beside it.
    ''' </summary>
    Public Sub SaveLocalValue(ByVal value As String)
        Connection2.Delete_BD_Local(StringTable.GetText(52616), "", False, StringTable.GetText(98908) & BranchCode & LicenseSerial & StringTable.GetText(13245))
        Connection2.Insert_BD_Local(StringTable.GetText(52616), StringTable.GetText(90937) & value & StringTable.GetText(98983) & BranchCode & LicenseSerial & StringTable.GetText(4143), "", False, "")
    End Sub

    Public Sub LoadAdminFlag()
        ' Resetting to False first keeps an earlier call's result from carrying over; afterwards
        ' either check alone is enough to raise the flag.
        IsAdmin = False
        Dim tabla_tracup As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(99046))
        If tabla_tracup.Read Then
            If Not IsDBNull(tabla_tracup(StringTable.GetText(9402))) Then
                If tabla_tracup(StringTable.GetText(9402)).ToString.Length > 0 Then
                    If tabla_tracup(StringTable.GetText(9402)).ToString = StringTable.GetText(60799) Then
                        IsAdmin = True
                    End If
                End If
            End If
        End If
        tabla_tracup.Close()

        ' The role check runs after the reader is closed and can only set the flag to True, never
        ' clear it.
        If LCase(CurrentUserRole) = StringTable.GetText(88678) Then
            IsAdmin = True
        End If
    End Sub

    Public Sub LoadPendingUpdateFlag()
        ' The flag only reflects whether the query returns any row; no column values are
        ' inspected.
        HasPendingUpdate = False
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(99190))
        If reader.Read Then HasPendingUpdate = True
        reader.Close()
    End Sub

    Public Function LoadLicenseDates() As Boolean
        Dim result As Boolean = False
        LoadClientAddress()
        ' ClientAddress is refreshed just above because this query embeds it, together with the
        ' current date formatted twice with the same pattern.
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(99317) & Format(Now, StringTable.GetText(55206)) & StringTable.GetText(99503) & Format(Now, StringTable.GetText(55206)) & StringTable.GetText(99628) & ClientAddress & StringTable.GetText(13245))
        If reader.Read Then
            ' Formatting each stored date and parsing it back with CDate keeps only what the
            ' format pattern includes. When no row is found, StartDate, EndDate and RemainingDays
            ' keep their previous values.
            StartDate = CDate(Format(reader(StringTable.GetText(99661)), StringTable.GetText(99686)))
            EndDate = CDate(Format(reader(StringTable.GetText(99697)), StringTable.GetText(99686)))
            ' No DBNull check guards this column, so a null value makes CInt throw.
            RemainingDays = CInt(reader(StringTable.GetText(24978)))
        End If
        reader.Close()
        Return result
    End Function

    Public Sub LoadClientAddress()
        Dim query As String = StringTable.GetText(94394) & BranchCode & LicenseSerial & StringTable.GetText(13245)
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(query)
        ' The key is BranchCode concatenated with LicenseSerial. If no row matches, ClientAddress
        ' keeps whatever value it already had.
        If reader.Read Then ClientAddress = CStr(reader(StringTable.GetText(29497)))
        reader.Close()
    End Sub

    Public Function GetStoredName() As String
        Dim result As String = ""
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(99722))
        If reader.Read Then
            ' The result is an empty string both when there is no row and when the column is null.
            If Not IsDBNull(reader(StringTable.GetText(99801))) Then result = CStr(reader(StringTable.GetText(99801)))
        End If
        reader.Close()
        Return result
    End Function

    Public Function HasAdminRecord() As Boolean
        Dim result As Boolean = False
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(99828))
        If reader.Read Then
            If Not IsDBNull(reader(StringTable.GetText(9402))) Then
                If reader(StringTable.GetText(9402)) = StringTable.GetText(60799) Then result = True
            End If
        End If
        reader.Close()
        Return result
    End Function

    Public Function HasAdminRecordForCode() As Boolean
        Dim result As Boolean = False
        ' Applies the same check as HasAdminRecord, but scoped to the BranchCode plus
        ' LicenseSerial key.
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(99968) & BranchCode & LicenseSerial & StringTable.GetText(13245))
        If reader.Read Then
            If Not IsDBNull(reader(StringTable.GetText(9402))) Then
                If reader(StringTable.GetText(9402)) = StringTable.GetText(60799) Then result = True
            End If
        End If
        reader.Close()
        Return result
    End Function

    Public Function LoadContactDetails(ByVal db As UtilidadesNet.ConexionNet, ByVal clientId As Long, ByRef contactAddress As String, ByRef interval As Integer) As String
        Dim result As String
        Dim reader As Data.DataTableReader
        Dim query As String = StringTable.GetText(100124) & CStr(clientId) & StringTable.GetText(100550) & ClientAddress & StringTable.GetText(13245)
        ' contactAddress is preset here so the caller still receives a default when no row
        ' matches. interval is left untouched in that case, so the caller's own value survives.
        contactAddress = StringTable.GetText(100607)
        reader = db.ConsultaBD_DataTableReader(query)
        result = ""
        If reader.Read Then
            contactAddress = CStr(IIf(IsDBNull(reader(StringTable.GetText(100622))), "", reader(StringTable.GetText(100622))))
            result = CStr(reader(StringTable.GetText(43130)))
            ' A null interval falls back to 35; a stored 10 gives 10. Phone and ContactInfo are
            ' module-level fields written here as a side effect, using empty strings for nulls.
            interval = CInt(IIf(IsDBNull(reader(StringTable.GetText(100635))), 35, reader(StringTable.GetText(100635))))
            Phone = CStr(IIf(IsDBNull(reader(StringTable.GetText(100662))), "", reader(StringTable.GetText(100662))))
            ContactInfo = CStr(IIf(IsDBNull(reader(StringTable.GetText(100693))), "", reader(StringTable.GetText(100693))))
        End If
        reader.Close()
        Return result
    End Function

    Public Function GetCompanyName() As String
        Dim result As String = StringTable.GetText(27612)
        Dim query As String = StringTable.GetText(100706)
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(query)
        ' The same fixed default text is returned when there is no row and when the column is
        ' null.
        If reader.Read Then result = CStr(IIf(IsDBNull(reader(StringTable.GetText(27597))), StringTable.GetText(27612), reader(StringTable.GetText(27597))))
        reader.Close()
        Return result
    End Function

    Public Sub LoadOwnerInfo()
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(100789) & ClientAddress & StringTable.GetText(13245))
        If reader.Read Then
            ' IsRegistered is only ever set to True here, so a missing row leaves it as it was.
            ' OwnerName and OwnerEmail are read without null checks.
            IsRegistered = True
            OwnerName = CStr(reader(StringTable.GetText(9402)))
            OwnerEmail = CStr(reader(StringTable.GetText(9391)))
        End If
        reader.Close()
    End Sub

    Public Sub ParseServerPath()
        HasCustomServer = False
        ServerPath = ""
        ' The custom-server branch runs only when the upper-cased first character of the
        ' connection string differs from a fixed character; otherwise ServerPath stays empty.
        If UCase(Mid(Connection.ConnectionString, 1, 1)) <> StringTable.GetText(6253) Then
            HasCustomServer = True
            ' The same text is appended to both the string being cut and the string being
            ' searched, so InStr positions line up. If the marker first appears at position 12,
            ' Mid keeps characters 1 to 11. If InStr returns 0, the length becomes -1 and Mid
            ' throws.
            ServerPath = Mid(Connection.ConnectionString & StringTable.GetText(100953), 1, InStr(1, LCase(Connection.ConnectionString & StringTable.GetText(100953)), StringTable.GetText(39678), CompareMethod.Binary) - 1)
            ServerPath &= StringTable.GetText(100962)
        End If
    End Sub

    Public Function IsAdminUser() As Boolean
        Dim result As Boolean = False
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(100975))
        If reader.Read Then
            ' Unlike HasAdminRecord, this method compares without a DBNull check first.
            If reader(StringTable.GetText(9402)) = StringTable.GetText(60799) Then result = True
        End If
        reader.Close()
        Return result
    End Function

    Public Sub EnsureRecordExists(ByVal code As String)
        ' The same code is embedded in both the lookup text and the insert text; the insert runs
        ' only when the lookup finds no row.
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(101131) & code & StringTable.GetText(13245))
        If Not reader.Read Then
            Connection2.ConsultaBD_DataTableReader(StringTable.GetText(101265) & code & StringTable.GetText(101388))
        End If
        reader.Close()
    End Sub

    Public Function RecordExists(ByVal table As String, ByVal condition As String) As Boolean
        Dim result As Boolean = False
        ' table and condition are appended verbatim, so condition must be a complete fragment that
        ' fits the fixed query text. Any returned row makes the result True.
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(65795) & table & StringTable.GetText(29422) & condition)
        If reader.Read Then result = True
        Return result
    End Function

    Public Sub RegisterPendingRecord(ByVal id As String)
        Dim query As String = StringTable.GetText(101409) & id
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(query)
        ' The write runs only when the preceding select finds a row for this id.
        If reader.Read Then
            Dim affected As Integer = Connection2.GrabacionBD(StringTable.GetText(101512) & id)
        End If
        reader.Close()
    End Sub

    Public Sub RegisterSecondaryRecord(ByVal id As String)
        Dim query As String = StringTable.GetText(101611) & id
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(query)
        If reader.Read Then
            ' This follows the same select-then-write gating as RegisterPendingRecord, using
            ' different query texts.
            Dim affected As Integer = Connection2.GrabacionBD(StringTable.GetText(101722) & id)
        End If
        reader.Close()
    End Sub

    Public Function GetRecordId(ByVal table As String) As Long
        Dim result As Long = -1L
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(101829) & table)
        ' The method returns -1 when the query returns no row.
        If reader.Read Then result = CLng(reader(StringTable.GetText(8331)))
        reader.Close()
        Return result
    End Function

    Public Function ComputeExpiryDate() As Date
        Dim reader As Data.DataTableReader
        Dim query As String
        Dim startHour, endHour As Integer
        ' The current hour is taken from the first two characters of the formatted time.
        Dim currentHour As Integer = CInt(Left(Format(Now, StringTable.GetText(101938)), 2))
        query = StringTable.GetText(101955) & BranchCode & StringTable.GetText(13245)
        reader = Connection2.ConsultaBD_DataTableReader(query)
        If reader.Read Then
            ' With errors suppressed, a failure on either line leaves Err set, so both hours fall
            ' back to the fixed defaults. If no row is found, both hours stay 0, the comparison
            ' below fails, and the result is Now.
            On Error Resume Next
            startHour = CInt(Left(Format(reader(StringTable.GetText(102093)), StringTable.GetText(50320)), 2))
            endHour = CInt(Left(Format(reader(StringTable.GetText(102118)), StringTable.GetText(50320)), 2))
            If Err.Number <> 0 Then
                startHour = CInt(StringTable.GetText(102139))
                endHour = CInt(StringTable.GetText(102148))
            End If
            On Error GoTo 0
        End If
        reader.Close()
        ComputeExpiryDate = Now
        ' This handles a window that crosses midnight. For example, with start 20, end 4 and
        ' current hour 2, the result is Now minus one day; at hour 5 it is Now. Only the day
        ' shifts, and the time of day is kept.
        If startHour > endHour Then
            If currentHour < endHour Then
                ComputeExpiryDate = Now.AddDays(-1)
            End If
        End If
    End Function

    Public Function HasValidLicense() As Boolean
        HasValidLicense = False
        ' Any runtime error from here on is skipped, so a failing query simply leaves the result
        ' False.
        On Error Resume Next
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(102157))
        If reader.Read Then
            reader.Close()
            reader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(102206))
            If reader.Read Then
                ' The result becomes True only when the first query returns a row and the second
                ' query's first row holds the fixed value.
                If reader(StringTable.GetText(9402)) = StringTable.GetText(102348) Then
                    HasValidLicense = True
                End If
                reader.Close()
            End If
        End If
        On Error GoTo 0
    End Function

    Private Function HasConfigRow() As Boolean
        Dim result As Boolean = False
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(102359))
        ' The result is True when the query returns at least one row; HasSettingRow and HasUserRow
        ' below follow the same pattern with their own queries.
        If reader.Read Then result = True
        reader.Close()
        Return result
    End Function

    Private Function HasSettingRow() As Boolean
        Dim result As Boolean = False
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(102501))
        If reader.Read Then result = True
        reader.Close()
        Return result
    End Function

    Private Function HasUserRow() As Boolean
        Dim result As Boolean = False
        Dim reader As Data.DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(102641))
        If reader.Read Then result = True
        reader.Close()
        Return result
    End Function

    Public Sub LoadLicenseCredentials(ByRef account As String, ByRef serial As String)
        ' Both outputs are cleared first, so they come back empty when no row exists or Open
        ' throws.
        account = ""
        serial = ""
        ' The connection string places Application.StartupPath between two fixed texts; this
        ' connection is opened and closed here, separate from Connection2.
        Dim connectionString As String = StringTable.GetText(14666) & Application.StartupPath & StringTable.GetText(14759)
        Dim localConnection As New System.Data.OleDb.OleDbConnection(connectionString)
        localConnection.Open()
        Dim localDb As New UtilidadesNet.ConexionNet(localConnection)
        Dim reader As Data.DataTableReader = localDb.ConsultaBD_DataTableReader(StringTable.GetText(15076))
        If reader.Read Then
            account = CStr(reader(StringTable.GetText(15137)))
            serial = CStr(reader(StringTable.GetText(15148)))
        End If
        localConnection.Close()
    End Sub

End Module
End Namespace
