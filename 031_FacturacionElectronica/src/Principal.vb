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

    ''' <summary>
    ''' El texto de un listado en el idioma de la base (traduccionesPT): su traducción, o el mismo texto, que se da de
    ''' alta para traducirlo. Es el traducirTexto de GenerarListado (065), con el nombre con que lo llaman 008 y 065.
    ''' </summary>
    Public Function traducirTexto(ByVal bd As Utilidades.ConexionBD, ByVal origen As String) As String
        Dim traducido As String = origen
        Dim lector As DataTableReader = bd.ConsultaBD_DataTableReader("select id from traduccionesPT where texto = ?", origen)
        If lector.Read Then
            If Not IsDBNull(lector("id")) AndAlso lector("id").ToString.Length > 0 Then traducido = lector("id").ToString
        Else
            Dim maximo As Object = bd.ConsultaBD_DataTable("select max(id) as id from traduccionesPT").Rows(0)("id")
            bd.GrabacionBD("insert into traduccionesPT (id, texto) values (?, ?)", If(IsDBNull(maximo), 0, CLng(maximo)) + 1, origen)
        End If
        lector.Close()
        Return traducido
    End Function

End Module
