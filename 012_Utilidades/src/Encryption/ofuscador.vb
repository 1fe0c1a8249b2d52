' Reads an encoded byte stream, optionally DES-decrypts it and then deflate-decompresses it, and
' returns the resulting bytes; a separate 32-bit FNV-1a string hash sits alongside. DecodeStream
' skips a three-byte header and reads one flag byte whose inverted bits pick the stages, with
' decrypted output feeding the inflation stage. Both stages write into static MemoryStreams that
' every call reuses, so DecodeLocked serializes calls on syncRoot. DecodeWithFallback tries the
' locked path first and decodes directly if that raises HostProtectionException.
Imports Utilidades
Namespace Global.Encryption
'''<summary>
'''FNV-1a 32-bit hash
'''</summary>
Friend NotInheritable Class FnvHash
''' <summary>
''' Nothing or an empty string returns the offset basis 2166136261 unchanged.
''' </summary>
Friend Shared Function ComputeFnvHash(ByVal value As String) As UInteger
Dim hash As UInteger = 2166136261UI 'offset basis
If value IsNot Nothing Then


For index As Integer = 0 To value.Length - 1


' Each UTF-16 code unit is XORed into the hash, multiplied by the FNV prime in Long arithmetic,
' and masked back to 32 bits, so the product never overflows UInteger.
hash = CUInt(((AscW(value.Chars(index)) Xor CLng(hash)) * 16777619L) And &HFFFFFFFFL)

Next
End If
Return hash
End Function
End Class
Friend Class ResourceDecoder
''' <summary>
''' MaxValue and MinValue act as sentinels meaning the buffer size should come from the input length
''' rather than a fixed capacity.
''' </summary>
Shared Sub New()
decryptCapacity = Integer.MaxValue
inflateCapacity = Integer.MinValue
decryptedStream = New IO.MemoryStream(0)
inflatedStream = New IO.MemoryStream(0)
syncRoot = New Object()
End Sub
Public Sub New()

End Sub
''' <summary>
''' Finds the token in the assembly's full name and turns its 16 hex digits into 8 key bytes; a
''' "null" token, a missing token or any parse error returns Nothing.
''' </summary>
Private Shared Function GetPublicKeyToken(ByVal assembly As Reflection.Assembly) As Byte()
Try
Dim full As String = assembly.FullName
Dim start = full.IndexOf("PublicKeyToken=")
If start < 0 Then start = full.IndexOf("publickeytoken=")
If start < 0 Then Return Nothing


' Moves past the 15 characters of the matched prefix to the first hex digit.
start += 15
If full(start) = "n"c OrElse full(start) = "N"c Then
Return Nothing
End If
Dim tokenText As String
tokenText = full.Substring(start, 16)
Dim tokenValue = Long.Parse(tokenText, Globalization.NumberStyles.HexNumber)


Dim tokenBytes As Byte() = BitConverter.GetBytes(tokenValue)
' On a little-endian machine BitConverter yields the lowest byte first, so reversing restores text
' order: "0123456789abcdef" becomes 01 23 45 67 89 AB CD EF.
Array.Reverse(tokenBytes)
Return tokenBytes
Catch
Return Nothing
End Try
End Function
Private Shared decryptCapacity As Integer
Private Shared inflateCapacity As Integer
Private Shared decryptedStream As IO.MemoryStream = Nothing
Private Shared inflatedStream As IO.MemoryStream = Nothing
Private Const DefaultSeed As Byte = &H61
Private Shared syncRoot As Object
''' <summary>
''' The lock matters because DecodeStream clears and refills the shared static streams.
''' </summary>
Friend Shared Function DecodeLocked(ByVal source As IO.Stream) As Byte()
SyncLock syncRoot
Return DecodeStream(DefaultSeed, source)
End SyncLock
End Function
Friend Shared Function DecodeWithFallback(ByVal seed As Long, ByVal source As IO.Stream) As Byte()
Try
Return DecodeLocked(source)
Catch ex As Security.HostProtectionException
Return DecodeStream(DefaultSeed, source)
End Try
End Function
Friend Shared Function DecodeStream(ByVal seed As Long, ByVal source As IO.Stream) As Byte()
Dim current As IO.Stream = source
Dim result As IO.MemoryStream = Nothing
' The three header bytes are read and discarded.
For index = 1 To 3
source.ReadByte()
Next
' Stored flags are inverted: stored 0xF5 becomes 0xFF0A, setting both 0x2 (decrypt) and 0x8
' (inflate); at end of stream ReadByte gives -1, which inverts to 0, so neither stage runs.
Dim flags As UInt16 = CType(source.ReadByte() And &HFFFF, UInt16)
flags = CType(Not flags, UInt16)
If (flags And &H2) <> &H0 Then
Dim des As New Security.Cryptography.DESCryptoServiceProvider()
Dim iv As Byte() = New Byte(7) {}
' After the flag byte come an 8-byte IV and then an 8-byte key.
source.Read(iv, 0, 8)
des.IV = iv


Dim key As Byte() = New Byte(7) {}
Dim keyRead As Integer = source.Read(key, 0, 8)
Dim allZero As Boolean = True
For Each keyByte As Byte In key
If keyByte <> 0 Then
allZero = False
Exit For
End If
Next keyByte
' A key of only zero bytes is replaced by the executing assembly's public key token.
If allZero Then
key = GetPublicKeyToken(Reflection.Assembly.GetExecutingAssembly())
End If
des.Key = key
If decryptedStream Is Nothing Then
If decryptCapacity = Integer.MaxValue Then
decryptedStream.Capacity = CInt(source.Length)
Else
decryptedStream.Capacity = decryptCapacity
End If
End If
decryptedStream.SetLength(0)
decryptedStream.Position = 0
Dim transform As Security.Cryptography.ICryptoTransform = des.CreateDecryptor()
Dim inputSize As Integer = transform.InputBlockSize
Dim outputSize As Integer = transform.OutputBlockSize
Dim outputBuffer As Byte() = New Byte(transform.OutputBlockSize - 1) {}
Dim inputBuffer As Byte() = New Byte(transform.InputBlockSize - 1) {}
Dim position As Integer = CInt(source.Position)
' Only full blocks go through TransformBlock while more than one block remains; with 24 bytes
' left, two blocks are streamed and the last 8 go to TransformFinalBlock, which handles padding.
While position + inputSize < source.Length
Dim read As Integer = source.Read(inputBuffer, 0, inputSize)
Dim written As Integer = transform.TransformBlock(inputBuffer, 0, inputSize, outputBuffer, 0)
decryptedStream.Write(outputBuffer, 0, written)
position += inputSize
End While
source.Read(inputBuffer, 0, CInt(source.Length - position))
Dim end_result As Byte() = transform.TransformFinalBlock(inputBuffer, 0, CInt(source.Length - position))
decryptedStream.Write(end_result, 0, end_result.Length)


' Rewound decrypted output becomes the input for inflation.
current = decryptedStream
current.Position = 0
result = decryptedStream
End If


If (flags And &H8) <> &H0 Then

If inflatedStream Is Nothing Then
If inflateCapacity = Integer.MinValue Then
inflatedStream.Capacity = CInt(current.Length) * 2
Else
inflatedStream.Capacity = inflateCapacity
End If
End If
inflatedStream.SetLength(0)
inflatedStream.Position = 0
' Inflation reads from the source itself when the decryption flag was clear.
Dim inflater As New IO.Compression.DeflateStream(current, IO.Compression.CompressionMode.Decompress)
Dim chunkSize As Integer = 1000
Dim chunk As Byte() = New Byte(chunkSize - 1) {}
Dim bytesRead As Integer
Do
bytesRead = inflater.Read(chunk, 0, chunkSize)
If bytesRead > 0 Then
inflatedStream.Write(chunk, 0, bytesRead)
End If
Loop While bytesRead >= chunkSize
result = inflatedStream
End If
If result IsNot Nothing Then
Return result.ToArray()
End If
' With neither flag set, the rest of the source after the flag byte is returned unchanged.
Dim remaining As Byte() = New Byte(CInt(source.Length - source.Position) - 1) {}
source.Read(remaining, 0, remaining.Length)
Return remaining
End Function
End Class
End Namespace
