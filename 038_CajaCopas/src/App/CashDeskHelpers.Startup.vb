' Reads cash-register state from the database and decides whether a director dialog must be shown.
' LoadRegisterStatus fills IsRegisterOpen and UserName, which ShowDirectorDialog refreshes first
' and then combines with a pending-record check and two per-sale checks. GetCurrentRecording reads
' a recording value and inserts a row when none exists. IsRecordingActive compares the stored
' value with the same text that GetCurrentRecording returns after that insert.
Imports Caja_Copas
Namespace Global.App
Partial Module CashDeskHelpers


    Public Sub RunStartupStatements()
        EnsureRecordExists(StringTable.GetText(57268))
        EnsureRecordExists(StringTable.GetText(22204))
        EnsureRecordExists(StringTable.GetText(93792))
        EnsureRecordExists(StringTable.GetText(93813))
    End Sub

    Public Sub LoadRegisterStatus()
        ' Resetting before the query means an empty result leaves the register closed with no
        ' user, instead of keeping earlier values.
        IsRegisterOpen = False
        UserName = ""

        Dim reader As DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(93832))
        If reader.Read Then
            ' A null status column counts as closed, and a null user counts as an empty name.
            IsRegisterOpen = CBool(IIf(IsDBNull(reader(StringTable.GetText(93887))), False, reader(StringTable.GetText(93887))))
            UserName = CStr(IIf(IsDBNull(reader(StringTable.GetText(93924))), "", reader(StringTable.GetText(93924))))
        End If
        reader.Close()
    End Sub

    ''' <summary>
    ''' Returns True without a dialog when no rule asks for one. Returns False when no user is set
    ''' or owner is Nothing. Otherwise returns whether the dialog closed with OK.
    ''' </summary>
    Public Function ShowDirectorDialog(owner As Object, formSize As Size, Optional grantPermission As Boolean = False) As Boolean
        LoadRegisterStatus()
        'comprobar si hay tickets sin solucionar
        Dim reader As DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(93951))
        ' HasPendingRecord is shared state, set when the query yields at least one row.
        HasPendingRecord = reader.Read
        reader.Close()

        Dim tienePermisos As Boolean = grantPermission
        'comprobar permisos si no setea permisos por parametro
        If CurrentSaleNumber > 0 Then
            If IsRegisterOpen Then
                reader =
                  Connection2.ConsultaBD_DataTableReader(
                    StringTable.GetText(44586) & CurrentSaleNumber)
                ' Each check can only raise the flag to True; neither clears a True passed in.
                If reader.Read AndAlso Not IsDBNull(reader(StringTable.GetText(8975))) Then
                    tienePermisos = True
                End If
                reader.Close()
            End If
            If HasPendingRecord Then
                reader =
                  Connection2.ConsultaBD_DataTableReader(
                    StringTable.GetText(94089) & CurrentSaleNumber)
                If reader.Read AndAlso Not IsDBNull(reader(StringTable.GetText(94225))) Then
                    If CBool(reader(StringTable.GetText(94225))) Then tienePermisos = True
                End If
                reader.Close()
            End If
        End If
        ' When nothing set the flag, the dialog is skipped and the caller may go on.
        If Not tienePermisos Then
            Return True
        Else
            If String.IsNullOrWhiteSpace(UserName) Then
                Dim msgResult = MsgBox(StringTable.GetText(94260), MsgBoxStyle.Exclamation, StringTable.GetText(74270))
                Return False
            Else
                If owner Is Nothing Then Return False
                Using directorForm1 As New Caja_Copas.frmDirector(New Point(0, 0), formSize, owner, 587, 59)
                    Dim result = directorForm1.ShowDialog()
                    Return result = DialogResult.OK
                End Using
            End If
        End If
    End Function

    Public Sub LoadRecordingState()
        ' BranchCode and LicenseSerial are joined directly into the query between two fixed texts.
        Dim reader As DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(94394) & BranchCode & LicenseSerial & StringTable.GetText(13245))
        If reader.Read() Then
            ' A null value falls back to 1.
            ClientAddress = CStr(IIf(IsDBNull(reader(StringTable.GetText(29497))), 1, reader(StringTable.GetText(29497))))
        End If
        reader.Close()
        CurrentRecording = GetCurrentRecording()
    End Sub

    Public Function GetCurrentRecording() As String
        Dim recording As String = False
        Dim reader As DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(94505))
        If reader.Read() Then
            recording = reader(StringTable.GetText(9402))
        Else
            ' With no row, one is written and the active text is returned, so a first call yields
            ' the value that IsRecordingActive treats as active.
            Dim affectedRows = Connection2.GrabacionBD(StringTable.GetText(94630))
            recording = StringTable.GetText(60315)
        End If
        reader.Close()
        Return recording
    End Function

    Public Function IsRecordingActive() As Boolean
        Dim isActive As Boolean = False
        Dim reader As DataTableReader = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(94505))
        If reader.Read() Then
            ' No row gives False, and unlike GetCurrentRecording nothing is inserted here.
            If reader(StringTable.GetText(9402)) = StringTable.GetText(60315) Then isActive = True
        End If
        reader.Close()
        Return isActive
    End Function

End Module
End Namespace
