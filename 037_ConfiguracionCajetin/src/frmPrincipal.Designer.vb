' El diseño de la configuración del cajetín (su diseñador y su .resx no están en el repositorio: los nombres de las
' marcas y sus secuencias de serie quedan vacíos, como las imágenes): arriba el puerto y la impresora; en medio un
' recuadro por marca con su botón y sus cinco códigos; a la derecha el teclado.
Partial Public Class frmPrincipal

    ''' <summary>Un recuadro de marca: su botón a la izquierda y sus códigos en fila.</summary>
    Private Function RecuadroMarca(panel As Panel, nombre As String, boton As Button, ParamArray codigos() As TextBox) As Panel
        panel.Name = nombre
        panel.Size = New Size(300, 50)
        panel.BorderStyle = BorderStyle.FixedSingle
        boton.Location = New Point(3, 3)
        boton.Size = New Size(80, 42)
        panel.Controls.Add(boton)
        For n = 0 To codigos.Length - 1
            codigos(n).Location = New Point(90 + n * 42, 14)
            codigos(n).Size = New Size(38, 20)
            panel.Controls.Add(codigos(n))
        Next
        Return panel
    End Function

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tmrIdiomas = New Timer(Me.components)
        ' Los botones y cuadros de código de las marcas (ButtonN, TextBoxN), con el nombre de su campo.
        For n = 1 To 45
            Dim caja = GetType(frmPrincipal).GetProperty("TextBox" & n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If caja IsNot Nothing Then caja.SetValue(Me, New TextBox With {.Name = "TextBox" & n, .MaxLength = 3})
            Dim boton = GetType(frmPrincipal).GetProperty("Button" & n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If boton IsNot Nothing Then boton.SetValue(Me, New Button With {.Name = "Button" & n, .Text = "Elegir"})
        Next
        Me.SeparacionSuperior = New Panel With {.Name = "SeparacionSuperior", .Dock = DockStyle.Top, .Height = 60}
        Me.lblTitulo = New Label With {.Name = "lblTitulo", .Text = "Configuración del cajetín", .Location = New Point(15, 15), .AutoSize = True, .Font = New Font("Arial", 16.0!, FontStyle.Bold)}
        Me.Bandera = New PictureBox With {.Name = "Bandera", .Location = New Point(780, 15), .Size = New Size(40, 30)}
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda With {.Name = "BotonAyuda1", .Location = New Point(830, 15), .Size = New Size(40, 30)}
        Me.cmdAyudaHtml = New Button With {.Name = "cmdAyudaHtml", .Text = "?", .Location = New Point(875, 15), .Size = New Size(30, 30)}
        Me.cmd_Salir = New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(910, 15), .Size = New Size(80, 30)}
        Me.SeparacionSuperior.Controls.AddRange(New Control() {Me.lblTitulo, Me.Bandera, Me.BotonAyuda1, Me.cmdAyudaHtml, Me.cmd_Salir})
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal With {.Name = "LineaHorizontal1", .Dock = DockStyle.Top, .Height = 2}

        Me.PanelFondo = New Panel With {.Name = "PanelFondo", .Dock = DockStyle.Fill}
        ' El puerto.
        Me.GroupBox1 = New GroupBox With {.Name = "GroupBox1", .Text = "Puerto", .Location = New Point(10, 10), .Size = New Size(620, 55)}
        Me.opt_Com1 = New RadioButton With {.Name = "opt_Com1", .Text = "COM1", .Location = New Point(10, 22), .Size = New Size(70, 20)}
        Me.opt_Com2 = New RadioButton With {.Name = "opt_Com2", .Text = "COM2", .Location = New Point(90, 22), .Size = New Size(70, 20)}
        Me.opt_Com3 = New RadioButton With {.Name = "opt_Com3", .Text = "COM3", .Location = New Point(170, 22), .Size = New Size(70, 20)}
        Me.opt_Com4 = New RadioButton With {.Name = "opt_Com4", .Text = "COM4", .Location = New Point(250, 22), .Size = New Size(70, 20)}
        Me.PanelImpresoraParalelo = New Panel With {.Name = "PanelImpresoraParalelo", .Location = New Point(330, 15), .Size = New Size(170, 30)}
        Me.opt_LPT1 = New RadioButton With {.Name = "opt_LPT1", .Text = "LPT1", .Location = New Point(0, 7), .Size = New Size(70, 20)}
        Me.opt_LPT2 = New RadioButton With {.Name = "opt_LPT2", .Text = "LPT2", .Location = New Point(80, 7), .Size = New Size(70, 20)}
        Me.PanelImpresoraParalelo.Controls.AddRange(New Control() {Me.opt_LPT1, Me.opt_LPT2})
        Me.opt_USB = New RadioButton With {.Name = "opt_USB", .Text = "USB", .Location = New Point(510, 22), .Size = New Size(70, 20)}
        Me.GroupBox1.Controls.AddRange(New Control() {Me.opt_Com1, Me.opt_Com2, Me.opt_Com3, Me.opt_Com4, Me.PanelImpresoraParalelo, Me.opt_USB})
        ' La impresora (USB).
        Me.GroupBox12 = New GroupBox With {.Name = "GroupBox12", .Text = "Impresora", .Location = New Point(640, 10), .Size = New Size(340, 55)}
        Me.txtImpresora = New ComboBox With {.Name = "txtImpresora", .Location = New Point(10, 22), .Size = New Size(320, 21), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.frSinImpresoras = New Panel With {.Name = "frSinImpresoras", .Location = New Point(10, 18), .Size = New Size(320, 30), .Visible = False}
        Me.Label60 = New Label With {.Name = "Label60", .Text = "No hay impresoras instaladas", .Location = New Point(0, 7), .AutoSize = True}
        Me.frSinImpresoras.Controls.Add(Me.Label60)
        Me.GroupBox12.Controls.AddRange(New Control() {Me.frSinImpresoras, Me.txtImpresora})
        ' Las marcas, en dos columnas.
        Me.GroupBox2 = New GroupBox With {.Name = "GroupBox2", .Text = "Secuencia de apertura", .Location = New Point(10, 75), .Size = New Size(630, 330)}
        Dim marcas = {RecuadroMarca(New Panel, "Panel1", Me.Button1, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5),
            RecuadroMarca(New Panel, "Panel2", Me.Button2, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.TextBox10),
            RecuadroMarca(New Panel, "Panel3", Me.Button3, Me.TextBox11, Me.TextBox12, Me.TextBox13, Me.TextBox14, Me.TextBox15),
            RecuadroMarca(New Panel, "Panel6", Me.Button4, Me.TextBox16, Me.TextBox17, Me.TextBox18, Me.TextBox19, Me.TextBox20),
            RecuadroMarca(New Panel, "Panel5", Me.Button5, Me.TextBox21, Me.TextBox22, Me.TextBox23, Me.TextBox24, Me.TextBox25),
            RecuadroMarca(New Panel, "Panel4", Me.Button6, Me.TextBox26, Me.TextBox27, Me.TextBox28),
            RecuadroMarca(New Panel, "Panel7", Me.Button9, Me.TextBox41, Me.TextBox42, Me.TextBox43, Me.TextBox44, Me.TextBox45),
            RecuadroMarca(New Panel, "Panel10", Me.Button13, Me.TextBox29, Me.TextBox30, Me.TextBox31, Me.TextBox32, Me.TextBox33),
            RecuadroMarca(New Panel, "Panel9", Me.Button10, Me.TextBox34, Me.TextBox35, Me.TextBox36, Me.TextBox37, Me.TextBox38)}
        For n = 0 To marcas.Length - 1
            marcas(n).Location = New Point(10 + (n Mod 2) * 310, 20 + (n \ 2) * 58)
            Me.GroupBox2.Controls.Add(marcas(n))
        Next
        Me.Panel1 = marcas(0) : Me.Panel2 = marcas(1) : Me.Panel3 = marcas(2) : Me.Panel6 = marcas(3) : Me.Panel5 = marcas(4)
        Me.Panel4 = marcas(5) : Me.Panel7 = marcas(6) : Me.Panel10 = marcas(7) : Me.Panel9 = marcas(8)
        ' El teclado.
        Me.frTeclado = New Panel With {.Name = "frTeclado", .Location = New Point(660, 80), .Size = New Size(200, 260)}
        Dim teclas = {Me.bt_7, Me.bt_8, Me.bt_9, Me.bt_4, Me.bt_5, Me.bt_6, Me.bt_1, Me.bt_2, Me.bt_3, Me.bt_0, Me.bt_ce}
        Dim textos = {"7", "8", "9", "4", "5", "6", "1", "2", "3", "0", "CE"}
        For n = 0 To teclas.Length - 1
            teclas(n) = New Button With {.Name = "bt_" & If(textos(n) = "CE", "ce", textos(n)), .Text = textos(n), .Location = New Point((n Mod 3) * 64, (n \ 3) * 64), .Size = New Size(60, 60)}
            Me.frTeclado.Controls.Add(teclas(n))
        Next
        Me.bt_7 = teclas(0) : Me.bt_8 = teclas(1) : Me.bt_9 = teclas(2) : Me.bt_4 = teclas(3) : Me.bt_5 = teclas(4) : Me.bt_6 = teclas(5)
        Me.bt_1 = teclas(6) : Me.bt_2 = teclas(7) : Me.bt_3 = teclas(8) : Me.bt_0 = teclas(9) : Me.bt_ce = teclas(10)
        Me.PanelFondo.Controls.AddRange(New Control() {Me.GroupBox1, Me.GroupBox12, Me.GroupBox2, Me.frTeclado})

        Me.AutoScaleMode = AutoScaleMode.None
        Me.ClientSize = New Size(1000, 480)
        Me.Controls.AddRange(New Control() {Me.PanelFondo, Me.LineaHorizontal1, Me.SeparacionSuperior})
        Me.Name = "frmPrincipal"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Configuración del cajetín"
    End Sub

End Class
