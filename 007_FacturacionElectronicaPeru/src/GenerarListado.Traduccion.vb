' Returns the translation stored for a text, falling back to the text itself, and records unseen
' texts so they can be translated later. traducirTexto looks the text up by exact match and reads
' the translation column. When no row matches, it calls agregarConceptoTraduccion, which inserts
' the text under the next numeric id with no translation.
Imports FacturacionElectronicaPeru.BaseDeDatos
Partial Public Class GenerarListado
    Private cConexion As ConexionNet
#Region "SINCRONIZACION TRADUCCION"
    Public Function traducirTexto(ByVal bd As ConexionNet, ByVal origen As String) As String
        Dim devolver As String = origen

        ' Single quotes become a typographic quote before the text is embedded, the same
        ' substitution the insert uses, so stored texts match later lookups.
        Dim leer As OleDb.OleDbDataReader = bd.ConsultaBD("SELECT * FROM c8a6e605ebe0b43c0ea8fbf43c5f78ba4 WHERE c01635775100c5e1c9d5af756a3cd74b3 = '" & Replace(origen, Chr(39), "‘") & "'")
        If leer.Read() Then
            ' A matching row whose translation is null or empty still yields the original text.
            If Not IsDBNull(leer("c44337209ad4cd77e9dbffaa8f1a6fabb")) Then
                If leer("c44337209ad4cd77e9dbffaa8f1a6fabb").ToString().Length > 0 Then
                    devolver = leer("c44337209ad4cd77e9dbffaa8f1a6fabb").ToString()
                End If
            End If
        Else
            ' Add new concept (without translation) to table
            agregarConceptoTraduccion(bd, origen)
        End If

        leer.Close()
        Return devolver
    End Function

    Private Sub agregarConceptoTraduccion(ByVal bd As ConexionNet, ByVal texto As String)
        Dim nuevoId As Long = 1

        Dim leerNuevo As OleDb.OleDbDataReader = bd.ConsultaBD("SELECT MAX(c98191379e8b647782ab7457dc5c2790a4) AS ultimo FROM c8a6e605ebe0b43c0ea8fbf43c5f78ba4")
        If leerNuevo.Read() Then
            ' On an empty table MAX returns DBNull, treated as 0, so the first id is 1; if the
            ' highest id is 7, the new one is 8.
            nuevoId = IIf(IsDBNull(leerNuevo("ultimo")), 0, leerNuevo("ultimo")) + 1
        End If
        leerNuevo.Close()

        Dim ins As Integer = bd.GrabacionBD("INSERT INTO c8a6e605ebe0b43c0ea8fbf43c5f78ba4(c98191379e8b647782ab7457dc5c2790a4, c01635775100c5e1c9d5af756a3cd74b3) VALUES(" & nuevoId & ", '" & Replace(texto, Chr(39), "‘") & "')")
    End Sub
#End Region

End Class
