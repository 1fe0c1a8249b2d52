Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Windows.Forms
Imports System.IO

Public Class EnvioCashKeeper
    ''' <summary>
    ''' Every instance shares this one socket, so a connection opened by one call is reused by later
    ''' calls.
    ''' </summary>
    Public Shared s As New System.Net.Sockets.Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

    Public Function EnviarVenta(nroTicket As String, total As Double, host As String, port As String) As Boolean
        Dim retorno As Boolean = False
        Try
            ' Or evaluates both sides, so a Nothing host or port throws and the Catch returns
            ' False.
            If host.Length = 0 Or port.Length = 0 Then
                Return False
            End If
            If ConexionCerrada() Then connect(host, port)
            ' A total of 12.5 is sent as "1250" cents, giving "GSV|104|A1|4|3|1250" for ticket A1.
            Dim valor As String = CLng(Math.Round(total * 100)).ToString(System.Globalization.CultureInfo.InvariantCulture)
            Dim resultado As String() 'Declaro un arreglo de tipo cadena donde almacenaré la respuesta del servidor
            Dim datos As String = "GSV|104|" & nroTicket & "|4|3|" & valor 'genear formato venta
            Dim buffer_env As Byte() = Encoding.ASCII.GetBytes(datos)
            Dim bytesenv As Integer = s.Send(buffer_env) 'enviar venta al cashkeeper
            'Recibir
            Dim buffer_rec(1023) As Byte
            ' One Receive call reads at most 1024 bytes, and only that chunk is decoded.
            Dim bytesrec As Integer = s.Receive(buffer_rec)
            'Decodificar array de bytes recibidos
            Dim arr_char As Char()
            ReDim arr_char(bytesrec - 1)
            Dim enc_dec As Decoder = Encoding.UTF8.GetDecoder()
            Dim charCount As Integer = enc_dec.GetChars(buffer_rec, 0, bytesrec, arr_char, 0)
            Dim texto_rec As New String(arr_char)
            resultado = texto_rec.Split("|") 'resultado obtenido del servidor
            ' True means only that the send and receive finished; the reply fields are not
            ' checked.
            retorno = True
        Catch ex As Exception
            retorno = False
        End Try
        Return retorno
    End Function
    Public Function ConsultarVenta(nroTicket As String, total As Double, host As String, port As String) As Boolean
        Dim retorno As Boolean = False
        Try
            If host.Length = 0 Or port.Length = 0 Then
                Return False
            End If
            ' A failed connect is swallowed inside connect, so this still tests the socket's real
            ' state.
            If connect(host, port) = True Then
                Dim resultado As String() 'Declaro un arreglo de tipo cadena donde almacenaré la respuesta del servidor
                Dim datos As String = "GST|109|" & nroTicket 'generar formato consulta
                Dim buffer_env As Byte() = Encoding.ASCII.GetBytes(datos)
                Dim bytesenv As Integer = s.Send(buffer_env) 'enviar busqueda al cashkeeper
                'Recibir
                Dim buffer_rec(1023) As Byte
                Dim bytesrec As Integer = s.Receive(buffer_rec)
                'Decodificar array de bytes recibidos
                Dim arr_char As Char()
                ReDim arr_char(bytesrec - 1)
                Dim enc_dec As Decoder = Encoding.UTF8.GetDecoder()
                Dim charCount As Integer = enc_dec.GetChars(buffer_rec, 0, bytesrec, arr_char, 0)
                Dim texto_rec As New String(arr_char)
                resultado = texto_rec.Split("|") 'resultado obtenido del servidor
                ' A reply without a "|" makes resultado(1) throw, and the Catch then shows
                ' the error message.
                MessageBox.Show("Número de comprobante " & resultado(1), "Reimprimir", MessageBoxButtons.OK)
                retorno = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Reimprimir", MessageBoxButtons.OK)
        End Try
        Return retorno
    End Function
    Private Function connect(host As String, port As String) As Boolean
        If (IsNumeric(port)) Then
            ' Only a literal IP is accepted; a host name throws here, outside this method's Try.
            Dim ip As IPAddress = IPAddress.Parse(host) 'Definiendo variable tipo IP y estableciendo el valor
            Dim ep As New IPEndPoint(ip, Convert.ToInt32(port)) 'Definiendo variable tipo IPendpoint y estableciendo el puerto y la ip
            Try
                If ConexionCerrada() Then
                    s.Close()
                    s = New System.Net.Sockets.Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
                End If
                s.Connect(ep) 'Conectamos el socket al server
            Catch ex As Exception
            End Try
        Else
        End If
        Return s.Connected
    End Function
    ''' <summary>True when the socket was never connected or the device has closed it: Connected stays True after the
    ''' peer closes, and the socket then reads as ready with nothing to read.</summary>
    Private Shared Function ConexionCerrada() As Boolean
        Return s.Connected = False OrElse (s.Poll(0, SelectMode.SelectRead) AndAlso s.Available = 0)
    End Function
    Private Shared Function IsNumeric(Port As String) As Boolean
        Dim number As Integer
        If Integer.TryParse(Port, number) Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
