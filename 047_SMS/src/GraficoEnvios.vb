' Fills the statistics table with one year's monthly send counts for charting. CrearGrafico clears
' it through the writing connection, inserts a zero row per month plus one counted row per month
' with sends, then stamps the title on the new rows.
Imports Utilidades

Public Class GraficoEnvios

    Private titulo As String

    Dim conn_Consultas As Utilidades.ConexionBD
    Dim conn_Actualizar As Utilidades.ConexionBD

    Dim anyo As Int32
    Sub New(_titulo As String, _anyo As Int32)

        conn_Consultas = New Utilidades.ConexionBD(AppGlobals.AppGlobals2.Connection)
        conn_Actualizar = New Utilidades.ConexionBD(AppGlobals.AppGlobals2.SecondaryConnection)

        titulo = _titulo
        anyo = _anyo
    End Sub

    Sub CrearGrafico()
        Dim consultaSQL As String = "SELECT MONTH(Envios.fechaHora) AS Mes, Count(Envios.idEnvio) AS [Número de Sms] FROM Envios Where YEAR(Envios.fechaHora)=" & anyo & " GROUP BY MONTH(Envios.fechaHora);"
        Dim i As Integer

        Dim dr As DataTableReader

        ' Emptying first means only this run's rows exist, so the later title update reaches just
        ' them.
        i = conn_Actualizar.GrabacionBD("DELETE * FROM [Consultas estadísticas]")

        Dim dt_Consulta As New DataTable
        Dim da_Consulta As New OleDb.OleDbDataAdapter("SELECT * FROM [Consultas estadísticas]", AppGlobals.AppGlobals2.SecondaryConnection)
        Dim DACB_Consulta As New OleDb.OleDbCommandBuilder(da_Consulta)
        ' Rows added are all new, so only an insert command is set.
        da_Consulta.InsertCommand = DACB_Consulta.GetInsertCommand(True)
        da_Consulta.Fill(dt_Consulta)

        For h = 1 To 12 Step 1
            Dim dr_insert = dt_Consulta.NewRow
            dr_insert("Número de sms") = 0
            dr_insert("Mes") = MonthName(h, True)
            dt_Consulta.Rows.Add(dr_insert)

        Next

        dr = conn_Consultas.ConsultaBD_DataTableReader(consultaSQL)

        Dim resultados As Integer


        ' For 40 March sends this adds (Mar, 40) beside the seeded (Mar, 0).
        While dr.Read()
            Dim dato = dr.Item("Número de Sms")

            Dim dr_Consulta = dt_Consulta.NewRow
            dr_Consulta("Número de sms") = dato
            dr_Consulta("Mes") = MonthName(dr.Item("Mes"), True)
            dt_Consulta.Rows.Add(dr_Consulta)

        End While

        resultados = da_Consulta.Update(dt_Consulta)


        ' Doubled apostrophes keep the title inside the SQL literal.
        conn_Actualizar.GrabacionBD("UPDATE [Consultas estadísticas] SET titulo ='" & Replace(titulo, "'", "''") & "' Where titulo is null; ")


    End Sub


End Class
