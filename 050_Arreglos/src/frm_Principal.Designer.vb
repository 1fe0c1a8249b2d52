' El diseño de frm_Principal (su diseñador no está en el repositorio): la cabecera con título, zoom, ayuda y salir;
' la rejilla de arreglos; los campos del arreglo; y abajo la botonera de registros con Aceptar/Cancelar.
Partial Public Class frm_Principal

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.fr_cabecera = New Panel With {.Name = "fr_cabecera", .Dock = DockStyle.Top, .Height = 60}
        Me.lblTitulo = New Label With {.Name = "lblTitulo", .Text = "Arreglos", .Location = New Point(70, 15), .AutoSize = True, .Font = New Font("Arial", 16.0!, FontStyle.Bold)}
        Me.ImagenTitulo = New Button With {.Name = "ImagenTitulo", .Location = New Point(5, 5), .Size = New Size(50, 50), .FlatStyle = FlatStyle.Flat}
        Me.Bandera = New PictureBox With {.Name = "Bandera", .Location = New Point(640, 15), .Size = New Size(40, 30)}
        Me.lblInfo_bandera = New Label With {.Name = "lblInfo_bandera", .Location = New Point(685, 20), .AutoSize = True}
        Me.fr_Zoom1 = New Button With {.Name = "fr_Zoom1", .Text = "1", .Location = New Point(720, 15), .Size = New Size(35, 30)}
        Me.fr_Zoom2 = New Button With {.Name = "fr_Zoom2", .Text = "2", .Location = New Point(760, 15), .Size = New Size(35, 30)}
        Me.fr_Zoom3 = New Button With {.Name = "fr_Zoom3", .Text = "3", .Location = New Point(800, 15), .Size = New Size(35, 30)}
        Me.fr_Zoom4 = New Button With {.Name = "fr_Zoom4", .Text = "4", .Location = New Point(840, 15), .Size = New Size(35, 30)}
        Me.LblInfo_Zoom1 = New Label With {.Name = "LblInfo_Zoom1", .Visible = False}
        Me.LblInfo_Zoom2 = New Label With {.Name = "LblInfo_Zoom2", .Visible = False}
        Me.LblInfo_Zoom3 = New Label With {.Name = "LblInfo_Zoom3", .Visible = False}
        Me.LblInfo_Zoom4 = New Label With {.Name = "LblInfo_Zoom4", .Visible = False}
        Me.cmd_Ayuda = New Button With {.Name = "cmd_Ayuda", .Text = "?", .Location = New Point(885, 15), .Size = New Size(40, 30)}
        Me.cmd_Salir = New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(930, 15), .Size = New Size(60, 30)}
        Me.lbIdiomas = New ListBox With {.Name = "lbIdiomas", .Location = New Point(640, 50), .Size = New Size(120, 80), .Visible = False}
        Me.lblDll = New Label With {.Name = "lblDll", .Location = New Point(300, 22), .AutoSize = True}
        Me.fr_cabecera.Controls.AddRange(New Control() {Me.lblTitulo, Me.ImagenTitulo, Me.Bandera, Me.lblInfo_bandera, Me.fr_Zoom1, Me.fr_Zoom2, Me.fr_Zoom3, Me.fr_Zoom4,
            Me.LblInfo_Zoom1, Me.LblInfo_Zoom2, Me.LblInfo_Zoom3, Me.LblInfo_Zoom4, Me.cmd_Ayuda, Me.cmd_Salir, Me.lblDll})
        Me.fr_SeparacionH1 = New Panel With {.Name = "fr_SeparacionH1", .Dock = DockStyle.Top, .Height = 4}
        Me.objpanel_Secc = New PanelTactil.ObjetoPanel With {.Name = "objpanel_Secc", .Visible = False}
        Me.objpanel_Secc_Mto = New PanelTactil.ObjetoPanel With {.Name = "objpanel_Secc_Mto", .Visible = False}
        Me.Frame4 = New Panel With {.Name = "Frame4", .Visible = False}

        ' La rejilla de arreglos, a la izquierda.
        Me.Panel1 = New Panel With {.Name = "Panel1", .Location = New Point(10, 75), .Size = New Size(400, 520)}
        Me.CodigoCliente = New DataGridViewTextBoxColumn With {.Name = "CodigoCliente", .HeaderText = "Código", .Width = 80}
        Me.Nombre = New DataGridViewTextBoxColumn With {.Name = "Nombre", .HeaderText = "Nombre", .Width = 200}
        Me.Precio = New DataGridViewTextBoxColumn With {.Name = "Precio", .HeaderText = "Precio", .Width = 80}
        Me.grid_Arreglos = New DataGridView With {.Name = "grid_Arreglos", .Dock = DockStyle.Fill, .AllowUserToAddRows = False, .ReadOnly = True, .RowHeadersVisible = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Me.grid_Arreglos.Columns.AddRange(New DataGridViewColumn() {Me.CodigoCliente, Me.Nombre, Me.Precio})
        Me.Panel1.Controls.Add(Me.grid_Arreglos)

        ' Los campos del arreglo, a la derecha: cada título encima de su campo.
        Me.frHijo = New Panel With {.Name = "frHijo", .Location = New Point(420, 75), .Size = New Size(570, 520)}
        Me.lblCodigo = New Label With {.Name = "lblCodigo", .Text = "Código", .Location = New Point(10, 10), .AutoSize = True}
        Me.txtcodigo = New TextBox With {.Name = "txtcodigo", .Location = New Point(10, 30), .Size = New Size(100, 20)}
        Me.Label2 = New Label With {.Name = "Label2", .Text = "Nombre", .Location = New Point(130, 10), .AutoSize = True}
        Me.txtnombre = New TextBox With {.Name = "txtnombre", .Location = New Point(130, 30), .Size = New Size(420, 20)}
        Me.Panel2 = New Panel With {.Name = "Panel2", .Location = New Point(10, 65), .Size = New Size(550, 60)}
        Me.Label12 = New Label With {.Name = "Label12", .Text = "Precio", .Location = New Point(0, 0), .AutoSize = True}
        Me.txtPrecio = New TextBox With {.Name = "txtPrecio", .Location = New Point(0, 20), .Size = New Size(100, 20)}
        Me.Label11 = New Label With {.Name = "Label11", .Text = "Impuesto", .Location = New Point(120, 0), .AutoSize = True}
        Me.txtImpuesto = New TextBox With {.Name = "txtImpuesto", .Location = New Point(120, 20), .Size = New Size(80, 20)}
        Me.Label21 = New Label With {.Name = "Label21", .Text = "%", .Location = New Point(205, 23), .AutoSize = True}
        Me.Label8 = New Label With {.Name = "Label8", .Text = "Segundo impuesto", .Location = New Point(240, 0), .AutoSize = True}
        Me.txtSegundoImpuesto = New TextBox With {.Name = "txtSegundoImpuesto", .Location = New Point(240, 20), .Size = New Size(80, 20)}
        Me.Label4 = New Label With {.Name = "Label4", .Text = "%", .Location = New Point(325, 23), .AutoSize = True}
        Me.Panel2.Controls.AddRange(New Control() {Me.Label12, Me.txtPrecio, Me.Label11, Me.txtImpuesto, Me.Label21, Me.Label8, Me.txtSegundoImpuesto, Me.Label4})
        Me.Panel5 = New Panel With {.Name = "Panel5", .Location = New Point(10, 130), .Size = New Size(550, 60)}
        Me.Label1 = New Label With {.Name = "Label1", .Text = "Precio 2", .Location = New Point(0, 0), .AutoSize = True}
        Me.txtPrecio2 = New TextBox With {.Name = "txtPrecio2", .Location = New Point(0, 20), .Size = New Size(100, 20)}
        Me.Label7 = New Label With {.Name = "Label7", .Text = "Duración", .Location = New Point(120, 0), .AutoSize = True}
        Me.txtDuracion = New TextBox With {.Name = "txtDuracion", .Location = New Point(120, 20), .Size = New Size(80, 20)}
        Me.Panel5.Controls.AddRange(New Control() {Me.Label1, Me.txtPrecio2, Me.Label7, Me.txtDuracion})
        Me.Panel3 = New Panel With {.Name = "Panel3", .Location = New Point(10, 195), .Size = New Size(550, 200)}
        Me.Label3 = New Label With {.Name = "Label3", .Text = "Color", .Location = New Point(0, 0), .AutoSize = True}
        Me.lblEjemploColor = New Label With {.Name = "lblEjemploColor", .Location = New Point(0, 20), .Size = New Size(100, 30), .BorderStyle = BorderStyle.FixedSingle}
        Me.Label24 = New Label With {.Name = "Label24", .Text = "Imagen", .Location = New Point(120, 0), .AutoSize = True}
        Me.picImagen = New PictureBox With {.Name = "picImagen", .Location = New Point(120, 20), .Size = New Size(170, 170), .BorderStyle = BorderStyle.FixedSingle, .SizeMode = PictureBoxSizeMode.Zoom}
        Me.Panel3.Controls.AddRange(New Control() {Me.Label3, Me.lblEjemploColor, Me.Label24, Me.picImagen})
        Me.chMostrarEnCaja = New CheckBox With {.Name = "chMostrarEnCaja", .Text = "Mostrar en caja", .Location = New Point(10, 405), .AutoSize = True}
        Me.Label9 = New Label With {.Name = "Label9", .Location = New Point(10, 440), .AutoSize = True}
        Me.frHijo.Controls.AddRange(New Control() {Me.lblCodigo, Me.txtcodigo, Me.Label2, Me.txtnombre, Me.Panel2, Me.Panel5, Me.Panel3, Me.chMostrarEnCaja, Me.Label9})

        ' La botonera de registros y la de Aceptar/Cancelar, abajo.
        Me.fr_botones = New Panel With {.Name = "fr_botones", .Location = New Point(10, 605), .Size = New Size(980, 50)}
        Me.cmdPrimero = New Button With {.Name = "cmdPrimero", .Text = "|<", .Location = New Point(0, 5), .Size = New Size(50, 40)}
        Me.cmdAnterior = New Button With {.Name = "cmdAnterior", .Text = "<", .Location = New Point(55, 5), .Size = New Size(50, 40)}
        Me.cmdSiguiente = New Button With {.Name = "cmdSiguiente", .Text = ">", .Location = New Point(110, 5), .Size = New Size(50, 40)}
        Me.cmdUltimo = New Button With {.Name = "cmdUltimo", .Text = ">|", .Location = New Point(165, 5), .Size = New Size(50, 40)}
        Me.cmdNuevo = New Button With {.Name = "cmdNuevo", .Text = "Nuevo", .Location = New Point(230, 5), .Size = New Size(80, 40)}
        Me.cmdBuscar = New Button With {.Name = "cmdBuscar", .Text = "Buscar", .Location = New Point(315, 5), .Size = New Size(80, 40)}
        Me.cmdRecuperar = New Button With {.Name = "cmdRecuperar", .Text = "Recuperar", .Location = New Point(400, 5), .Size = New Size(80, 40)}
        Me.cmdEliminar = New Button With {.Name = "cmdEliminar", .Text = "Eliminar", .Location = New Point(485, 5), .Size = New Size(80, 40)}
        Me.lblMensajeEliminar = New Label With {.Name = "lblMensajeEliminar", .Location = New Point(570, 18), .AutoSize = True}
        Me.fm_boton = New Panel With {.Name = "fm_boton", .Location = New Point(790, 0), .Size = New Size(190, 50)}
        Me.cmdAceptar = New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Location = New Point(0, 5), .Size = New Size(90, 40)}
        Me.cmdCancelar = New Button With {.Name = "cmdCancelar", .Text = "Cancelar", .Location = New Point(95, 5), .Size = New Size(90, 40)}
        Me.fm_boton.Controls.AddRange(New Control() {Me.cmdAceptar, Me.cmdCancelar})
        Me.fr_botones.Controls.AddRange(New Control() {Me.cmdPrimero, Me.cmdAnterior, Me.cmdSiguiente, Me.cmdUltimo, Me.cmdNuevo, Me.cmdBuscar, Me.cmdRecuperar, Me.cmdEliminar,
            Me.lblMensajeEliminar, Me.fm_boton})

        Me.AutoScaleMode = AutoScaleMode.None
        Me.ClientSize = New Size(1000, 665)
        Me.Controls.AddRange(New Control() {Me.Panel1, Me.frHijo, Me.fr_botones, Me.fr_SeparacionH1, Me.fr_cabecera, Me.objpanel_Secc, Me.objpanel_Secc_Mto, Me.Frame4, Me.lbIdiomas})
        Me.Name = "frm_Principal"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Arreglos"
    End Sub

End Class
