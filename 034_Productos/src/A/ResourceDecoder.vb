' Turns a resource stream into plain bytes. After a 4-byte header, the payload may be
' DES-decrypted and then Deflate-decompressed, and the header's last byte, bit-inverted, selects
' which steps run. Decode runs the steps in that order and hands the decrypted stream on to the
' inflater. It returns the stream written last as an array. Both working streams are shared static
' buffers reused on every call, so DecodeSynchronized wraps Decode in a lock. DecodeStream falls
' back to an unlocked call only when taking the lock raises HostProtectionException.
' GetPublicKeyToken supplies the DES key when the stream carries an all-zero key field.
Imports Productos
Imports System.IO
Imports System.IO.Compression
Imports System.Security.Cryptography
Imports System.Reflection

Namespace Global.A
Friend Class ResourceDecoder
	Public Sub New()

	End Sub
	''' <summary>
	''' Shared work buffers, created empty by the static constructor and rewound to position 0 at
	''' the start of each decrypt or inflate pass rather than recreated.
	''' </summary>
	Private Shared ReadOnly decryptStream As MemoryStream = _
		Nothing
	Private Shared ReadOnly inflateStream As MemoryStream = _
		Nothing
	''' <summary>
	''' Sentinel capacities: Int32.MaxValue and Int32.MinValue mean size from the input, the source
	''' length for decryption and twice the current length for inflation.
	''' </summary>
	Private Shared ReadOnly decryptCapacity As Integer = _
		Int32.MaxValue
	Private Shared ReadOnly inflateCapacity As Integer = _
		Int32.MinValue
	Private Shared ReadOnly reservedFlag As Byte
	Private Shared ReadOnly lockObject As Object

	Shared Sub New()
		decryptStream = New MemoryStream(0)
		inflateStream = New MemoryStream(0)
		lockObject = New Object()
	End Sub

	''' <summary>
	''' Returns the simple name, the text before the first comma of the full name; a name without a
	''' comma is returned whole.
	''' </summary>
	Private Shared Function GetAssemblyName(ByVal sourceAssembly As Assembly) _
		As String
		Dim fullName As String = _
			sourceAssembly.FullName
		Dim index As Int32 = _
			fullName.IndexOf(","C)
		If index >= 0 Then
			' Get only the Name portion
			fullName = _
				fullName.Substring(0, _
					index)
		End If
		Return fullName
	End Function
	''' <summary>
	''' Reads the 16 hex digits after PublicKeyToken=, matched in either casing, into 8 bytes in
	''' written order; for example 0102030405060708 becomes bytes 01 through 08. Returns Nothing
	''' when the tag is missing, its value is null, or parsing throws.
	''' </summary>
	Private Shared Function GetPublicKeyToken(ByVal sourceAssembly As Assembly) _
		As Byte()
		Try
			Dim fullName As String = _
				sourceAssembly.FullName
			Dim index As Int32 = _
				fullName.IndexOf("PublicKeyToken=")

			If (index < 0) Then
				index = _
					fullName.IndexOf("publickeytoken=")
			End If

			If (index < 0) Then
				Return Nothing
			End If

			' 15 is the length of the tag text, so index now points at the first token character.
			index += 15

			If ((fullName.Chars(index) = _
					"n"c) OrElse (fullName.Chars(index) = _
					"N"c)) Then
				' No public token.
				Return Nothing
			End If

			Dim tokenText As String = _
				fullName.Substring(index, 16)
			Dim tokenValue As Long = _
				Long.Parse(tokenText, System.Globalization.NumberStyles.HexNumber)
			Dim tokenBytes As Byte() = _
				BitConverter.GetBytes(tokenValue)
			' GetBytes follows machine byte order, least significant first on little-endian
			' machines; reversing restores the order of the hex text.
			Array.Reverse(tokenBytes)

			Return tokenBytes
		Catch
		End Try
		Return Nothing
	End Function

	Friend Shared Function DecodeSynchronized(ByVal source As Stream) _
		As Byte()

		SyncLock lockObject
			Return Decode(97L, source)
		End SyncLock
	End Function
	Friend Shared Function DecodeStream(ByVal _
			flag As Int64, ByVal _
			source As Stream) As Byte()
		Try
			Return DecodeSynchronized(source)
		Catch ex As System.Security.HostProtectionException
			Return Decode(97L, source)
		End Try
	End Function
	''' <summary>
	''' Consumes the header from the current position, then decrypts and/or inflates what follows;
	''' with neither step selected it returns the rest of the source unchanged.
	''' </summary>
	Friend Shared Function Decode(ByVal _
			flag As Int64, ByVal _
			source As Stream) As Byte()

		Dim current As Stream = _
			source
		Dim result As MemoryStream = _
			Nothing

		Dim i As Int32
		' Skips header bytes 1 to 3; only the fourth carries flags.
		For i = 1 To 4 - 1
			source.ReadByte()
		Next i

		Dim flags As UInt16 = _
			CUShort(source.ReadByte())
		' The byte is complemented before testing, so a step is selected when its bit is clear in
		' the stored byte. Example: stored 0xF5 becomes 0xFF0A, which has both bit 2 (decrypt) and
		' bit 8 (inflate) set.
		flags = _
			Not flags

		If (flags And 2) _
				<> 0 Then
			Dim des As DESCryptoServiceProvider = _
				New DESCryptoServiceProvider()

			' Layout after the header: 8-byte IV, 8-byte key, then ciphertext up to the end of the
			' stream.
			Dim iv As Byte() = _
				New Byte(8 - 1) {}
			Dim ivRead As Int32 = _
				source.Read(iv, _
					0, 8)
			des.IV = iv

			Dim key As Byte() = _
				New Byte(8 - 1) {}

			source.Read(key, _
				0, 8)
			Dim keyIsEmpty As Boolean = True
			For Each b As Byte In key

				If b <> 0 Then
					keyIsEmpty = False
					Exit For
				End If
			Next b
			' An all-zero key field means the key is taken from the executing assembly's public
			' key token instead.
			If keyIsEmpty Then
				key = GetPublicKeyToken(Assembly.GetExecutingAssembly())
			End If
			des.Key = key
			If (decryptStream Is Nothing) Then
				If (decryptCapacity = _
						Int32.MaxValue) Then
					decryptStream.Capacity = CInt(source.Length)
				Else
					decryptStream.Capacity = decryptCapacity
				End If
			End If
			decryptStream.Position = 0
			Dim decryptor As ICryptoTransform = _
				des.CreateDecryptor()

			Dim inputBlockSize As Int32 = _
				decryptor.InputBlockSize
			Dim outputBlockSize As Int32 = _
				decryptor.OutputBlockSize

			Dim outputBlock As Byte() = _
				New Byte(decryptor.OutputBlockSize - 1) {}
			Dim inputBlock As Byte() = _
				New Byte(decryptor.InputBlockSize - 1) {}
			Dim position As Int32 = _
				CInt(source.Position)
			' Whole blocks are transformed while more than one block remains, leaving 1 to 8 bytes
			' (the DES block size) for TransformFinalBlock, which strips padding. Example:
			' ciphertext from position 20 to length 60 is transformed in blocks at 20, 28, 36 and
			' 44; the loop stops at 52 because 52 + 8 is not below 60.
			While position _
					+ inputBlockSize < _
					source.Length

				Dim blockRead As Int32 = _
					source.Read(inputBlock, _
						0, inputBlockSize)
				Dim transformed As Int32 = _
					decryptor.TransformBlock(inputBlock, _
						0, inputBlockSize, outputBlock, _
						0)
				decryptStream.Write(outputBlock, _
					0, transformed)
				position += inputBlockSize

			End While

			Dim lastRead As Int32 = _
				source.Read(inputBlock, _
					0, CInt(source.Length - position))
			Dim finalBlock As Byte() = _
				decryptor.TransformFinalBlock(inputBlock, _
					0, CInt(source.Length - position))
			decryptStream.Write(finalBlock, _
				0, finalBlock.Length)

			' The decrypted stream, rewound, becomes both the input for the inflate step and the
			' result if no inflation follows.
			current = decryptStream

			current.Position = 0
			result = decryptStream
		End If

		If (flags And 8) _
				<> 0 Then


			' Need an expandable byte array stream
			If (inflateStream Is Nothing) Then
				If (inflateCapacity = _
						Int32.MinValue) Then
					inflateStream.Capacity = CInt(current.Length) * 2
				Else
					inflateStream.Capacity = inflateCapacity
				End If
			End If
			inflateStream.Position = 0

			' Inflates current, which is either the decrypted buffer or the raw source positioned
			' just after the header.
			Dim inflater As DeflateStream = _
				New DeflateStream(current, CompressionMode.Decompress)
			Const bsize As Int32 = 1000
			Dim buffer As Byte() = _
				New Byte(bsize - 1) {}
			Dim byteRead As Int32
			' Copies in 1000-byte chunks and stops at the first read shorter than a full chunk.
			Do
				byteRead = inflater.Read(buffer, 0, bsize)
				If byteRead > 0 Then
					inflateStream.Write(buffer, 0, byteRead)
				End If
			Loop While byteRead >= bsize

			result = inflateStream
		End If

		If result _
				IsNot Nothing Then
			Return result.ToArray()
		End If

		' No step selected: everything after the 4-byte header is returned as stored.
		Dim remaining As Byte() = _
			New Byte(source.Length - source.Position - 1) {}
		Dim remainingRead As Int32 = _
			source.Read(remaining, _
				0, remaining.Length)
		Return remaining
	End Function

End Class
End Namespace
