' Sustituto del codificador QR de ThoughtWorks (ThoughtWorks.QRCode.Codec.QRCodeEncoder, que no se sirve): los miembros
' que llama 008, que pasan el trabajo a QRCoder (NuGet). La versión 0 deja el tamaño del símbolo al codificador; el
' modo de bytes con UTF-8 codifica cualquier carácter.
Namespace ThoughtWorks.QRCode.Codec
    Public Class QRCodeEncoder
        Public Enum ENCODE_MODE
            ALPHA_NUMERIC
            NUMERIC
            [BYTE]
        End Enum

        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        Public Property QRCodeScale As Integer = 4
        Public Property QRCodeVersion As Integer = 0
        Public Property QRCodeBackgroundColor As Color = Color.White
        Public Property QRCodeForegroundColor As Color = Color.Black

        Public Function Encode(contenido As String, codificacion As Text.Encoding) As Bitmap
            Using generador As New Global.QRCoder.QRCodeGenerator()
                Using datos = generador.CreateQrCode(contenido, Global.QRCoder.QRCodeGenerator.ECCLevel.M, codificacion Is Text.Encoding.UTF8, False,
                                                     Global.QRCoder.QRCodeGenerator.EciMode.Default, If(QRCodeVersion > 0, QRCodeVersion, -1))
                    Using codigo As New Global.QRCoder.QRCode(datos)
                        Return codigo.GetGraphic(Math.Max(QRCodeScale, 1), QRCodeForegroundColor, QRCodeBackgroundColor, True)
                    End Using
                End Using
            End Using
        End Function

        Public Function Encode(contenido As String) As Bitmap
            Return Encode(contenido, Text.Encoding.UTF8)
        End Function
    End Class
End Namespace
