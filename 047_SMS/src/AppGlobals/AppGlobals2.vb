' Shared state and helpers for the application, held in one module: the open database connections,
' UI helpers, mail settings, colours, table names and the last history and send texts.
' LoadLastHistory and LoadLastSend fill LastHistoryText and LastSendText, and TryParseRange passes
' both to MessageSender.QueryStatus, so they should run before UpdateSendStatus. InsertLogEntry
' draws a fresh id from GetNextSendId before it builds its INSERT text, and InsertLogEntries
' repeats that once per item. EncodeTextWithKey and DecodeTextWithKey map between characters and
' their positions in one of two key strings chosen by a mode argument.
Imports SMS
Imports System.Data.OleDb

Namespace Global.AppGlobals
Module AppGlobals2
    ''' <summary>
    ''' Used as the adapter connection by LoadMonthlyReport, so it must be assigned before that
    ''' call.
    ''' </summary>
    Friend Connection As OleDbConnection
    Friend SecondaryConnection As OleDbConnection
    Friend Resizer As Utilidades.Redimensionar
    Friend Colorizer As Utilidades.Colorear
    Friend MailHost As String
    Friend MailUser As String
    Friend MailSender As String
    Friend MailSubject As String
    ''' <summary>
    ''' ShowPanelIfEnabled calls Contains on this value, so it must be assigned before that sub
    ''' runs.
    ''' </summary>
    Friend PanelFilter As String

    Friend Language As Utilidades.Idiomas
    Friend gc As New ControlAccesos

    Friend PrimaryColor As System.Drawing.Color
    Friend SecondaryColor As System.Drawing.Color

    Friend Const EncodedValueOne As String = "083097109112108101067111114112"
    Friend Const EncodedValueTwo As String = "046046115097109112108101099111114112046"
    Friend Const HistoryTable As String = "HISTORICO_ENVIOS"
    Friend Const FailedSendsTable As String = "ENVIOS_FALLIDOS"
    Friend Const SendsByClientTable As String = "ENVIOS_X_CLIENTES"
    Friend Const ChartTable As String = "GRAFICA"

    ''' <summary>
    ''' Both are reset to empty at the start of their Load subs and keep that empty value when no
    ''' row is read or the column fails the null check.
    ''' </summary>
    Friend LastHistoryText As String = "", LastSendText As String = ""

    ''' <summary>
    ''' Set once, when the module is first initialized, from the integer table.
    ''' </summary>
    Public DefaultLimit As Long = IntTable.GetInt(21568)

    ''' <summary>
    ''' Sends one request to the address taken from the string table. A response that arrives
    ''' returns one table flag, and any exception returns the other, so no error reaches the caller.
    ''' </summary>
    Friend Function IsInternetAvailable() As Boolean
        Dim address As New Uri(StringTable.GetString(32360))
        Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(address)
        Try
            Dim response As System.Net.WebResponse = request.GetResponse()
            ' Closing the response frees the underlying connection after the probe.
            response.Close()
            request = WebRequestHolder.Value
            Return IntTable.GetInt(21152) <> 0
        Catch ex As Exception
            request = WebRequestHolder.Value
            Return IntTable.GetInt(21156) <> 0
        End Try
    End Function

    ''' <summary>
    ''' Walks the text in fixed-width slices whose start, width and step come from the integer
    ''' table. Each slice is read as a number and turned into one character by Chr. Mid is 1-based,
    ''' and a slice that is not numeric makes CLng throw.
    ''' </summary>
    Friend Function ConvertFromCharCodes(ByVal text As String) As String
        Dim result As String = ""
        For index As Integer = IntTable.GetInt(21160) To Len(text) - 1 Step IntTable.GetInt(21168)
            result += Chr(CInt(CLng(Mid(text, index, IntTable.GetInt(21164)))))
        Next
        Return result
    End Function

    ''' <summary>
    ''' Reverses EncodeTextWithKey. Each numeric slice of the text, plus a table offset, is used as
    ''' a 1-based position in the selected key, and the character found there is appended.
    ''' </summary>
    Friend Function DecodeTextWithKey(ByVal text As String, ByVal mode As String) As String
        Dim firstKey As String = StringTable.GetString(32405)
        Dim secondKey As String = StringTable.GetString(32426)
        Dim result As String = "" : Dim position As Integer
        If Len(text) > IntTable.GetInt(21172) Then
            ' UCase makes the mode match case-insensitive. A mode that matches neither case, or
            ' text no longer than the threshold, gives an empty result.
            Select Case UCase(mode)
                Case StringTable.GetString(32447)
                    For index As Integer = IntTable.GetInt(21188) To Len(text) - IntTable.GetInt(21184) Step IntTable.GetInt(21212)
                        ' Val reads the leading digits of the slice, so a slice that is not
                        ' numeric gives 0 plus the offset. A position past the key's length makes
                        ' Mid$ return an empty string, so that step adds nothing.
                        position = CInt(Val(Mid$(text, index + IntTable.GetInt(21192), IntTable.GetInt(21196))) + IntTable.GetNumber(21200))
                        result += Mid$(firstKey, position, IntTable.GetInt(21208))
                    Next
                Case StringTable.GetString(32460)
                    For index As Integer = IntTable.GetInt(21220) To Len(text) - IntTable.GetInt(21216) Step IntTable.GetInt(21244)
                        position = CInt(Val(Mid$(text, index + IntTable.GetInt(21224), IntTable.GetInt(21228))) + IntTable.GetNumber(21232))
                        result += Mid$(secondKey, position, IntTable.GetInt(21240))
                    Next
            End Select
        End If
        Return result
    End Function

    ''' <summary>
    ''' For each character, InStr finds its position in the selected key, and that position minus a
    ''' table offset is appended as decimal text. A character missing from the key makes InStr
    ''' return 0, so the offset is appended negated.
    ''' </summary>
    Friend Function EncodeTextWithKey(ByVal text As String, ByVal mode As String) As String
        Dim firstKey As String = StringTable.GetString(32405)
        Dim secondKey As String = StringTable.GetString(32426)
        Dim result As String = ""
        If Len(text) > IntTable.GetInt(21248) Then
            Dim character As String
            Select Case UCase(mode)
                Case StringTable.GetString(32447)
                    For index As Integer = IntTable.GetInt(21264) To Len(text) - IntTable.GetInt(21260) Step IntTable.GetInt(21288)
                        character = Mid$(text, index + IntTable.GetInt(21268), IntTable.GetInt(21272))
                        result += CStr(InStr(IntTable.GetInt(21276), firstKey, character, CType(IntTable.GetInt(21280), CompareMethod)) - IntTable.GetInt(21284))
                    Next
                Case StringTable.GetString(32460)
                    For index As Integer = IntTable.GetInt(21296) To Len(text) - IntTable.GetInt(21292) Step IntTable.GetInt(21320)
                        character = Mid$(text, index + IntTable.GetInt(21300), IntTable.GetInt(21304))
                        result += CStr(InStr(IntTable.GetInt(21308), secondKey, character, CType(IntTable.GetInt(21312), CompareMethod)) - IntTable.GetInt(21316))
                    Next
            End Select
        End If
        Return result
    End Function
    ''' <summary>
    ''' Reads only the first row of the query. The inline If turns the null test into 1 or 0, which
    ''' is compared with a table value to decide whether the column is encoded.
    ''' </summary>
    Friend Sub LoadLastHistory(ByVal conn As Utilidades.ConexionBD)
        LastHistoryText = "" : Dim query As String = StringTable.GetString(32477)
        Dim reader As DataTableReader = conn.ConsultaBD_DataTableReader(query)
        If reader.Read() Then
            If If(IsDBNull(reader(StringTable.GetString(32596))), 1, 0) = IntTable.GetInt(21324) Then
                LastHistoryText = EncodeTextWithKey(CStr(reader(StringTable.GetString(32596))), StringTable.GetString(3494))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same flow as LoadLastHistory, with its own query but the same column name and encode mode.
    ''' </summary>
    Friend Sub LoadLastSend(ByVal conn As Utilidades.ConexionBD)
        LastSendText = "" : Dim query As String = StringTable.GetString(32607)
        Dim reader As DataTableReader = conn.ConsultaBD_DataTableReader(query)
        If reader.Read() Then
            If If(IsDBNull(reader(StringTable.GetString(32596))), 1, 0) = IntTable.GetInt(21328) Then
                LastSendText = EncodeTextWithKey(CStr(reader(StringTable.GetString(32596))), StringTable.GetString(3494))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the parts array with SQL fragments from the string table and values in turn, then
    ''' joins them into one INSERT statement. Text values go through EscapeSqlText, and field6 gets
    ''' the same replacement inline. Date and time come from Date.Now in the short formats of the
    ''' current culture.
    ''' </summary>
    Friend Sub InsertLogEntry(ByVal conn As Utilidades.ConexionBD, ByVal itemId As Long, ByVal field1 As String, ByVal field2 As String, ByVal field3 As String, ByVal field4 As String, ByVal field5 As String, ByVal field6 As String, ByVal field7 As String, ByVal flag As Boolean)
        ' Fetched first because GetNextSendId also advances the stored counter, so each call
        ' consumes one id.
        Dim sendId As Long = GetNextSendId(conn)
        Dim parts() As String = StringArrayFactory.Create(IntTable.GetInt(21332))
        parts(IntTable.GetInt(21336)) = StringTable.GetString(32728) : parts(IntTable.GetInt(21340)) = CStr(sendId)
        parts(IntTable.GetInt(21344)) = StringTable.GetString(7616) : parts(IntTable.GetInt(21348)) = CStr(itemId)
        parts(IntTable.GetInt(21352)) = StringTable.GetString(17285) : parts(IntTable.GetInt(21356)) = EscapeSqlText(field1)
        parts(IntTable.GetInt(21360)) = StringTable.GetString(17300) : parts(IntTable.GetInt(21364)) = EscapeSqlText(field2)
        parts(IntTable.GetInt(21368)) = StringTable.GetString(17300) : parts(IntTable.GetInt(21372)) = Date.Now.ToShortDateString()
        parts(IntTable.GetInt(21376)) = StringTable.GetString(17300) : parts(IntTable.GetInt(21380)) = Date.Now.ToShortTimeString()
        parts(IntTable.GetInt(21384)) = StringTable.GetString(33490) : parts(IntTable.GetInt(21388)) = EscapeSqlText(field3)
        parts(IntTable.GetInt(21392)) = StringTable.GetString(17285) : parts(IntTable.GetInt(21396)) = EscapeSqlText(field4)
        parts(IntTable.GetInt(21400)) = StringTable.GetString(33490) : parts(IntTable.GetInt(21404)) = EscapeSqlText(field5)
        parts(IntTable.GetInt(21408)) = StringTable.GetString(17285) : parts(IntTable.GetInt(21412)) = field6.Replace(StringTable.GetString(17292), StringTable.GetString(17295))
        parts(IntTable.GetInt(21416)) = StringTable.GetString(33490) : parts(IntTable.GetInt(21420)) = EscapeSqlText(field7)
        parts(IntTable.GetInt(21424)) = StringTable.GetString(7616)
        ' The flag chooses which of two table integers is written into the statement.
        Dim query As String = String.Concat(parts) & IIf(flag, IntTable.GetInt(21428), IntTable.GetInt(21432)) & StringTable.GetString(33497)
        Dim affectedRows As Integer = conn.GrabacionBD(query)
    End Sub
    ''' <summary>
    ''' Replaces every occurrence of one table string with another. Nothing is returned unchanged so
    ''' that Replace is never called on a null reference.
    ''' </summary>
    Private Function EscapeSqlText(ByVal text As String) As String
        If text Is Nothing Then Return text
        Return text.Replace(StringTable.GetString(17292), StringTable.GetString(17295))
    End Function
    ''' <summary>
    ''' Pairs itemIds(i) with values(i) by index, so values needs at least as many entries as
    ''' itemIds. conn is cast to ConexionBD, which throws for any other type. Each item gets its own
    ''' send id.
    ''' </summary>
    Friend Sub InsertLogEntries(ByVal conn As Object, ByVal itemIds As List(Of Long), ByVal values As List(Of String), ByVal field3 As String, ByVal field4 As String, ByVal field5 As String, ByVal field6 As String, ByVal field7 As String, ByVal flag As Boolean)
        Dim index As Long = IntTable.GetInt(21436)
        For index = IntTable.GetInt(21444) To itemIds.Count - IntTable.GetInt(21440) Step IntTable.GetInt(21448)
            InsertLogEntry(CType(conn, Utilidades.ConexionBD), itemIds(CInt(index)), StringTable.GetString(8014), values(CInt(index)), field3, field4, field5, field6, field7, flag)
        Next
    End Sub
    ''' <summary>
    ''' If the counter row exists, its current value is returned and the value plus a table
    ''' increment is written back. Otherwise a starting row is inserted holding the default plus the
    ''' increment, and the default is returned.
    ''' </summary>
    Friend Function GetNextSendId(ByVal conn As Utilidades.ConexionBD) As Long
        Dim sendId As Long = IntTable.GetInt(21452)
        Dim reader As DataTableReader = conn.ConsultaBD_DataTableReader(StringTable.GetString(33500))
        If reader.Read() Then
            sendId = CLng(reader(StringTable.GetString(33611)))
            Dim setClause As String = String.Concat(StringTable.GetString(33622), CStr(sendId + IntTable.GetInt(21456)), StringTable.GetString(2957))
            Dim condition As String = StringTable.GetString(33635)
            conn.Update_BD_Local(StringTable.GetString(33660), setClause, "", IntTable.GetInt(21460) <> 0, condition, IntTable.GetInt(21464) <> 0, "", "", "", CLng(IntTable.GetInt(21468)))
        Else
            Dim affectedRows As Integer = conn.GrabacionBD(String.Concat(StringTable.GetString(33693), CStr(sendId + IntTable.GetInt(21472)), StringTable.GetString(33798)))
        End If
        Return sendId
    End Function
    ''' <summary>
    ''' Both ByRef values are preset so callers get defined numbers on failure. They are overwritten
    ''' only when QueryStatus succeeds and the first split field equals the marker string.
    ''' </summary>
    Friend Function TryParseRange(ByRef firstValue As Long, ByRef lastValue As Long) As Boolean
        Dim result As Boolean = IntTable.GetInt(21476) <> 0
        firstValue = IntTable.GetInt(21480) : lastValue = IntTable.GetInt(21484)
        Dim response As String = ""
        Dim succeeded As Boolean = MessageSender.QueryStatus(LastHistoryText, LastSendText, response)
        If succeeded Then
            ' The split has a field limit from the table, so any extra delimiters stay inside the
            ' last field.
            Dim parts() As String = Split(response, StringTable.GetString(2957), IntTable.GetInt(21488), CType(IntTable.GetInt(21492), CompareMethod))
            If parts(IntTable.GetInt(21496)) = StringTable.GetString(2802) Then
                ' CLng throws if these fields are not numeric, and nothing here catches it.
                firstValue = CLng(parts(IntTable.GetInt(21508)))
                lastValue = CLng(parts(IntTable.GetInt(21512)))
                result = IntTable.GetInt(21516) <> 0
            End If
        End If
        Return result
    End Function
    ''' <summary>
    ''' Writes both parsed values into one SET clause, and does so only when TryParseRange reports
    ''' success. Otherwise the table is left untouched.
    ''' </summary>
    Friend Sub UpdateSendStatus(ByVal conn As Utilidades.ConexionBD)
        Dim firstValue As Long = IntTable.GetInt(21520), lastText As String = CStr(IntTable.GetInt(21524)), lastValue As Long = CLng(lastText), succeeded As Boolean = TryParseRange(firstValue, lastValue)
        ' lastText is rebuilt from the value TryParseRange returned, so the clause carries the
        ' parsed number and not the initial default.
        lastText = CStr(lastValue) : If succeeded Then
            Dim setClause As String = String.Concat(StringTable.GetString(11582), CStr(firstValue), StringTable.GetString(2957))
            setClause = String.Concat(setClause, StringTable.GetString(33815), lastText, StringTable.GetString(2957))
            conn.Update_BD_Local(StringTable.GetString(3928), setClause, "", IntTable.GetInt(21528) <> 0, "", IntTable.GetInt(21532) <> 0, "", "", "", CLng(IntTable.GetInt(21536)))
        End If
    End Sub
    ''' <summary>
    ''' Fills a new DataSet under a table name from the string table and binds the grid straight to
    ''' that table.
    ''' </summary>
    Friend Sub BindGridToQuery(ByVal dbConnection As OleDbConnection, ByVal grid As DataGridView)
        Dim query As String = StringTable.GetString(33830)
        Dim adapter As New OleDbDataAdapter(query, dbConnection)
        Dim data As New DataSet() : Dim rowCount As Integer = adapter.Fill(data, StringTable.GetString(33933))
        grid.DataSource = data.Tables(StringTable.GetString(33933))
    End Sub
    ''' <summary>
    ''' The query is assembled with the current month and day inserted between fixed fragments and
    ''' run on the module Connection. Any exception returns DataSetHolder.Value instead of
    ''' propagating.
    ''' </summary>
    Friend Function LoadMonthlyReport() As DataSet
        Dim report As New DataSet()
        Try
            Dim parts() As String = StringArrayFactory.Create(IntTable.GetInt(21540))
            parts(IntTable.GetInt(21544)) = StringTable.GetString(33954)
            parts(IntTable.GetInt(21548)) = CStr(Date.Now.Month)
            parts(IntTable.GetInt(21552)) = StringTable.GetString(13136)
            parts(IntTable.GetInt(21556)) = CStr(Date.Now.Day)
            parts(IntTable.GetInt(21560)) = StringTable.GetString(13183)
            Dim query As String = String.Concat(parts)
            Dim adapter As New OleDbDataAdapter(query, Connection)
            adapter.Fill(report, StringTable.GetString(12350))
            Return report
        Catch ex As Exception
            Return DataSetHolder.Value
        End Try
    End Function
    ''' <summary>
    ''' Sets visibility only when PanelFilter contains the marker. Otherwise the panel's current
    ''' visibility is left as it is.
    ''' </summary>
    Public Sub ShowPanelIfEnabled(ByVal panel As Panel)
        If PanelFilter.Contains(StringTable.GetString(3116)) Then panel.Visible = IntTable.GetInt(21564) <> 0
    End Sub

End Module
End Namespace
