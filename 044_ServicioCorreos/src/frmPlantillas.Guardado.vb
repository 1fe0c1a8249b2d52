Partial Public Class frmPlantillas

    ''' <summary>
    ''' Guarda la plantilla con el nombre escrito, en lugar de la que tuviera ese nombre: en Html\ la plantilla entera
    ''' (nombre.html, el cuerpo de los envíos de frmListadoClientes) y, en los diseños 1 y 2, sus partes (cabecera,
    ''' cuerpo y pie), que modificarPlantilla vuelve a leer; en PLANTILLA_HTML, el nombre, el diseño y la imagen elegida.
    ''' </summary>
    Private Sub bt_aceptar_Click(sender As Object, e As EventArgs)
        If txtNomPlantilla.Text.Trim.Length = 0 Then
            MessageBox.Show("Ponga un nombre a la Plantilla")
            txtNomPlantilla.Focus()
            Exit Sub
        End If
        Dim diseño As Integer = If(rbPlantilla3.Checked, 3, If(rbPlantilla2.Checked, 2, 1))
        Dim partes As String() = If(diseño = 1, {EditorTituloP1.BodyHtml, editorCuerpoP1.BodyHtml, EditorPieP1.BodyHtml}, {editorTituloP2.BodyHtml, editorCuerpoP2.BodyHtml, editorPieP2.BodyHtml})
        Dim imagen As Object = If(diseño = 2, picImgPlantilla2.Tag, If(diseño = 3, picImagenUnica.Tag, Nothing))
        Dim imagenHtml As String = If(imagen Is Nothing, "", "<img src='" & imagen.ToString & "' />")
        Dim carpeta As String = Application.StartupPath & RutasTrabajo.rutaCorreosPlantillas
        Directory.CreateDirectory(carpeta.Replace("\"c, Path.DirectorySeparatorChar))
        If diseño = 3 Then
            File.WriteAllText(carpeta & txtNomPlantilla.Text & ".html", "<html><body>" & imagenHtml & "</body></html>")
        Else
            File.WriteAllText(carpeta & txtNomPlantilla.Text & ".html", "<html><body>" & partes(0) & partes(1) & imagenHtml & partes(2) & "</body></html>")
            File.WriteAllText(carpeta & txtNomPlantilla.Text & RutasTrabajo.ext_Titulo, partes(0))
            File.WriteAllText(carpeta & txtNomPlantilla.Text & RutasTrabajo.ext_Cuerpo, partes(1))
            File.WriteAllText(carpeta & txtNomPlantilla.Text & RutasTrabajo.ext_Pie, partes(2))
        End If
        Using borrar As New System.Data.OleDb.OleDbCommand("DELETE FROM PLANTILLA_HTML WHERE NOMBRE = ?", conexion)
            borrar.Parameters.AddWithValue("@nombre", txtNomPlantilla.Text)
            borrar.ExecuteNonQuery()
        End Using
        Using insertar As New System.Data.OleDb.OleDbCommand("INSERT INTO PLANTILLA_HTML (NOMBRE, PLANTILLA_DE, ZONAIMG) VALUES (?, ?, ?)", conexion)
            insertar.Parameters.AddWithValue("@nombre", txtNomPlantilla.Text)
            insertar.Parameters.AddWithValue("@diseno", diseño)
            insertar.Parameters.AddWithValue("@imagen", If(imagen, DBNull.Value))
            insertar.ExecuteNonQuery()
        End Using
        lblGuardado.Visible = True
        tmrGuardado.Enabled = True
    End Sub
End Class
