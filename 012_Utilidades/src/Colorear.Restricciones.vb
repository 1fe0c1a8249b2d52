' Método de Colorear que la caja de copas (038) llama tras habilitar sus botones: vuelve a aplicar la lista de
' controles no editables (TConfig_colores) que ColorearFormulario aplica al colorear.
Partial Public Class Colorear
    ''' <summary>Deshabilita los botones de la ventana cuyo nombre está en su lista de no editables.</summary>
    Public Sub AplicarRestricciones(ByVal form As Form)
        AplicarRestricciones(form.Controls, ObtenerNoEditables(form.Name))
    End Sub

    Private Sub AplicarRestricciones(ByVal controles As Control.ControlCollection, ByVal noEditables As List(Of String))
        For Each control As Control In controles
            If TypeOf control Is Button AndAlso noEditables.Contains(control.Name) Then control.Enabled = False
            If control.HasChildren Then AplicarRestricciones(control.Controls, noEditables)
        Next
    End Sub
End Class
