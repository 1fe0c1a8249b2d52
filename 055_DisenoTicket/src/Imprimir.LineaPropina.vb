' Builds one fixed-width ticket line: a label of the concept, decoded text and formatted
' percentage, cut or padded to 14 columns, then the tax amount right-aligned in 8 columns and the
' base-plus-tax total in the remaining width.
Imports Resources

Partial Public Class Imprimir

    Private Function FormatTicketLine(
        ByVal textoConcepto As String,
        ByVal porcentajeIva As Double,
        ByVal baseImponible As Double,
        ByVal anchoLinea As Integer
        ) As String

        Dim retorno As String = ""
        Dim concepto As String = textoConcepto & ResourceStrings.DecodeString(28706) & Format(porcentajeIva, ResourceStrings.DecodeString(58268)) & ResourceStrings.DecodeString(15292)
        ' A percentage of 21 on a base of 100 gives 21 here and 121 as the total.
        Dim importeIva As Double = baseImponible * (porcentajeIva / 100)
        Dim importeTotal As Double = baseImponible + importeIva
        Dim LEN_CODART As Integer = 14
        Dim LEN_IMPORTE As Integer = 8
        If concepto.Length > LEN_CODART Then concepto = concepto.Substring(0, LEN_CODART) 'recortamos
        retorno = concepto.PadRight(LEN_CODART) 'rellenamos con espacios por la derecha
        retorno &= AlignRight(FormatNumber(importeIva, 2), LEN_IMPORTE)
        ' With anchoLinea 40 and an 8-character tax column, 40 - 22 leaves 18 columns for the
        ' total.
        Dim ln As Integer = anchoLinea - retorno.Length
        retorno &= AlignRight(FormatNumber(importeTotal, 2), ln)

        Return retorno
    End Function

End Class
