' Checks that frmGrafico shows the rows of the Informes table. DataDirectory is pointed at the
' data folder so the |DataDirectory| connection string opens the Informes.accdb there. One row is
' inserted, and the form's grid inside ReportViewer1 must show its text and number.
Imports Listados_Estadisticas_Stock_Agenda_Bonos

Public Class ListadosEstadisticasPruebas

    <Fact>
    Public Sub ElInformeMuestraLasFilasDeLaTablaDeInformes()
        NuevaBase().Close()
        ' La cadena de los ajustes de la parte: Informes.accdb en |DataDirectory|, aquí la carpeta de datos.
        AppDomain.CurrentDomain.SetData("DataDirectory", Carpeta())
        Using informes As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=|DataDirectory|\Informes.accdb")
            informes.Open()
            ' The insert runs in one batch after the SQL that Esquema() returns. Column names
            ' containing spaces are bracketed.
            Ejecutar(informes, Esquema() & "INSERT INTO Informes ([Texto 1], [Numerico 1]) VALUES ('Ventas de marzo', 120.5)")
        End Using
        Using grafico As New frmGrafico
            grafico.Show()
            Dim rejilla = grafico.Controls.Find("ReportViewer1", True)(0).Controls.OfType(Of DataGridView).First()
            Assert.Equal("Ventas de marzo", rejilla.Rows(0).Cells("Texto 1").Value)
            Assert.Equal(120.5, rejilla.Rows(0).Cells("Numerico 1").Value)
        End Using
    End Sub
End Class
