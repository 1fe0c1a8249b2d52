' El diseño de la ficha de mascota (su diseñador y su .resx no están en el repositorio; las imágenes quedan vacías):
' cabecera; a la izquierda la foto y sus miniaturas; en medio los datos del animal con cada título encima de su campo;
' a la derecha el dueño; debajo alergias, enfermedades y notas; y la botonera.
Partial Public Class frm_Principal

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.fr_cabecera = New Panel With {.Name = "fr_cabecera", .Dock = DockStyle.Top, .Height = 60}
        Me.ImagenTitulo = New Button With {.Name = "ImagenTitulo", .Location = New Point(5, 5), .Size = New Size(50, 50), .FlatStyle = FlatStyle.Flat}
        Me.lblTitulo = New Label With {.Name = "lblTitulo", .Text = "Mascotas", .Location = New Point(70, 15), .AutoSize = True, .Font = New Font("Arial", 16.0!, FontStyle.Bold)}
        Me.DllLabel = New Label With {.Name = "DllLabel", .Location = New Point(250, 22), .AutoSize = True, .Visible = False}
        Me.Bandera = New PictureBox With {.Name = "Bandera", .Location = New Point(830, 15), .Size = New Size(40, 30)}
        Me.cmd_Salir = New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(900, 15), .Size = New Size(80, 30)}
        Me.fr_cabecera.Controls.AddRange(New Control() {Me.ImagenTitulo, Me.lblTitulo, Me.DllLabel, Me.Bandera, Me.cmd_Salir})
        Me.fr_SeparacionH1 = New Panel With {.Name = "fr_SeparacionH1", .Dock = DockStyle.Top, .Height = 4}
        Me.PanelTactilFotos = New PanelTactil.PanelTactil With {.Name = "PanelTactilFotos", .Visible = False}
        Me.PanelTactilMascotas = New PanelTactil.PanelTactil With {.Name = "PanelTactilMascotas", .Visible = False}

        Me.frHijo = New Panel With {.Name = "frHijo", .Location = New Point(10, 70), .Size = New Size(970, 530)}
        ' La foto principal y las seis miniaturas.
        Me.picFoto = New PictureBox With {.Name = "picFoto", .Location = New Point(0, 0), .Size = New Size(200, 200), .BorderStyle = BorderStyle.FixedSingle, .SizeMode = PictureBoxSizeMode.Zoom}
        Me.cmdFotoAnt = New Button With {.Name = "cmdFotoAnt", .Text = "<", .Location = New Point(0, 205), .Size = New Size(40, 30)}
        Me.cmdFotoSig = New Button With {.Name = "cmdFotoSig", .Text = ">", .Location = New Point(160, 205), .Size = New Size(40, 30)}
        Me.PetPhoto1 = New PictureBox With {.Name = "PetPhoto1", .Location = New Point(0, 240), .Size = New Size(64, 64), .BorderStyle = BorderStyle.FixedSingle, .SizeMode = PictureBoxSizeMode.Zoom}
        Me.PetPhoto2 = New PictureBox With {.Name = "PetPhoto2", .Location = New Point(68, 240), .Size = New Size(64, 64), .BorderStyle = BorderStyle.FixedSingle, .SizeMode = PictureBoxSizeMode.Zoom}
        Me.PetPhoto3 = New PictureBox With {.Name = "PetPhoto3", .Location = New Point(136, 240), .Size = New Size(64, 64), .BorderStyle = BorderStyle.FixedSingle, .SizeMode = PictureBoxSizeMode.Zoom}
        Me.PetPhoto4 = New PictureBox With {.Name = "PetPhoto4", .Location = New Point(0, 308), .Size = New Size(64, 64), .BorderStyle = BorderStyle.FixedSingle, .SizeMode = PictureBoxSizeMode.Zoom}
        Me.PetPhoto5 = New PictureBox With {.Name = "PetPhoto5", .Location = New Point(68, 308), .Size = New Size(64, 64), .BorderStyle = BorderStyle.FixedSingle, .SizeMode = PictureBoxSizeMode.Zoom}
        Me.PetPhoto6 = New PictureBox With {.Name = "PetPhoto6", .Location = New Point(136, 308), .Size = New Size(64, 64), .BorderStyle = BorderStyle.FixedSingle, .SizeMode = PictureBoxSizeMode.Zoom}
        Me.chkEstado = New CheckBox With {.Name = "chkEstado", .Text = "Activa", .Location = New Point(0, 380), .AutoSize = True}
        ' Los datos del animal.
        Me.lblCodigo = New Label With {.Name = "lblCodigo", .Text = "Código", .Location = New Point(220, 0), .AutoSize = True}
        Me.txtcodigo = New TextBox With {.Name = "txtcodigo", .Location = New Point(220, 18), .Size = New Size(90, 20)}
        Me.Label2 = New Label With {.Name = "Label2", .Text = "Nombre", .Location = New Point(320, 0), .AutoSize = True}
        Me.txtnombre = New TextBox With {.Name = "txtnombre", .Location = New Point(320, 18), .Size = New Size(200, 20)}
        Me.Label26 = New Label With {.Name = "Label26", .Text = "Identificación", .Location = New Point(530, 0), .AutoSize = True}
        Me.txtIdentificacion = New TextBox With {.Name = "txtIdentificacion", .Location = New Point(530, 18), .Size = New Size(150, 20)}
        Me.Label5 = New Label With {.Name = "Label5", .Text = "Especie", .Location = New Point(220, 48), .AutoSize = True}
        Me.cbEspecie = New TextBox With {.Name = "cbEspecie", .Location = New Point(220, 66), .Size = New Size(140, 20)}
        Me.Label16 = New Label With {.Name = "Label16", .Text = "Raza", .Location = New Point(370, 48), .AutoSize = True}
        Me.cbRaza = New ComboBox With {.Name = "cbRaza", .Location = New Point(370, 66), .Size = New Size(150, 21)}
        Me.Label15 = New Label With {.Name = "Label15", .Text = "Sexo", .Location = New Point(530, 48), .AutoSize = True}
        Me.cbSexo = New ComboBox With {.Name = "cbSexo", .Location = New Point(530, 66), .Size = New Size(150, 21)}
        Me.Label1 = New Label With {.Name = "Label1", .Text = "Peso", .Location = New Point(220, 96), .AutoSize = True}
        Me.txtPeso = New TextBox With {.Name = "txtPeso", .Location = New Point(220, 114), .Size = New Size(90, 20)}
        Me.Label9 = New Label With {.Name = "Label9", .Text = "Alzada", .Location = New Point(320, 96), .AutoSize = True}
        Me.txtAlzada = New TextBox With {.Name = "txtAlzada", .Location = New Point(320, 114), .Size = New Size(90, 20)}
        Me.Label24 = New Label With {.Name = "Label24", .Text = "Color", .Location = New Point(420, 96), .AutoSize = True}
        Me.txtColor = New TextBox With {.Name = "txtColor", .Location = New Point(420, 114), .Size = New Size(120, 20)}
        Me.Label25 = New Label With {.Name = "Label25", .Text = "Tipo de pelo", .Location = New Point(550, 96), .AutoSize = True}
        Me.txtTipoPelo = New TextBox With {.Name = "txtTipoPelo", .Location = New Point(550, 114), .Size = New Size(130, 20)}
        Me.Label18 = New Label With {.Name = "Label18", .Text = "Nacimiento", .Location = New Point(220, 144), .AutoSize = True}
        Me.dpNacimiento = New DateTimePicker With {.Name = "dpNacimiento", .Format = DateTimePickerFormat.Short, .Location = New Point(220, 162), .Size = New Size(110, 20)}
        Me.Label19 = New Label With {.Name = "Label19", .Text = "Alta", .Location = New Point(340, 144), .AutoSize = True}
        Me.dpFechaAlta = New DateTimePicker With {.Name = "dpFechaAlta", .Format = DateTimePickerFormat.Short, .Location = New Point(340, 162), .Size = New Size(110, 20)}
        Me.Label20 = New Label With {.Name = "Label20", .Text = "Última visita", .Location = New Point(460, 144), .AutoSize = True}
        Me.txtUltimaVisita = New TextBox With {.Name = "txtUltimaVisita", .Location = New Point(460, 162), .Size = New Size(100, 20), .ReadOnly = True}
        Me.Label17 = New Label With {.Name = "Label17", .Text = "Atendido por", .Location = New Point(570, 144), .AutoSize = True}
        Me.txtAtendidoPor = New TextBox With {.Name = "txtAtendidoPor", .Location = New Point(570, 162), .Size = New Size(110, 20), .ReadOnly = True}
        Me.Label21 = New Label With {.Name = "Label21", .Location = New Point(220, 190), .AutoSize = True}
        Me.Label23 = New Label With {.Name = "Label23", .Location = New Point(220, 210), .AutoSize = True}
        Me.Label27 = New Label With {.Name = "Label27", .Location = New Point(220, 230), .AutoSize = True}
        Me.Label3 = New Label With {.Name = "Label3", .Location = New Point(220, 250), .AutoSize = True}
        Me.NoDataTextBox = New TextBox With {.Name = "NoDataTextBox", .Visible = False}
        ' Alergias, enfermedades y notas.
        Me.TabControl1 = New TabControl With {.Name = "TabControl1", .Location = New Point(220, 270), .Size = New Size(460, 250)}
        Me.tabAlergias = New TabPage With {.Name = "tabAlergias", .Text = "Alergias"}
        Me.tabEnfermedades = New TabPage With {.Name = "tabEnfermedades", .Text = "Enfermedades"}
        Me.tabNotas = New TabPage With {.Name = "tabNotas", .Text = "Notas"}
        Me.lblAlergias = New Label With {.Name = "lblAlergias", .Dock = DockStyle.Top, .Height = 18}
        Me.lblEnfermedades = New Label With {.Name = "lblEnfermedades", .Dock = DockStyle.Top, .Height = 18}
        Me.lblNotas = New Label With {.Name = "lblNotas", .Dock = DockStyle.Top, .Height = 18}
        Me.txtAlergias = New TextBox With {.Name = "txtAlergias", .Multiline = True, .Dock = DockStyle.Fill}
        Me.txtEnfermedades = New TextBox With {.Name = "txtEnfermedades", .Multiline = True, .Dock = DockStyle.Fill}
        Me.txtNotas = New TextBox With {.Name = "txtNotas", .Multiline = True, .Dock = DockStyle.Fill}
        Me.tabAlergias.Controls.AddRange(New Control() {Me.txtAlergias, Me.lblAlergias})
        Me.tabEnfermedades.Controls.AddRange(New Control() {Me.txtEnfermedades, Me.lblEnfermedades})
        Me.tabNotas.Controls.AddRange(New Control() {Me.txtNotas, Me.lblNotas})
        Me.TabControl1.TabPages.AddRange(New TabPage() {Me.tabAlergias, Me.tabEnfermedades, Me.tabNotas})
        ' El dueño.
        Me.frDatosDueno = New GroupBox With {.Name = "frDatosDueno", .Text = "Dueño", .Location = New Point(700, 0), .Size = New Size(270, 520)}
        Me.Label4 = New Label With {.Name = "Label4", .Text = "Nombre", .Location = New Point(10, 20), .AutoSize = True}
        Me.txtCliente_Nombre = New TextBox With {.Name = "txtCliente_Nombre", .Location = New Point(10, 38), .Size = New Size(250, 20)}
        Me.Label7 = New Label With {.Name = "Label7", .Text = "Apellidos", .Location = New Point(10, 65), .AutoSize = True}
        Me.txtCliente_Apellidos = New TextBox With {.Name = "txtCliente_Apellidos", .Location = New Point(10, 83), .Size = New Size(250, 20)}
        Me.Label22 = New Label With {.Name = "Label22", .Text = "DNI", .Location = New Point(10, 110), .AutoSize = True}
        Me.txtCliente_DNI = New TextBox With {.Name = "txtCliente_DNI", .Location = New Point(10, 128), .Size = New Size(120, 20)}
        Me.Label10 = New Label With {.Name = "Label10", .Text = "Dirección", .Location = New Point(10, 155), .AutoSize = True}
        Me.txtCliente_Direccion = New TextBox With {.Name = "txtCliente_Direccion", .Location = New Point(10, 173), .Size = New Size(250, 20)}
        Me.Label12 = New Label With {.Name = "Label12", .Text = "Población", .Location = New Point(10, 200), .AutoSize = True}
        Me.txtCliente_Poblacion = New TextBox With {.Name = "txtCliente_Poblacion", .Location = New Point(10, 218), .Size = New Size(250, 20)}
        Me.Label11 = New Label With {.Name = "Label11", .Text = "Provincia", .Location = New Point(10, 245), .AutoSize = True}
        Me.txtCliente_Provincia = New TextBox With {.Name = "txtCliente_Provincia", .Location = New Point(10, 263), .Size = New Size(160, 20)}
        Me.Label14 = New Label With {.Name = "Label14", .Text = "C.P.", .Location = New Point(180, 245), .AutoSize = True}
        Me.txtCliente_CP = New TextBox With {.Name = "txtCliente_CP", .Location = New Point(180, 263), .Size = New Size(80, 20)}
        Me.Label13 = New Label With {.Name = "Label13", .Text = "Teléfono", .Location = New Point(10, 290), .AutoSize = True}
        Me.txtCliente_Fijo = New TextBox With {.Name = "txtCliente_Fijo", .Location = New Point(10, 308), .Size = New Size(120, 20)}
        Me.Label6 = New Label With {.Name = "Label6", .Text = "Móvil", .Location = New Point(140, 290), .AutoSize = True}
        Me.txtCliente_Movil = New TextBox With {.Name = "txtCliente_Movil", .Location = New Point(140, 308), .Size = New Size(120, 20)}
        Me.Label8 = New Label With {.Name = "Label8", .Text = "Correo", .Location = New Point(10, 335), .AutoSize = True}
        Me.txtCliente_Email = New TextBox With {.Name = "txtCliente_Email", .Location = New Point(10, 353), .Size = New Size(250, 20)}
        Me.frDatosDueno.Controls.AddRange(New Control() {Me.Label4, Me.txtCliente_Nombre, Me.Label7, Me.txtCliente_Apellidos, Me.Label22, Me.txtCliente_DNI, Me.Label10, Me.txtCliente_Direccion,
            Me.Label12, Me.txtCliente_Poblacion, Me.Label11, Me.txtCliente_Provincia, Me.Label14, Me.txtCliente_CP, Me.Label13, Me.txtCliente_Fijo, Me.Label6, Me.txtCliente_Movil, Me.Label8, Me.txtCliente_Email})
        Me.frHijo.Controls.AddRange(New Control() {Me.picFoto, Me.cmdFotoAnt, Me.cmdFotoSig, Me.PetPhoto1, Me.PetPhoto2, Me.PetPhoto3, Me.PetPhoto4, Me.PetPhoto5, Me.PetPhoto6, Me.chkEstado,
            Me.lblCodigo, Me.txtcodigo, Me.Label2, Me.txtnombre, Me.Label26, Me.txtIdentificacion, Me.Label5, Me.cbEspecie, Me.Label16, Me.cbRaza, Me.Label15, Me.cbSexo,
            Me.Label1, Me.txtPeso, Me.Label9, Me.txtAlzada, Me.Label24, Me.txtColor, Me.Label25, Me.txtTipoPelo, Me.Label18, Me.dpNacimiento, Me.Label19, Me.dpFechaAlta,
            Me.Label20, Me.txtUltimaVisita, Me.Label17, Me.txtAtendidoPor, Me.Label21, Me.Label23, Me.Label27, Me.Label3, Me.NoDataTextBox, Me.TabControl1, Me.frDatosDueno})

        ' La botonera.
        Me.fr_botones = New Panel With {.Name = "fr_botones", .Location = New Point(10, 610), .Size = New Size(970, 50)}
        Me.cmdNuevo = New Button With {.Name = "cmdNuevo", .Text = "Nuevo", .Location = New Point(0, 5), .Size = New Size(90, 40)}
        Me.cmdEliminar = New Button With {.Name = "cmdEliminar", .Text = "Eliminar", .Location = New Point(95, 5), .Size = New Size(90, 40)}
        Me.cmdHistorico = New Button With {.Name = "cmdHistorico", .Text = "Histórico", .Location = New Point(190, 5), .Size = New Size(90, 40)}
        Me.lblMensajeEliminar = New Label With {.Name = "lblMensajeEliminar", .Location = New Point(290, 18), .AutoSize = True}
        Me.fm_boton = New Panel With {.Name = "fm_boton", .Location = New Point(770, 0), .Size = New Size(200, 50)}
        Me.cmdAceptar = New Button With {.Name = "cmdAceptar", .Text = "Aceptar", .Location = New Point(0, 5), .Size = New Size(95, 40)}
        Me.cmdCancelar = New Button With {.Name = "cmdCancelar", .Text = "Cancelar", .Location = New Point(100, 5), .Size = New Size(95, 40)}
        Me.fm_boton.Controls.AddRange(New Control() {Me.cmdAceptar, Me.cmdCancelar})
        Me.fr_botones.Controls.AddRange(New Control() {Me.cmdNuevo, Me.cmdEliminar, Me.cmdHistorico, Me.lblMensajeEliminar, Me.fm_boton})

        Me.AutoScaleMode = AutoScaleMode.None
        Me.ClientSize = New Size(990, 670)
        Me.Controls.AddRange(New Control() {Me.frHijo, Me.fr_botones, Me.fr_SeparacionH1, Me.fr_cabecera, Me.PanelTactilFotos, Me.PanelTactilMascotas})
        Me.Name = "frm_Principal"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Mascotas"
    End Sub

End Class
