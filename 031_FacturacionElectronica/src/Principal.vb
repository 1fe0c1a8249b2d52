Public Module Principal
    Public con As OleDb.OleDbConnection 'Conexión a la BD
    Public bd As UtilidadesNet.ConexionNet
    Public tipo_programa As String = ""
    Public disco_num, procesador As String
    Public tam As UtilidadesNet.RedimensionarNet
    Public bdGarravio As Boolean = False 'La BD es de SQL Server (065 frmDatosVF)

    ''' <summary>
    ''' Obtiene el nombre de la BD
    ''' </summary>
    ''' <returns>Nombre de la BD</returns>
    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""
        ' Keeps the file name up to its first dot: "C:\Datos\Fact.old.accdb" gives "Fact".
        nombre = Split(System.IO.Path.GetFileName(con.DataSource), ".")(0)

        ' A connection string containing "tcp:" or "server", in any case, counts as a server, so
        ' the catalog name replaces the file name.
        If LCase(con.ConnectionString).Contains("tcp:") Or LCase(con.ConnectionString).Contains("server") Then
            nombre = con.Database
        End If

        Return UCase(nombre)
    End Function

End Module
