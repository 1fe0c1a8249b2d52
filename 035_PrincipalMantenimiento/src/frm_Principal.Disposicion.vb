Imports Utilidades.VariablesIniciales

' El diseñador lee la posición, el tamaño y el texto de cada control de frm_Principal.resx por el nombre del control,
' y esos nombres están ocultos (Support.StringBlobReader, sin datos): el .resx no puede dárselos. Aquí va la
' disposición más sencilla: los botones del menú en una rejilla con el nombre del módulo que abren, en
' letra clara sobre los fondos oscuros (sus colores también están ocultos y salen negros).
Partial Public Class frm_Principal

    Private Sub DisponerSinRecursos()
        ClientSize = New Size(900, 620)
        MainPanel.Dock = DockStyle.Fill
        LogoPictureBox2.SetBounds(10, 10, 60, 60)
        LogoPictureBox2.BackColor = Color.DimGray
        ActionButton.SetBounds(80, 10, 60, 60)
        DrawingPanel.SetBounds(0, 80, 900, 540)
        SidePanel.SetBounds(0, 0, 900, 430)
        ExitButton.SetBounds(10, 440, 210, 50)
        AssistantButton.SetBounds(230, 440, 210, 50)
        DllLabel.SetBounds(450, 440, 300, 50)
        ExitButton.Text = "Salir"
        AssistantButton.Text = "Cambiar de base de datos"
        AssistantButton.ForeColor = Color.WhiteSmoke
        Dim botones() As Button = {ProductsButton, CustomersButton, EmployeesButton, CloseButton, MenuButton10, ExitButton2,
            MenuButton2, BrandsButton, MenuButton5, MenuButton4, ColorsButton, ArrangementsButton, BooksButton, TemplatesButton,
            MenuButton8, GenresButton, AuthorsButton, OptionButtonD, LanguagesButton, BreedsButton, ImportButton}
        Dim textos() As String = {NOMBRE_PRODUCTO, NOMBRE_CLIENTE, NOMBRE_EMPLEADO, NOMBRE_PROVEEDOR, NOMBRE_SERVICIO, NOMBRE_PACK_SERVICIOS,
            NOMBRE_PACK_SPA, NOMBRE_MARCA, NOMBRE_TALLER, NOMBRE_TALLA, NOMBRE_COLOR, NOMBRE_Arreglos, NOMBRE_SECCION, NOMBRE_FORMAS_PAGO,
            NOMBRE_TEMPORADA, NOMBRE_GENERO, NOMBRE_AUTOR, NOMBRE_EDITORIAL, NOMBRE_LENGUA, NOMBRE_RAZA, "Importar SINLI"}
        For i As Integer = 0 To botones.Length - 1
            botones(i).SetBounds(10 + (i Mod 4) * 220, 10 + (i \ 4) * 70, 210, 60)
            botones(i).Text = textos(i)
            If botones(i).BackColor.GetBrightness() < 0.5 Then botones(i).ForeColor = Color.WhiteSmoke
        Next
        For Each etiqueta As Label In {PrimaryInfoLabel, SecondaryInfoLabel, TertiaryInfoLabel, ThirdInfoLabel, ExtraInfoLabel}
            etiqueta.Visible = False
        Next
    End Sub
End Class
