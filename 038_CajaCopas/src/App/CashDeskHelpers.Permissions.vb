' Loads twenty Boolean permission flags for the current branch and license through two queries on
' Connection2, ten flags per query. Each query text is a fixed prefix, then BranchCode, then
' LicenseSerial, then a closing text. Each returned row is matched by its name column against ten
' fixed names, and a value of -1 in its value column sets that flag to True. When a query returns
' no rows, all ten flags in that group get one default chosen from inicio, and a row is written
' locally for each flag. After both groups, a profile check can force Permission4 on, so that
' check must stay last.
Imports Caja_Copas
Namespace Global.App
Partial Module CashDeskHelpers


    ''' <summary>
    ''' Works on outside state: it reads inicio, CurrentProfile, BranchCode and LicenseSerial, and
    ''' overwrites Permission1 through Permission20. The two query blocks run one after the other on
    ''' one reader variable, so each reader is closed before the next is opened.
    ''' </summary>
    Public Sub RunSync()

        Dim ConsultaDT2 As Data.DataTableReader
        ' BranchCode and LicenseSerial are joined directly, with nothing between them, so the
        ' query matches on the two values written side by side.
        ConsultaDT2 = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(91047) & BranchCode & LicenseSerial & StringTable.GetText(13245))
        ' HasRows decides between two paths. If any row comes back, the loop applies only the
        ' names that are present. With no rows at all, the Else branch seeds every flag in the
        ' group.
        If ConsultaDT2.HasRows = True Then
            Do While ConsultaDT2.Read = True

                ' Each row is checked against all ten names, not just until the first match. A row
                ' with a name outside these ten changes no flag. A flag whose name never shows up
                ' keeps whatever value it had before this call.
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(91217) Then
                    ' The value column is compared with -1, the integer form of True in Visual
                    ' Basic. Any other value, such as 0 or 1, sets the flag to False.
                    Permission1 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(91274) Then
                    Permission2 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(91327) Then
                    Permission3 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(91376) Then
                    Permission4 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(91425) Then
                    Permission5 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(91480) Then
                    Permission6 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(91535) Then
                    Permission7 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(91590) Then
                    Permission8 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(91639) Then
                    Permission9 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                ' If the same name comes back in more than one row, the last row read decides the
                ' flag, because later rows overwrite earlier ones.
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(91698) Then
                    Permission10 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If

            Loop
        Else

            ' The default depends on inicio. When inicio = 1, every flag in the group starts
            ' False. Any other value, such as 0 or 2, starts every flag True.
            Dim autorizado As Boolean = IIf(inicio = 1, False, True)
            ' auto is the integer copy of autorizado, written into each seeded row: 0 with False
            ' and -1 with True. This matches the -1 test used when rows are read back.
            Dim auto As Integer = IIf(inicio = 1, 0, -1)

            ' Each flag is set in memory just before its row is written, so the in-memory value
            ' and the stored value come from the same default.
            Permission1 = autorizado
            ' Each seeded row text starts with a name-specific prefix, then adds the value part
            ' built from auto, then the branch and license part.
            Dim cadena As String = StringTable.GetText(91755)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            ' The branch and license are concatenated in the same order as in the read query,
            ' BranchCode followed by LicenseSerial.
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            ' Every seeded row goes to the same local target given by text 45890. The trailing
            ' empty strings and False are passed the same way for all twenty inserts.
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission2 = autorizado
            cadena = StringTable.GetText(91828)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission3 = autorizado
            cadena = StringTable.GetText(91897)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission4 = autorizado
            cadena = StringTable.GetText(91962)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission5 = autorizado
            cadena = StringTable.GetText(92027)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission6 = autorizado
            cadena = StringTable.GetText(92098)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission7 = autorizado
            cadena = StringTable.GetText(92169)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission8 = autorizado
            cadena = StringTable.GetText(92240)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission9 = autorizado
            cadena = StringTable.GetText(92305)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            ' Permission10 gets the same default as the other nine, and its own row is written
            ' below in the same format.
            Permission10 = autorizado
            cadena = StringTable.GetText(92380)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")

        End If
        ' The first reader is closed here on both paths, before the variable is reused for the
        ' second query.
        ConsultaDT2.Close()

        ' The second group uses its own query prefix but the same branch and license joining and
        ' the same closing text as the first.
        ConsultaDT2 = Connection2.ConsultaBD_DataTableReader(StringTable.GetText(92453) & BranchCode & LicenseSerial & StringTable.GetText(13245))
        ' This is handled separately from the first group. One group can be read from stored rows
        ' while the other is seeded with defaults in the same call.
        If ConsultaDT2.HasRows = True Then
            Do While ConsultaDT2.Read = True

                ' The name column and value column are the same as in the first group. Only the
                ' ten names and the flags they set are different.
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(92619) Then
                    ' As in the first group, only -1 gives True. A missing name leaves
                    ' Permission11 as it was.
                    Permission11 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(92672) Then
                    Permission12 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(92721) Then
                    Permission13 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(92766) Then
                    Permission14 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(92811) Then
                    Permission15 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(92862) Then
                    Permission16 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(92913) Then
                    Permission17 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(92964) Then
                    Permission18 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(93009) Then
                    Permission19 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If
                If ConsultaDT2.Item(StringTable.GetText(171)) = StringTable.GetText(93064) Then
                    ' Permission20 is the last name checked for each row of the second reader.
                    Permission20 = IIf(ConsultaDT2.Item(StringTable.GetText(9391)) = -1, True, False)
                End If

            Loop
        Else

            ' The default is recomputed from inicio in the same way. With inicio = 1, Permission11
            ' through Permission20 all become False and each seeded row carries 0.
            Dim autorizado As Boolean = IIf(inicio = 1, False, True)
            Dim auto As Integer = IIf(inicio = 1, 0, -1)

            ' The set, build and insert sequence repeats for the ten flags of the second group,
            ' using a different name prefix for each row.
            Permission11 = autorizado
            Dim cadena As String = StringTable.GetText(93117)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission12 = autorizado
            cadena = StringTable.GetText(93186)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission13 = autorizado
            cadena = StringTable.GetText(93251)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission14 = autorizado
            cadena = StringTable.GetText(93312)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission15 = autorizado
            cadena = StringTable.GetText(93373)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission16 = autorizado
            cadena = StringTable.GetText(93440)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission17 = autorizado
            cadena = StringTable.GetText(93507)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission18 = autorizado
            cadena = StringTable.GetText(93574)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission19 = autorizado
            cadena = StringTable.GetText(93635)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")
            Permission20 = autorizado
            cadena = StringTable.GetText(93706)
            cadena &= StringTable.GetText(45877) & CStr(auto) & StringTable.GetText(4143)
            cadena &= StringTable.GetText(90937) & BranchCode & LicenseSerial & StringTable.GetText(4143)
            ' This is the last seeded row of the second group. After it, all twenty flags have
            ' been assigned on this path.
            Connection2.Insert_BD_Local(StringTable.GetText(45890), cadena, "", False, "")

        End If
        ' Closes the second reader once its rows or defaults have been handled.
        ConsultaDT2.Close()


        ' This runs after both groups are loaded, so for a matching CurrentProfile it overrides
        ' whatever value Permission4 got from stored rows or defaults. Moving it above either
        ' block would let that block overwrite it. A non-matching profile leaves Permission4
        ' unchanged.
        If CurrentProfile = StringTable.GetText(93775) Then Permission4 = True

    End Sub

End Module
End Namespace
