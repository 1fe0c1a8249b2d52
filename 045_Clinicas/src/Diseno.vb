Imports System.Reflection

''' <summary>
''' Los diseñadores de las ventanas de la parte (ciclos, análisis, tratamientos, diagnósticos, seguimiento fotográfico)
''' no están en el repositorio; sus campos sí. Cada control declarado se crea con su nombre, en una zona que se recorre
''' con la barra: las casillas, opciones, botones y etiquetas llevan su nombre como texto, y cada cuadro de texto, lista
''' o fecha lleva delante una etiqueta con el suyo. Las columnas declaradas van a la primera rejilla del formulario.
''' </summary>
Friend Module Diseno
    Friend Sub CrearControles(form As Form)
        ' Con la etiqueta UserControl, Redimensionar.CambiarTamaño deja la zona y sus controles como están: la zona llena
        ' la ventana a cualquier tamaño y los coloca de nuevo.
        Dim zona As New FlowLayoutPanel With {.Name = "Diseno", .Dock = DockStyle.Fill, .AutoScroll = True, .Tag = "UserControl"}
        Dim columnas As New List(Of DataGridViewColumn)
        Dim rejilla As DataGridView = Nothing
        For Each p As PropertyInfo In form.GetType().GetProperties(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            If Not p.CanWrite OrElse p.GetIndexParameters().Length > 0 OrElse p.DeclaringType Is GetType(Form) OrElse
                p.DeclaringType.Assembly IsNot GetType(Diseno).Assembly OrElse p.GetValue(form) IsNot Nothing Then Continue For
            If GetType(Control).IsAssignableFrom(p.PropertyType) AndAlso Not p.PropertyType.IsAbstract Then
                Dim c As Control = Activator.CreateInstance(p.PropertyType)
                c.Name = p.Name
                If TypeOf c Is ButtonBase OrElse TypeOf c Is Label Then c.Text = p.Name : c.AutoSize = True : c.MinimumSize = New Size(80, 28)
                If TypeOf c Is Panel OrElse TypeOf c Is PictureBox Then c.Size = New Size(4, 4)
                If TypeOf c Is DataGridView Then c.Size = New Size(600, 200) : If rejilla Is Nothing Then rejilla = c
                If TypeOf c Is DateTimePicker Then CType(c, DateTimePicker).Format = DateTimePickerFormat.Short
                If TypeOf c Is TextBox OrElse TypeOf c Is ListControl OrElse TypeOf c Is DateTimePicker Then
                    zona.Controls.Add(New Label With {.Text = p.Name, .AutoSize = True, .Margin = New Padding(8, 6, 0, 0)})
                End If
                p.SetValue(form, c)
                If TypeOf c Is RadioButton Then
                    ' Sin sus paneles de grupo, cada opción va en el suyo: ninguna desmarca a las demás.
                    Dim grupo As New FlowLayoutPanel With {.AutoSize = True}
                    grupo.Controls.Add(c)
                    zona.Controls.Add(grupo)
                Else
                    zona.Controls.Add(c)
                End If
            ElseIf GetType(DataGridViewColumn).IsAssignableFrom(p.PropertyType) Then
                Dim col As DataGridViewColumn = Activator.CreateInstance(p.PropertyType)
                col.Name = p.Name : col.HeaderText = p.Name
                p.SetValue(form, col)
                columnas.Add(col)
            End If
        Next
        If rejilla IsNot Nothing Then rejilla.Columns.AddRange(columnas.ToArray())
        form.ClientSize = New Size(1008, 729)
        form.Controls.Add(zona)
    End Sub
End Module
