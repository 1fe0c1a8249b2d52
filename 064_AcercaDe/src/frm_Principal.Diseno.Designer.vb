Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ' El diseño (su .resx no está en el repositorio; los textos e imágenes de marca quedan vacíos): la cabecera con
    ' título, zoom, bandera, ayuda y salir; debajo la versión, el registro y sus fechas, y los botones.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.fr_cabecera = New Panel With {.Name = "fr_cabecera", .Dock = DockStyle.Top, .Height = 60}
        Me.ImagenTitulo = New Button With {.Name = "ImagenTitulo", .Location = New Point(5, 5), .Size = New Size(50, 50), .FlatStyle = FlatStyle.Flat}
        Me.lblTitulo = New Label With {.Name = "lblTitulo", .Text = "Acerca de", .Location = New Point(70, 15), .AutoSize = True, .Font = New Font("Arial", 16.0!, FontStyle.Bold)}
        Me.lblDll = New Label With {.Name = "lblDll", .Location = New Point(250, 22), .AutoSize = True, .Visible = False}
        Me.Bandera = New PictureBox With {.Name = "Bandera", .Location = New Point(440, 15), .Size = New Size(40, 30), .BorderStyle = BorderStyle.FixedSingle}
        Me.fr_Zoom1 = New Button With {.Name = "fr_Zoom1", .Text = "1", .Location = New Point(490, 15), .Size = New Size(35, 30)}
        Me.fr_Zoom2 = New Button With {.Name = "fr_Zoom2", .Text = "2", .Location = New Point(530, 15), .Size = New Size(35, 30)}
        Me.fr_Zoom3 = New Button With {.Name = "fr_Zoom3", .Text = "3", .Location = New Point(570, 15), .Size = New Size(35, 30)}
        Me.fr_Zoom4 = New Button With {.Name = "fr_Zoom4", .Text = "4", .Location = New Point(610, 15), .Size = New Size(35, 30)}
        Me.cmd_Ayuda = New Button With {.Name = "cmd_Ayuda", .Text = "?", .Location = New Point(655, 15), .Size = New Size(40, 30)}
        Me.cmd_Salir = New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(700, 15), .Size = New Size(70, 30)}
        Me.fr_cabecera.Controls.AddRange(New Control() {Me.ImagenTitulo, Me.lblTitulo, Me.lblDll, Me.Bandera, Me.fr_Zoom1, Me.fr_Zoom2, Me.fr_Zoom3, Me.fr_Zoom4, Me.cmd_Ayuda, Me.cmd_Salir})
        ' Las ayudas al pasar el ratón, bajo su botón.
        Me.LblInfo_Zoom1 = New Label With {.Name = "LblInfo_Zoom1", .Text = "Reducir", .Location = New Point(470, 62), .AutoSize = True, .Visible = False}
        Me.LblInfo_Zoom2 = New Label With {.Name = "LblInfo_Zoom2", .Text = "Color", .Location = New Point(520, 62), .AutoSize = True, .Visible = False}
        Me.LblInfo_Zoom3 = New Label With {.Name = "LblInfo_Zoom3", .Location = New Point(560, 62), .AutoSize = True, .Visible = False}
        Me.LblInfo_Zoom4 = New Label With {.Name = "LblInfo_Zoom4", .Location = New Point(600, 62), .AutoSize = True, .Visible = False}
        Me.lblInfo_bandera = New Label With {.Name = "lblInfo_bandera", .Text = "Idioma", .Location = New Point(430, 62), .AutoSize = True, .Visible = False}
        Me.lbIdiomas = New ListBox With {.Name = "lbIdiomas", .Location = New Point(430, 62), .Size = New Size(120, 80), .Visible = False}

        Me.fr_Principal = New Panel With {.Name = "fr_Principal", .Location = New Point(10, 85), .Size = New Size(760, 330)}
        Me.lblNomPrograma = New Label With {.Name = "lblNomPrograma", .Location = New Point(10, 10), .AutoSize = True, .Font = New Font("Arial", 14.0!, FontStyle.Bold)}
        Me.Label5 = New Label With {.Name = "Label5", .Text = "Versión", .Location = New Point(10, 50), .AutoSize = True}
        Me.lblVersion = New Label With {.Name = "lblVersion", .Location = New Point(200, 50), .AutoSize = True}
        Me.Label4 = New Label With {.Name = "Label4", .Text = "Última actualización", .Location = New Point(10, 75), .AutoSize = True}
        Me.lblUltimaActualizacion = New Label With {.Name = "lblUltimaActualizacion", .Location = New Point(200, 75), .AutoSize = True}
        Me.Label22 = New Label With {.Name = "Label22", .Text = "Tipo de registro", .Location = New Point(10, 100), .AutoSize = True}
        Me.lblTipoReg = New Label With {.Name = "lblTipoReg", .Location = New Point(200, 100), .AutoSize = True}
        Me.frPanelFechas = New Panel With {.Name = "frPanelFechas", .Location = New Point(10, 125), .Size = New Size(500, 50)}
        Me.lblInfoFecha1 = New Label With {.Name = "lblInfoFecha1", .Text = "Fecha de instalación", .Location = New Point(0, 0), .AutoSize = True}
        Me.lblFechaInst = New Label With {.Name = "lblFechaInst", .Location = New Point(190, 0), .AutoSize = True}
        Me.lblInfoFecha2 = New Label With {.Name = "lblInfoFecha2", .Text = "Fecha de caducidad", .Location = New Point(0, 25), .AutoSize = True}
        Me.lblFechaCad = New Label With {.Name = "lblFechaCad", .Location = New Point(190, 25), .AutoSize = True}
        Me.frPanelFechas.Controls.AddRange(New Control() {Me.lblInfoFecha1, Me.lblFechaInst, Me.lblInfoFecha2, Me.lblFechaCad})
        Me.lblInfoMto = New Label With {.Name = "lblInfoMto", .Location = New Point(10, 180), .AutoSize = True}
        Me.cmdRegistro = New Button With {.Name = "cmdRegistro", .Text = "Registro", .Location = New Point(10, 270), .Size = New Size(130, 45)}
        Me.cmdCondiciones = New Button With {.Name = "cmdCondiciones", .Text = "Condiciones de uso", .Location = New Point(150, 270), .Size = New Size(130, 45)}
        Me.cmdAyudaHtml = New Button With {.Name = "cmdAyudaHtml", .Text = "Ayuda", .Location = New Point(290, 270), .Size = New Size(130, 45)}
        Me.cmdAsistenteIA = New Button With {.Name = "cmdAsistenteIA", .Text = "Asistente IA", .Location = New Point(430, 270), .Size = New Size(130, 45)}
        Me.ImgQRTpv = New PictureBox With {.Name = "ImgQRTpv", .Location = New Point(600, 10), .Size = New Size(150, 150), .SizeMode = PictureBoxSizeMode.Zoom}
        Me.fr_Principal.Controls.AddRange(New Control() {Me.lblNomPrograma, Me.Label5, Me.lblVersion, Me.Label4, Me.lblUltimaActualizacion, Me.Label22, Me.lblTipoReg,
            Me.frPanelFechas, Me.lblInfoMto, Me.cmdRegistro, Me.cmdCondiciones, Me.cmdAyudaHtml, Me.cmdAsistenteIA, Me.ImgQRTpv})

        Me.AutoScaleMode = AutoScaleMode.None
        Me.ClientSize = New Size(780, 425)
        Me.Controls.AddRange(New Control() {Me.LblInfo_Zoom1, Me.LblInfo_Zoom2, Me.LblInfo_Zoom3, Me.LblInfo_Zoom4, Me.lblInfo_bandera, Me.lbIdiomas, Me.fr_Principal, Me.fr_cabecera})
        Me.Name = "frm_Principal"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Acerca de"
    End Sub

End Class
