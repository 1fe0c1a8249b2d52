' Sustituto de la impresora (la cola de Windows, winspool, no está aquí): lo que se manda a una impresora en bruto
' (tickets, apertura del cajón) se añade, tal cual, al fichero que nombra la variable ARCHIVO_IMPRESORA
' (si falta, impresora.txt junto al programa). Sólo los miembros que llaman las partes.
Imports System.IO
Imports System.Text

Namespace Impresoras

    Public Class RawPrinterHelper

        Public Shared Function ArchivoImpresora() As String
            Dim archivo = Environment.GetEnvironmentVariable("ARCHIVO_IMPRESORA")
            If String.IsNullOrEmpty(archivo) Then archivo = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "impresora.txt")
            Return archivo
        End Function

        Public Shared Function SendStringToPrinter(szPrinterName As String, szString As String) As Boolean
            If String.IsNullOrEmpty(szPrinterName) Then Return False
            File.AppendAllText(ArchivoImpresora(), szString, Encoding.GetEncoding(28591))
            Return True
        End Function

    End Class

End Namespace
