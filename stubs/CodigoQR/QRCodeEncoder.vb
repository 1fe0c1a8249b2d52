' Sustituto del codificador QR de ThoughtWorks (ThoughtWorks.QRCode, que ningún registro sirve): sólo los miembros
' que llaman las partes; el código lo forma el paquete QRCoder.
Imports System.Drawing
Imports System.Text
Imports QRCoder

Namespace ThoughtWorks.QRCode.Codec

    Public Class QRCodeEncoder
        Public Enum ENCODE_MODE
            ALPHA_NUMERIC
            NUMERIC
            [BYTE]
        End Enum

        Public Property QRCodeEncodeMode As ENCODE_MODE = ENCODE_MODE.BYTE
        Public Property QRCodeScale As Integer = 4
        Public Property QRCodeVersion As Integer
        Public Property QRCodeBackgroundColor As Color = Color.White
        Public Property QRCodeForegroundColor As Color = Color.Black

        Public Function Encode(contenido As String, codificacion As Encoding) As Bitmap
            Using generador As New QRCodeGenerator()
                Dim datos = generador.CreateQrCode(contenido, QRCodeGenerator.ECCLevel.M, codificacion Is Encoding.UTF8, False, QRCodeGenerator.EciMode.Default, If(QRCodeVersion > 0, QRCodeVersion, -1))
                Using codigo As New QRCoder.QRCode(datos)
                    Return codigo.GetGraphic(QRCodeScale, QRCodeForegroundColor, QRCodeBackgroundColor, True)
                End Using
            End Using
        End Function
    End Class

End Namespace
