''' <summary>
''' Los literales de un formulario para traducirlos: GenerarLiterales (044) deja en literales_&lt;formulario&gt;.txt,
''' junto al programa, cada texto de sus controles, uno por línea y sin repetir; es la lista en español que
''' Idiomas.TraducirFormulario busca después en la tabla Idiomas.
''' </summary>
Public NotInheritable Class Idioma
    Public Shared Sub GenerarLiterales(ByVal formulario As Form)
        Dim textos As New List(Of String)
        Dim pendientes As New Stack(Of Control)({formulario})
        While pendientes.Count > 0
            Dim control = pendientes.Pop()
            If control.Text.Trim.Length > 0 AndAlso Not textos.Contains(control.Text) Then textos.Add(control.Text)
            For Each hijo As Control In control.Controls
                pendientes.Push(hijo)
            Next
        End While
        IO.File.WriteAllLines(IO.Path.Combine(Application.StartupPath, "literales_" & formulario.Name & ".txt"), textos)
    End Sub
End Class
