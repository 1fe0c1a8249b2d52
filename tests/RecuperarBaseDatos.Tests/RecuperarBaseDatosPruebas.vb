''' <summary>
''' Tests for the backup restore form (Form1), run against backup files written into the folder
''' returned by Instalar("Copias") and into the startup folder. Each test shows the form and reads
''' the rows of its "grid" DataGridView by the Nombre and Hora cells. The first test clicks a row
''' and then Aceptar, and checks the files on disk. Every file and folder a test creates is deleted
''' in its Finally block.
''' </summary>
Public Class RecuperarBaseDatosPruebas
    <Fact>
    Public Sub ListaLasCopiasYRecuperaLaElegidaGuardandoLaActual()
        Dim carpeta = Application.StartupPath
        Dim copias = Instalar("Copias")
        IO.File.WriteAllText(IO.Path.Combine(copias, "Prueba026.bak"), "copia")
        ' A second file with an extra suffix, which must not appear in the list.
        IO.File.WriteAllText(IO.Path.Combine(copias, "Prueba026pin.bak"), "fuera")
        IO.File.WriteAllText(IO.Path.Combine(carpeta, "Prueba026.bak"), "actual")
        ' Where the current file is expected to be set aside. The assert below reads "actual" from
        ' it.
        Dim apartada = IO.Path.Combine(carpeta, "${!DONOTTOUCHThisFileLock-Prueba026-18.1645601573!$}.bak")
        Try
            Using formulario As New RecuperarBaseDatos.Form1
                formulario.Show()
                Dim grid = CType(formulario.Controls.Find("grid", True)(0), DataGridView)
                Dim nombres = grid.Rows.Cast(Of DataGridViewRow).Select(Function(f) CStr(f.Cells("Nombre").Value)).ToList()
                Assert.Contains("Prueba026.bak", nombres)
                Assert.DoesNotContain("Prueba026pin.bak", nombres)

                ' The row index is looked up from nombres, so the click lands on Prueba026.bak in
                ' whatever order the grid lists the rows.
                Pulsar(formulario, "grid_CellClick", New DataGridViewCellEventArgs(0, nombres.IndexOf("Prueba026.bak")))
                ' Aceptar runs inside the CerrarModales scope, so any dialog it opens does not
                ' halt the test.
                Using CerrarModales()
                    Pulsar(formulario, "cmdAceptar_Click")
                End Using
            End Using
            Assert.Equal("copia", IO.File.ReadAllText(IO.Path.Combine(carpeta, "Prueba026.bak")))
            Assert.Equal("actual", IO.File.ReadAllText(apartada))
        Finally
            IO.Directory.Delete(copias, True)
            IO.File.Delete(IO.Path.Combine(carpeta, "Prueba026.bak"))
            IO.File.Delete(apartada)
        End Try
    End Sub

    <Fact>
    Public Sub LaHoraDeUnaCopiaDeLaTardeSeMuestraEn24Horas()
        Dim copias = Instalar("Copias")
        Dim copia = IO.Path.Combine(copias, "Tarde026.bak")
        IO.File.WriteAllText(copia, "copia")
        ' 15:30 shows up as "15:30:00" only with a 24-hour format. A 12-hour format would give
        ' 03:30 with a suffix.
        IO.File.SetLastWriteTime(copia, New Date(2024, 3, 5, 15, 30, 0))
        Try
            Using formulario As New RecuperarBaseDatos.Form1
                formulario.Show()
                Dim grid = CType(formulario.Controls.Find("grid", True)(0), DataGridView)
                ' First throws if the copy is missing from the grid, so a missing row also fails
                ' the test.
                Dim fila = grid.Rows.Cast(Of DataGridViewRow).First(Function(f) CStr(f.Cells("Nombre").Value) = "Tarde026.bak")
                Assert.Equal("15:30:00", fila.Cells("Hora").Value)
            End Using
        Finally
            IO.Directory.Delete(copias, True)
        End Try
    End Sub
End Class
