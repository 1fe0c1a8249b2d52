''' <summary>
''' Lists the .bak backups in the Copias folder under the startup path, lets the user pick one and
''' copies it over the matching .bak in the startup folder. Clicking a grid row stores its index and
''' file name in NumFila and ArchivoSeleccionado and shows the confirmation panel. Accepting then
''' derives the target name from that file name, first copies any existing target to a side file,
''' and then overwrites the target with the chosen backup. NumFila stays -1 until a row is clicked,
''' and accepting does nothing while it is -1.
''' </summary>
Public Class Form1
    Dim NumFila As Long = -1
    Dim ArchivoSeleccionado As String = ""

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarArchivos()
    End Sub

    Sub CargarArchivos()
        Dim listado As New List(Of String)
        Dim RUTA_COPIAS As String = Application.StartupPath & "\Copias"
        For Each file As String In My.Computer.FileSystem.GetFiles(RUTA_COPIAS, FileIO.SearchOption.SearchTopLevelOnly, "*.bak")
            ' Files whose names contain "pin" in any letter case are left out of the list.
            If Not IO.Path.GetFileName(file).ToLower.Contains("pin") Then listado.Add(file)
        Next

        For Each archivo As String In listado
            Dim Info_archivo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(archivo)

            Dim NuevaFila As Long = grid.Rows.Add()
            grid.Rows(NuevaFila).Cells("Nombre").Value = IO.Path.GetFileName(archivo)
            grid.Rows(NuevaFila).Cells("Ruta").Value = archivo
            grid.Rows(NuevaFila).Cells("Dia").Value = Format(Info_archivo.LastWriteTime, "MM/dd/yyyy")
            grid.Rows(NuevaFila).Cells("Hora").Value = Format(Info_archivo.LastWriteTime, "HH:mm:ss")

        Next
    End Sub

    Private Sub grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid.CellClick
        ' Header clicks give a RowIndex of -1 and are ignored.
        If e.RowIndex > -1 Then
            NumFila = e.RowIndex
            ArchivoSeleccionado = grid.Rows(NumFila).Cells("Nombre").Value
            Label1.Text = "Está seguro de recuperar la base de datos con realizada el " & grid.Rows(NumFila).Cells("Dia").Value
            Panel1.Visible = True
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If NumFila > -1 Then

            Dim tengo_que_pinchar_aqui As String = ArchivoSeleccionado
            ' The *.bak filter means every listed name has a dot, so the text before the first dot
            ' is the base name: "datos.copia.bak" becomes "datos", and the target is "datos.bak".
            Dim pos As Long = tengo_que_pinchar_aqui.IndexOf(".")
            tengo_que_pinchar_aqui = tengo_que_pinchar_aqui.Substring(0, pos)

            If System.IO.File.Exists(Application.StartupPath & "\" & tengo_que_pinchar_aqui & ".bak") Then
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "\" & tengo_que_pinchar_aqui & ".bak",
                                            Application.StartupPath & "\${!DONOTTOUCHThisFileLock-" & tengo_que_pinchar_aqui & "-18.1645601573!$}.bak", True)
            End If

            My.Computer.FileSystem.CopyFile(grid.Rows(NumFila).Cells("Ruta").Value,
                                            Application.StartupPath & "\" & tengo_que_pinchar_aqui & ".bak", True)

            Dim D = MsgBox("Proceso realizado correctamente, podrá entrar al sistema." & vbNewLine & "Con la BBDD seleccionada", MsgBoxStyle.Information, "Recuperar BBDD")
            Me.Close()
        End If
    End Sub


    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Cancel only hides the panel; NumFila and ArchivoSeleccionado keep the last clicked row.
        Panel1.Visible = False
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
