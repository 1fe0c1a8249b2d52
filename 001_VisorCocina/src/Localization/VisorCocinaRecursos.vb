' La tabla de textos de este accesor va cifrada en un recurso incrustado ("VisorCocina$") que no está en el
' repositorio: sin él, ReadString devuelve "" (no se descifra ni se suple ningún texto).
Namespace Localization
''' <summary>
''' Shared accessor over a decoded byte table of length-prefixed UTF-16 strings, looked up by byte
''' offset. The shared constructor loads the table once, before the first ReadString call.
''' </summary>
Friend Class StringResources
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Stays Nothing when the embedded resource cannot be found, and every ReadString then returns
    ''' an empty string.
    ''' </summary>
    Friend Shared ReadOnly ResourceData As Byte()

    ''' <summary>
    ''' The resource name is kept Base64-encoded and is decoded as UTF-8 before the manifest lookup,
    ''' so the lookup uses the decoded name, not the literal.
    ''' </summary>
    Shared Sub New()
        If StringResources.ResourceData Is Nothing Then
            Dim resourceName As String = "Vmlzb3JDb2NpbmEk"
            Dim nameBytes As Byte() = Convert.FromBase64String(resourceName)
            resourceName = System.Text.Encoding.UTF8.GetString(nameBytes, 0, nameBytes.Length)
            Dim resourceStream As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(resourceName)

            ' GetManifestResourceStream returns Nothing for a missing resource, and decoding is
            ' skipped in that case.
            If resourceStream IsNot Nothing Then StringResources.ResourceData = ResourceDecoder.DecodeResource(97L, resourceStream)
        End If
    End Sub

    ''' <summary>
    ''' index is a byte offset into the table, not a string ordinal. The top bits of the first byte
    ''' choose a big-endian byte length of one, two or four bytes, and that many bytes of UTF-16LE
    ''' text follow the prefix.
    ''' </summary>
    Friend Shared Function ReadString(index As Integer) As String
        Dim len As Integer = 0
        If StringResources.ResourceData Is Nothing Then Return String.Empty
        ' Example: a first byte of 0x0A (high bit clear) gives len 10, which is 5 characters read
        ' from index+1. The bytes 0x81 0x02 (pattern 10xxxxxx) give (0x01<<8) Or 0x02 = 258 bytes
        ' read from index+2. When both top bits are set, 30 bits are taken from four bytes.
        If (StringResources.ResourceData(index) And 128) = 0 Then
            len = StringResources.ResourceData(index)
            index += 1
        ElseIf (StringResources.ResourceData(index) And 64) = 0 Then
            len = (StringResources.ResourceData(index) And &H7F) << 8
            len = len Or StringResources.ResourceData(index + 1)
            index += 2
        Else
            len = (StringResources.ResourceData(index) And &H3F) << 24
            len = len Or CInt(StringResources.ResourceData(index + 1)) << 16
            len = len Or CInt(StringResources.ResourceData(index + 2)) << 8
            len = len Or StringResources.ResourceData(index + 3)
            index += 4
        End If
        ' A zero length returns an empty string without reading further. An offset past the end of
        ' the table throws IndexOutOfRangeException.
        If len < 1 Then
            Return String.Empty
        End If
        Dim ret As String = System.Text.Encoding.Unicode.GetString(StringResources.ResourceData, index, len)
        ' Interning makes repeated reads of the same offset return one shared string instance.
        Return String.Intern(ret)
    End Function
End Class

''' <summary>
''' Turns a resource stream into bytes. It skips a header, then DES-decrypts and/or inflates the
''' data according to flag bits; with neither bit set it returns the rest of the stream raw. Both
''' working buffers are shared static MemoryStreams, so calls must not overlap, and
''' DecodeSynchronized serialises them through syncRoot.
''' </summary>
Friend Class ResourceDecoder
    Private Shared ReadOnly syncRoot As Object
    Private Shared ReadOnly decryptCapacity As Integer
    Private Shared ReadOnly inflateCapacity As Integer
    Private Shared ReadOnly decryptBuffer As IO.MemoryStream = Nothing
    Private Shared ReadOnly inflateBuffer As IO.MemoryStream = Nothing
    Private Shared ReadOnly keyByte As Byte
    ''' <summary>
    ''' The buffers start empty and grow as DecodeStream writes to them.
    ''' </summary>
    Shared Sub New()
        decryptCapacity = Integer.MaxValue
        inflateCapacity = Integer.MinValue

        decryptBuffer = New System.IO.MemoryStream(0)
        inflateBuffer = New System.IO.MemoryStream(0)

        syncRoot = New Object()
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Returns the simple name, the part of FullName before the first comma; for example "App,
    ''' Version=…" gives "App".
    ''' </summary>
    Private Shared Function GetAssemblyName(assembly As System.Reflection.Assembly) As String
        Dim fullName As String = assembly.FullName
        Dim commaIndex As Integer = fullName.IndexOf(","c)
        If commaIndex >= 0 Then fullName = fullName.Substring(0, commaIndex)
        Return fullName
    End Function

    ''' <summary>
    ''' Reads the 16-hex-digit PublicKeyToken from the assembly's full name and returns its 8 bytes.
    ''' It returns Nothing when the token is absent or "null", or when any step throws, because
    ''' every exception is swallowed.
    ''' </summary>
    Private Shared Function GetPublicKeyToken(assembly As System.Reflection.Assembly) As Byte()
        Try
            Dim fullName As String = assembly.FullName
            Dim tokenIndex As Integer = fullName.IndexOf("PublicKeyToken=")
            If tokenIndex < 0 Then tokenIndex = fullName.IndexOf("publickeytoken=")
            If tokenIndex < 0 Then
                Return Nothing
            End If

            ' 15 is the length of "PublicKeyToken=", so the index moves to the first token
            ' character; an 'n' there marks a null token.
            tokenIndex += 15
            If fullName(tokenIndex) = "n"c OrElse fullName(tokenIndex) = "N"c Then
                Return Nothing
            End If

            Dim tokenText As String = fullName.Substring(tokenIndex, 16)
            Dim tokenValue As Long = Long.Parse(tokenText, System.Globalization.NumberStyles.HexNumber)
            ' BitConverter writes the Long in machine byte order. On little-endian machines the
            ' reversal restores the written digit order; for example the text 0011223344556677
            ' gives the bytes 00 11 22 … 77.
            Dim tokenBytes As Byte() = BitConverter.GetBytes(tokenValue)
            Array.Reverse(tokenBytes)
            Return tokenBytes
        Catch
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Holds syncRoot so that only one thread uses the shared buffers at a time.
    ''' </summary>
    Friend Shared Function DecodeSynchronized(stream As System.IO.Stream) As Byte()
        SyncLock syncRoot
            Return ResourceDecoder.DecodeStream(97L, stream)
        End SyncLock
    End Function

    ''' <summary>
    ''' Tries the locked path first. If the host forbids synchronisation and throws
    ''' HostProtectionException, it decodes without the lock.
    ''' </summary>
    Friend Shared Function DecodeResource(seed As Long, stream As System.IO.Stream) As Byte()
        Try
            Return ResourceDecoder.DecodeSynchronized(stream)
        Catch ex As System.Security.HostProtectionException
            Return ResourceDecoder.DecodeStream(97L, stream)
        End Try
    End Function

    ''' <summary>
    ''' Stream layout: three ignored bytes, then one flag byte stored inverted, then, for encrypted
    ''' data, an 8-byte IV and an 8-byte key, then the payload. Flag value 2 selects DES decryption
    ''' and value 8 selects inflation.
    ''' </summary>
    Friend Shared Function DecodeStream(seed As Long, stream As System.IO.Stream) As Byte()
        Dim source As System.IO.Stream = stream
        Dim result As System.IO.MemoryStream = Nothing

        ' Runs three times (1 To 3), discarding the header bytes that come before the flag byte.
        For i As Integer = 1 To 4 - 1
            stream.ReadByte()
        Next
        Dim flags As UShort = CUShort(stream.ReadByte())
        ' Example: a stored 0xFD inverts to 0xFF02, which selects decryption only; a stored 0xF5
        ' gives 0xFF0A, which selects both decryption and inflation.
        flags = CUShort(Not flags)
        If (flags And 2) <> 0 Then
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            Dim iv As Byte() = New Byte(7) {}
            Dim ivRead As Integer = stream.Read(iv, 0, 8)
            des.IV = iv

            Dim keyBytes As Byte() = New Byte(7) {}
            Dim keyRead As Integer = stream.Read(keyBytes, 0, 8)
            Dim keyIsEmpty As Boolean = True
            For Each b As Byte In keyBytes
                If b <> 0 Then
                    keyIsEmpty = False
                    Exit For
                End If
            Next
            If keyIsEmpty Then
                keyBytes = ResourceDecoder.GetPublicKeyToken(System.Reflection.Assembly.GetExecutingAssembly())

            End If
            des.Key = keyBytes

            If decryptBuffer Is Nothing Then
                If decryptCapacity = Integer.MaxValue Then
                    decryptBuffer.Capacity = CInt(stream.Length)
                Else
                    decryptBuffer.Capacity = decryptCapacity
                End If
            End If
            ' Rewinds the shared buffer so that each call writes from the start.
            decryptBuffer.Position = 0

            Dim transform As System.Security.Cryptography.ICryptoTransform = des.CreateDecryptor()
            Dim inputBlockSize As Integer = transform.InputBlockSize
            Dim outputBlockSize As Integer = transform.OutputBlockSize
            Dim outputBlock As Byte() = New Byte(transform.OutputBlockSize - 1) {}
            Dim inputBlock As Byte() = New Byte(transform.InputBlockSize - 1) {}

            ' Full blocks are transformed while more than one block remains, and the last block
            ' goes to TransformFinalBlock, which handles padding. Example: with 8-byte blocks and
            ' 24 payload bytes, two blocks pass through the loop and the last 8 are finalised.
            Dim position As Integer = CInt(stream.Position)
            While position + inputBlockSize < stream.Length
                stream.Read(inputBlock, 0, inputBlockSize)
                Dim written As Integer = transform.TransformBlock(inputBlock, 0, inputBlockSize, outputBlock, 0)
                decryptBuffer.Write(outputBlock, 0, written)
                position += inputBlockSize
            End While

            stream.Read(inputBlock, 0, CInt(stream.Length - position))
            Dim finalBlock As Byte() = transform.TransformFinalBlock(inputBlock, 0, CInt(stream.Length - position))
            decryptBuffer.Write(finalBlock, 0, finalBlock.Length)

            ' The decrypted bytes become the source for the inflate step, rewound so that
            ' decompression starts at their beginning.
            source = decryptBuffer
            source.Position = 0
            result = decryptBuffer
        End If

        ' Inflation reads from source. That is the decrypted buffer when value 2 was set, and
        ' otherwise the original stream just after the flag byte.
        If (flags And 8) <> 0 Then
            If inflateBuffer Is Nothing Then
                If inflateCapacity = Integer.MinValue Then
                    inflateBuffer.Capacity = CInt(source.Length) * 2
                Else
                    inflateBuffer.Capacity = inflateCapacity
                End If
            End If
            inflateBuffer.Position = 0

            ' DeflateStream expects raw deflate data, without a zlib or gzip header.
            Dim inflater As System.IO.Compression.DeflateStream = New System.IO.Compression.DeflateStream(source, System.IO.Compression.CompressionMode.Decompress)
            Dim chunkSize As Integer = 1000
            Dim chunk As Byte() = New Byte(chunkSize - 1) {}
            Dim readCount As Integer

            ' Copies 1000-byte chunks until a read returns less than a full chunk.
            Do
                readCount = inflater.Read(chunk, 0, chunkSize)
                If readCount > 0 Then
                    inflateBuffer.Write(chunk, 0, readCount)
                End If
            Loop While readCount >= chunkSize

            result = inflateBuffer
        End If

        ' result is set when either step ran; when both ran, the inflated bytes are returned.
        If result IsNot Nothing Then
            Return result.ToArray()
        End If

        ' With neither flag set, the rest of the stream after the flag byte is returned unchanged.
        ' This needs a seekable stream, for Length and Position.
        Dim remaining As Byte() = New Byte(CInt(stream.Length - stream.Position) - 1) {}
        Dim remainingRead As Integer = stream.Read(remaining, 0, remaining.Length)
        Return remaining
    End Function
End Class
End Namespace
