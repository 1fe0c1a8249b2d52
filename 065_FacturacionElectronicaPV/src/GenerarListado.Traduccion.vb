' Looks up a text in traduccionesPT and returns its row's id as a string, inserting unseen texts
' under the next id so later lookups find them.
Partial Public Class GenerarListado

    Dim conexionBD As ConexionNet

#Region "TRADUCCION"
    Public Function traducirTexto(bd As ConexionNet, origen As String) As String
        Dim traducido As String = origen
        ' Single quotes are doubled so the text stays one SQL literal.
        Dim RLeer2 As DataTableReader = bd.ConsultaBD_DataTableReader("select id from traduccionesPT where texto = '" + Replace(origen, "'", "''") + "'")
        If RLeer2.Read = True Then
            'El texto existe, por tanto hay traduccion 
            If Not IsDBNull(RLeer2("id")) Then
                If RLeer2("id").ToString.Length > 0 Then
                    ' Only a non-null, non-empty id replaces the text; otherwise origen is
                    ' returned unchanged.
                    traducido = RLeer2("id").ToString
                End If
            End If
        Else
            'No se encuentra el texto, lo creamos
            crearTraduccion(bd, origen)
        End If
        RLeer2.Close()

        Return traducido
    End Function

    Private Sub crearTraduccion(bd As ConexionNet, texto As String)
        Dim idDoc As Int64 = 1
        Dim RLeer22 As DataTableReader = bd.ConsultaBD_DataTableReader("select max(id) as id from traduccionesPT")
        If RLeer22.Read = True Then
            ' An empty table gives a null max, so the first id is 0 + 1 = 1; a max of 41 gives 42.
            idDoc = IIf(IsDBNull(RLeer22("id")), 0, RLeer22("id")) + 1
        End If
        RLeer22.Close()

        bd.GrabacionBD("insert into traduccionesPT(id, texto) values(" & idDoc & ",'" + Replace(texto, "'", "''") + "')")
    End Sub
#End Region

End Class
