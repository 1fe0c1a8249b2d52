Namespace ComprobacionQR
    ''' <summary>El código de control CRC-8 del identificador TicketBAI y de su URL de QR (polinomio 0x07, tres cifras).</summary>
    Public Class CRC8
        Public Shared Function calculate(ByVal texto As String) As String
            Dim crc As Integer = 0
            For Each b As Byte In System.Text.Encoding.UTF8.GetBytes(texto)
                crc = crc Xor b
                For i As Integer = 1 To 8
                    crc = If((crc And &H80) <> 0, ((crc << 1) Xor &H7) And &HFF, (crc << 1) And &HFF)
                Next
            Next
            Return crc.ToString("000")
        End Function
    End Class

    ''' <summary>La comprobación del CIF es la de FuncionesComunes.</summary>
    Public Class CalculosCIFDNI
        Public Shared Function ValidarCIF(ByVal cif As String) As Boolean
            Return FuncionesComunes.Verificar_CIF(cif)
        End Function
    End Class
End Namespace

