' Reads the stored mode of an emitted document and opens OLE DB connections whose target depends
' on the connection string held by ConexionBD.
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Partial Public Class GenerarListado

    Private ConexionBD As ConexionNet

    Private Function ObtenerConexion() As OleDbConnection
        Dim url As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\BDLocal.mdb"
        ' A case-insensitive match on dbclienteremoto switches from the local Access file to the
        ' remote SQL Server catalog.
        If LCase(ConexionBD._conexion.ConnectionString).Contains("dbclienteremoto") Then url = "Provider=SQLOLEDB;Data Source=srvdb.example,50063;Integrated Security=False;User id=usuario_bd;Password=<PASSWORD>;Initial Catalog=dbClienteRemoto;connect timeout=120"

        ' The connection is returned open, so the caller must close it.
        Dim local As New OleDbConnection(url)
        local.Open()
        Return local
    End Function

    Private Function ObtenerModo(ByVal Docu As String, ByVal Numero As Long) As String
        Dim Resultado As String = "O"
        Dim Sql As String = ""

        ' Single quotes in Docu are doubled so the value stays one string literal.
        Sql = "SELECT modo FROM documentos_emitidos WHERE (Docu = '" & Replace(Docu, "'", "''") & "') AND Nume = " & Numero

        Dim loDr As OleDbDataReader

        loDr = ConexionBD.ConsultaBD(Sql)

        If loDr.Read() Then
            ' Mode stays O when no row matches or modo is NULL.
            Resultado = IIf(IsDBNull(loDr("modo")), "O", loDr("modo"))
        End If

        loDr.Close()

        Return Resultado
    End Function

End Class
