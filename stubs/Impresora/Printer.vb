' Sustituto de la impresora de VB6 (Printer, de los PowerPacks, que no se usan aquí) y de la cola de Windows
' (winspool, ColaImpresion): no hay impresoras. Lo que se imprime se compone como texto, una línea por Print, con
' las columnas que marca CurrentX, y al terminar el documento (EndDoc) se añade al fichero de la impresora sustituta
' (RawPrinterHelper.ArchivoImpresora). Las imágenes no se dibujan. Sólo los miembros que llaman las partes.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Impresoras

    Public Class Printer
        ''' <summary>Caracteres por línea del papel de ticket del sustituto.</summary>
        Private Const COLUMNAS As Integer = 48
        Private ReadOnly _documento As New StringBuilder
        Private ReadOnly _linea As New StringBuilder

        Public Property DeviceName As String = ""
        Public Property Width As Single = 4000
        Public Property CurrentX As Single
        Public Property CurrentY As Single
        Public Property FontName As String = "Arial"
        Public Property FontSize As Single = 9
        Public Property FontBold As Boolean
        Public Property FontUnderline As Boolean
        Public Property DrawWidth As Short = 1
        Public Property Copies As Short = 1
        Public Property PrintAction As PrintAction

        Private ReadOnly Property AnchoCaracter As Single
            Get
                Return Width / COLUMNAS
            End Get
        End Property

        Public Function TextWidth(texto As String) As Single
            Return If(texto, "").Length * AnchoCaracter
        End Function

        Public Sub Write(texto As String)
            Dim columna = CInt(Math.Max(0, CurrentX) / AnchoCaracter)
            If columna > _linea.Length Then _linea.Append(" "c, columna - _linea.Length)
            _linea.Append(texto)
            CurrentX = _linea.Length * AnchoCaracter
        End Sub

        Public Sub Print(texto As String)
            Write(texto)
            _documento.AppendLine(_linea.ToString.TrimEnd())
            _linea.Clear()
            CurrentX = 0
            CurrentY += 240
        End Sub

        ''' <summary>Una raya de lado a lado, en su propia línea.</summary>
        Public Sub Line(x As Single, y As Single)
            If _linea.Length > 0 Then Print("")
            _documento.AppendLine(New String("-"c, COLUMNAS))
        End Sub

        Public Sub PaintPicture(imagen As Image, x As Single, y As Single, ancho As Single, alto As Single, x2 As Single, y2 As Single, ancho2 As Single, alto2 As Single)
        End Sub

        Public Sub NewPage()
            If _linea.Length > 0 Then Print("")
            _documento.Append(ChrW(12))
            CurrentY = 0
        End Sub

        Public Sub EndDoc()
            If _linea.Length > 0 Then Print("")
            If _documento.Length = 0 Then Return
            For i As Integer = 1 To Math.Max(1, CInt(Copies))
                File.AppendAllText(RawPrinterHelper.ArchivoImpresora(), _documento.ToString, Encoding.GetEncoding(28591))
            Next
            _documento.Clear()
            CurrentX = 0
            CurrentY = 0
        End Sub
    End Class

    Public Module ImpresorasInstaladas
        ''' <summary>Las impresoras instaladas: ninguna aquí; queda la impresora por defecto del sustituto.</summary>
        Public ReadOnly Property Printers As New List(Of Printer)
    End Module

    ''' <summary>
    ''' La cola de impresión de Windows (winspool) para trabajos en bruto: lo que se escribe entre StartDocPrinter y
    ''' EndDocPrinter se añade tal cual al fichero de la impresora sustituta.
    ''' </summary>
    Public Class ColaImpresion
        Public Shared Function OpenPrinter(szPrinter As String, ByRef hPrinter As IntPtr, pd As IntPtr) As Boolean
            hPrinter = New IntPtr(1)
            Return Not String.IsNullOrEmpty(szPrinter)
        End Function

        Public Shared Function StartDocPrinter(hPrinter As IntPtr, level As Int32, di As Object) As Boolean
            Return hPrinter <> IntPtr.Zero
        End Function

        Public Shared Function StartPagePrinter(hPrinter As IntPtr) As Boolean
            Return hPrinter <> IntPtr.Zero
        End Function

        Public Shared Function WritePrinter(hPrinter As IntPtr, pBytes As IntPtr, dwCount As Int32, ByRef dwWritten As Int32) As Boolean
            Dim datos(dwCount - 1) As Byte
            Marshal.Copy(pBytes, datos, 0, dwCount)
            Using f As New FileStream(RawPrinterHelper.ArchivoImpresora(), FileMode.Append)
                f.Write(datos, 0, dwCount)
            End Using
            dwWritten = dwCount
            Return True
        End Function

        Public Shared Function EndPagePrinter(hPrinter As IntPtr) As Boolean
            Return True
        End Function

        Public Shared Function EndDocPrinter(hPrinter As IntPtr) As Boolean
            Return True
        End Function

        Public Shared Function ClosePrinter(hPrinter As IntPtr) As Boolean
            Return True
        End Function
    End Class

End Namespace
