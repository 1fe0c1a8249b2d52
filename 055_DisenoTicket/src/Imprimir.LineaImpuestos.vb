' Builds fixed-width ticket lines and looks up article descriptions for Imprimir: FormatTicketLine
' right-aligns two values into columns after the text, and ObtenerNombreArticulo reads ARTICULOS
' through the shared _connection.
Imports UtilidadesNet
Imports System.Drawing.Printing
Imports ThoughtWorks.QRCode.Codec
Imports System.Math


Partial Public Class Imprimir

    Private Function FormatTicketLine(ByVal Ancho As Integer, cadena As String, padignizqui As String, padigdere As String) As String

        Do While Len(padigdere) < 10
            padigdere = Chr(&H20) & padigdere
        Loop
        Do While Len(padignizqui) < 9
            padignizqui = Chr(&H20) & padignizqui
        Loop

        ' The two columns plus the space take 20 characters, so with Ancho 40 the text gets 20,
        ' padded or cut.
        Dim longminiaCadena As Integer = Ancho - 20
        If Len(cadena) < longminiaCadena Then
            Do While Len(cadena) < longminiaCadena
                cadena = cadena & " "
            Loop
        Else
            cadena = Mid(cadena, 1, longminiaCadena)
        End If

        Return cadena & padignizqui & " " & padigdere
    End Function
    Private Function ObtenerNombreArticulo(ByVal codigo As Long) As String
        Dim nombre_art As String = ""
        Dim sql = "SELECT DESCRIPCION FROM ARTICULOS WHERE CODIGO_ARTICULO=" & CStr(codigo)
        Dim dtb As DataTableReader = _connection.ConsultaBD_DataTableReader(sql)
        ' No matching row or a null DESCRIPCION both yield an empty string.
        If dtb.Read() Then
            nombre_art = IIf(IsDBNull(dtb.Item("DESCRIPCION")), "", dtb.Item("DESCRIPCION"))
        End If
        Return nombre_art
    End Function

End Class
