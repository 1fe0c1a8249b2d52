' Sustituto de la biblioteca ComprobacionQR_PG (no está en el repositorio ni en NuGet): sólo CRC8.calculate, el
' dígito de control del identificador TicketBAI (CRC-8, polinomio 0x07, valor inicial 0, sobre los bytes UTF-8 del
' identificador), que se añade como tres cifras.
Namespace ComprobacionQR_PG
    Public Class CRC8
        Public Shared Function calculate(texto As String) As String
            Dim crc As Integer = 0
            For Each b As Byte In Text.Encoding.UTF8.GetBytes(texto)
                crc = crc Xor b
                For i As Integer = 1 To 8
                    crc = If((crc And &H80) <> 0, ((crc << 1) Xor &H7) And &HFF, (crc << 1) And &HFF)
                Next
            Next
            Return crc.ToString("000")
        End Function
    End Class
End Namespace
