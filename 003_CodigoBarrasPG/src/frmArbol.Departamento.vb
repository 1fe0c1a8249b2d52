' Normalises the stored department text into one of a small set of LETRERO_MENU entries that act
' as group names. The departamento_r field holds the raw text, and departamento() uppercases it
' and matches it against a fixed table of LETRERO_MENU entries. A matched entry is replaced by its
' group's entry, and an unmatched one is returned uppercased but otherwise unchanged.
Imports System.Media
Imports Npgsql
Imports System.Drawing.Printing
Imports LocucionVoz.TextoVoz
Imports LocucionVoz.VozTexto
Imports System.Security.Cryptography

Partial Public Class frmArbol
    Inherits Form

    ''' <summary>
    ''' Raw department text read only by departamento(), which uppercases it first, so its letter
    ''' case does not change which case is matched.
    ''' </summary>
    Dim departamento_r As String

    ''' <summary>
    ''' The function name doubles as the return variable, so each assignment below overwrites the
    ''' uppercased text that is returned when no case matches.
    ''' </summary>
    Friend Function departamento() As String
        departamento = UCase(departamento_r)
        ' Cases are tested in order and the first equal one wins, so if two LETRERO_MENU entries
        ' held the same text, the later case would never be reached.
        Select Case departamento
            ' Cases 172 through 11633 map only to entries 13340, 13373 or 13420; for example, text
            ' equal to LETRERO_MENU(226) returns LETRERO_MENU(13420), as 199, 332 and 11610 also
            ' do.
            Case LETRERO_MENU(172)
                departamento = LETRERO_MENU(13340)
            Case LETRERO_MENU(165)
                departamento = LETRERO_MENU(13373)
            Case LETRERO_MENU(199)
                departamento = LETRERO_MENU(13420)
            Case LETRERO_MENU(226)
                departamento = LETRERO_MENU(13420)
            Case LETRERO_MENU(249)
                departamento = LETRERO_MENU(13373)
            Case LETRERO_MENU(274)
                departamento = LETRERO_MENU(13340)
            Case LETRERO_MENU(7122)
                departamento = LETRERO_MENU(13373)
            Case LETRERO_MENU(332)
                departamento = LETRERO_MENU(13420)
            Case LETRERO_MENU(355)
                departamento = LETRERO_MENU(13340)
            Case LETRERO_MENU(11610)
                departamento = LETRERO_MENU(13420)
            Case LETRERO_MENU(422)
                departamento = LETRERO_MENU(13373)
            Case LETRERO_MENU(395)
                departamento = LETRERO_MENU(13373)
            Case LETRERO_MENU(11633)
                departamento = LETRERO_MENU(13340)
            ' Cases 11658 through 12027 map only to entries 13459, 13498 or 13543.
            Case LETRERO_MENU(11658)
                departamento = LETRERO_MENU(13459)
            Case LETRERO_MENU(11689)
                departamento = LETRERO_MENU(13498)
            Case LETRERO_MENU(11720)
                departamento = LETRERO_MENU(13498)
            Case LETRERO_MENU(11747)
                departamento = LETRERO_MENU(13543)
            Case LETRERO_MENU(11776)
                departamento = LETRERO_MENU(13459)
            Case LETRERO_MENU(11805)
                departamento = LETRERO_MENU(13543)
            Case LETRERO_MENU(11840)
                departamento = LETRERO_MENU(13498)
            Case LETRERO_MENU(11867)
                departamento = LETRERO_MENU(13459)
            Case LETRERO_MENU(11892)
                departamento = LETRERO_MENU(13498)
            Case LETRERO_MENU(11919)
                departamento = LETRERO_MENU(13543)
            Case LETRERO_MENU(11950)
                departamento = LETRERO_MENU(13543)
            Case LETRERO_MENU(11981)
                departamento = LETRERO_MENU(13459)
            Case LETRERO_MENU(12010)
                departamento = LETRERO_MENU(13498)
            Case LETRERO_MENU(12027)
                departamento = LETRERO_MENU(13543)
            ' The remaining cases, a mix of indices in the 7000 and 13000 ranges, map only to
            ' entries 13596, 13645 or 13702.
            Case LETRERO_MENU(7172)
                departamento = LETRERO_MENU(13596)
            Case LETRERO_MENU(13253)
                departamento = LETRERO_MENU(13596)
            Case LETRERO_MENU(7239)
                departamento = LETRERO_MENU(13596)
            Case LETRERO_MENU(13270)
                departamento = LETRERO_MENU(13596)
            Case LETRERO_MENU(13287)
                departamento = LETRERO_MENU(13645)
            Case LETRERO_MENU(7193)
                departamento = LETRERO_MENU(13645)
            Case LETRERO_MENU(7246)
                departamento = LETRERO_MENU(13702)
            Case LETRERO_MENU(7218)
                departamento = LETRERO_MENU(13702)
            Case LETRERO_MENU(7153)
                departamento = LETRERO_MENU(13645)
            Case LETRERO_MENU(13308)
                departamento = LETRERO_MENU(13702)
            Case LETRERO_MENU(7284)
                departamento = LETRERO_MENU(13596)
            Case LETRERO_MENU(7265)
                departamento = LETRERO_MENU(13702)
            Case LETRERO_MENU(13323)
                departamento = LETRERO_MENU(13645)
        End Select
    End Function

End Class
