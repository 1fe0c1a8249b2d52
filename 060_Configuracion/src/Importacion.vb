' Runs a check query on the form's OleDb connection and, when a column of its first row equals a
' given integer, runs a second command on the same connection. The SQL text and column name come
' from StringTable, which loads its byte payload once in its shared constructor and reads
' length-prefixed strings by byte offset. Any exception in the check is caught and ignored.
Imports Configuracion
Partial Public Class frmImportacion

    Inherits System.Windows.Forms.Form
    Private _connection As System.Data.OleDb.OleDbConnection

    Private Sub RunImportCheck()
        Try
            Dim aSQL As String = Resources.StringTable.DecodeString(11137)
            Dim aOleDbCommand As New System.Data.OleDb.OleDbCommand(aSQL, _connection)
            Dim aOleDbDataReader As System.Data.OleDb.OleDbDataReader = Nothing
            Try
                aOleDbDataReader = aOleDbCommand.ExecuteReader
            If aOleDbDataReader.Read Then
                ' Only the first row is tested; an empty result runs nothing.
                If aOleDbDataReader(Resources.StringTable.DecodeString(10934)) = Resources.IntLiterals.GetValue(6400) Then
                    ' The reader is closed before the second command runs on the same connection.
                    aOleDbDataReader.Close()
                    aOleDbCommand.Dispose()
                    aOleDbCommand = New System.Data.OleDb.OleDbCommand(Resources.StringTable.DecodeString(11275), _connection)
                    Dim aResult As Integer = aOleDbCommand.ExecuteNonQuery
                    aOleDbCommand.Dispose()
                End If
            End If
            Finally
                ' Closing an already closed reader is harmless, and aOleDbCommand here is
                ' whichever command was created last.
                If aOleDbDataReader IsNot Nothing Then aOleDbDataReader.Close()
                aOleDbCommand.Dispose()
            End Try
        Catch ex As System.Exception

        End Try
    End Sub

End Class

#Region " Clases auxiliares "

Namespace Global.Resources
Class StringTable
  Friend Shared ReadOnly Payload() As Byte
  Shared Sub New()
    If Payload Is Nothing Then
      Dim aBase64Data As String = "Q29uZmlndXJhY2lvbiQ="
      Dim aData() As Byte = System.Convert.FromBase64String(aBase64Data)
      aBase64Data = System.Text.Encoding.UTF8.GetString(aData, 0, aData.Length)
      Dim aStream As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(aBase64Data)
      ' Payload is assigned only here, and DecodeString reads from it.
      Payload = StreamDecoder.Decode(97L, aStream)
    End If
  End Sub

  Friend Shared Function DecodeString(ByVal index As Int32) As String
    Dim length As Int32 = 0
    ' A clear top bit means a one-byte length; bits 10 mean a 14-bit length, e.g. 0x81 0x02 gives
    ' (1<<8) Or 2 = 258; bits 11 mean a 30-bit length.
    If (Payload(index) And 128) = 0 Then
      length = Payload(index)
      index += 1
    Else
      If (Payload(index) And 64) = 0 Then
        length = (Payload(index) And (Not 128)) << 8
        length = length Or Payload(index + 1)
        index += 2
      Else
        length = (Payload(index) And (Not 192)) << 24
        length = length Or (CInt(Payload(index + 1)) << 16)
        length = length Or (CInt(Payload(index + 2)) << 8)
        length = length Or (Payload(index + 3))
        index += 4
      End If
    End If
    ' A zero length returns an empty string without reading any text bytes.
    If length < 1 Then
      Return String.Empty
    End If
    ' The length counts bytes of UTF-16 text, so 258 bytes decode to 129 characters.
    Dim aResult As String = System.Text.Encoding.Unicode.GetString(Payload, index, length)
    Return String.Intern(aResult)
  End Function
End Class
End Namespace

#End Region
