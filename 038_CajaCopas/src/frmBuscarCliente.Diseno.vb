' Diseño de frmBuscarCliente: su diseñador solo declaraba los controles, sin InitializeComponent. Disposición sencilla:
' datos del cliente a la izquierda, clientes encontrados a la derecha y el teclado táctil debajo.
Partial Public Class frmBuscarCliente
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Me.Panel1 = New Panel With {.Name = "Panel1", .Location = New Point(0, 0), .Size = New Size(1000, 330)}
        Me.Label1 = New Label With {.Name = "Label1", .Text = "Teléfono", .Location = New Point(10, 13), .AutoSize = True}
        Me.txtTelefono = New TextBox With {.Name = "txtTelefono", .Location = New Point(110, 10), .Width = 220}
        Me.Panel1.Controls.Add(Me.Label1) : Me.Panel1.Controls.Add(Me.txtTelefono)
        Me.Label2 = New Label With {.Name = "Label2", .Text = "DNI", .Location = New Point(10, 37), .AutoSize = True}
        Me.txtDni = New TextBox With {.Name = "txtDni", .Location = New Point(110, 34), .Width = 220}
        Me.Panel1.Controls.Add(Me.Label2) : Me.Panel1.Controls.Add(Me.txtDni)
        Me.Label3 = New Label With {.Name = "Label3", .Text = "Nombre", .Location = New Point(10, 61), .AutoSize = True}
        Me.txtNombre = New TextBox With {.Name = "txtNombre", .Location = New Point(110, 58), .Width = 220}
        Me.Panel1.Controls.Add(Me.Label3) : Me.Panel1.Controls.Add(Me.txtNombre)
        Me.Label4 = New Label With {.Name = "Label4", .Text = "Apellidos", .Location = New Point(10, 85), .AutoSize = True}
        Me.txtApellidos = New TextBox With {.Name = "txtApellidos", .Location = New Point(110, 82), .Width = 220}
        Me.Panel1.Controls.Add(Me.Label4) : Me.Panel1.Controls.Add(Me.txtApellidos)
        Me.Label5 = New Label With {.Name = "Label5", .Text = "Dirección", .Location = New Point(10, 109), .AutoSize = True}
        Me.txtDireccion = New TextBox With {.Name = "txtDireccion", .Location = New Point(110, 106), .Width = 220}
        Me.Panel1.Controls.Add(Me.Label5) : Me.Panel1.Controls.Add(Me.txtDireccion)
        Me.Label6 = New Label With {.Name = "Label6", .Text = "Número", .Location = New Point(10, 133), .AutoSize = True}
        Me.txtNumero = New TextBox With {.Name = "txtNumero", .Location = New Point(110, 130), .Width = 220}
        Me.Panel1.Controls.Add(Me.Label6) : Me.Panel1.Controls.Add(Me.txtNumero)
        Me.Label7 = New Label With {.Name = "Label7", .Text = "Piso", .Location = New Point(10, 157), .AutoSize = True}
        Me.txtPiso = New TextBox With {.Name = "txtPiso", .Location = New Point(110, 154), .Width = 220}
        Me.Panel1.Controls.Add(Me.Label7) : Me.Panel1.Controls.Add(Me.txtPiso)
        Me.Label8 = New Label With {.Name = "Label8", .Text = "Puerta", .Location = New Point(10, 181), .AutoSize = True}
        Me.txtPuerta = New TextBox With {.Name = "txtPuerta", .Location = New Point(110, 178), .Width = 220}
        Me.Panel1.Controls.Add(Me.Label8) : Me.Panel1.Controls.Add(Me.txtPuerta)
        Me.Label9 = New Label With {.Name = "Label9", .Text = "C. postal", .Location = New Point(10, 205), .AutoSize = True}
        Me.txtCPostal = New TextBox With {.Name = "txtCPostal", .Location = New Point(110, 202), .Width = 220}
        Me.Panel1.Controls.Add(Me.Label9) : Me.Panel1.Controls.Add(Me.txtCPostal)
        Me.Label10 = New Label With {.Name = "Label10", .Text = "Población", .Location = New Point(10, 229), .AutoSize = True}
        Me.txtPoblacion = New TextBox With {.Name = "txtPoblacion", .Location = New Point(110, 226), .Width = 220}
        Me.Panel1.Controls.Add(Me.Label10) : Me.Panel1.Controls.Add(Me.txtPoblacion)
        Me.Label11 = New Label With {.Name = "Label11", .Text = "Provincia", .Location = New Point(10, 253), .AutoSize = True}
        Me.txtProvincia = New TextBox With {.Name = "txtProvincia", .Location = New Point(110, 250), .Width = 220}
        Me.Panel1.Controls.Add(Me.Label11) : Me.Panel1.Controls.Add(Me.txtProvincia)
        Me.Label12 = New Label With {.Name = "Label12", .Text = "E-mail", .Location = New Point(10, 277), .AutoSize = True}
        Me.txtEmail = New TextBox With {.Name = "txtEmail", .Location = New Point(110, 274), .Width = 220}
        Me.Panel1.Controls.Add(Me.Label12) : Me.Panel1.Controls.Add(Me.txtEmail)
        Me.Label13 = New Label With {.Name = "Label13", .Text = "Otra dirección", .Location = New Point(10, 301), .AutoSize = True}
        Me.txtDir = New TextBox With {.Name = "txtDir", .Location = New Point(110, 298), .Width = 220}
        Me.Panel1.Controls.Add(Me.Label13) : Me.Panel1.Controls.Add(Me.txtDir)
        Me.Label14 = New Label With {.Name = "Label14", .Visible = False}
        Me.Label15 = New Label With {.Name = "Label15", .Visible = False}
        Me.Label16 = New Label With {.Name = "Label16", .Visible = False}
        Me.Label17 = New Label With {.Name = "Label17", .Visible = False}
        Me.Label18 = New Label With {.Name = "Label18", .Visible = False}
        Me.lblInfoTelefono = New Label With {.Name = "lblInfoTelefono", .Location = New Point(350, 290), .AutoSize = True}
        Me.Panel1.Controls.AddRange(New Control() {Me.Label14, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.lblInfoTelefono})
        Me.btnBuscar = New Button With {.Name = "btnBuscar", .Text = "Buscar", .Location = New Point(350, 250), .Size = New Size(110, 34)}
        Me.Panel1.Controls.Add(Me.btnBuscar)
        Me.btnLimpiar = New Button With {.Name = "btnLimpiar", .Text = "Limpiar", .Location = New Point(470, 250), .Size = New Size(110, 34)}
        Me.Panel1.Controls.Add(Me.btnLimpiar)
        Me.btnNuevo = New Button With {.Name = "btnNuevo", .Text = "Nuevo", .Location = New Point(590, 250), .Size = New Size(110, 34)}
        Me.Panel1.Controls.Add(Me.btnNuevo)
        Me.btnModificar = New Button With {.Name = "btnModificar", .Text = "Modificar", .Location = New Point(710, 250), .Size = New Size(110, 34)}
        Me.Panel1.Controls.Add(Me.btnModificar)
        Me.btnSalir = New Button With {.Name = "btnSalir", .Text = "Salir", .Location = New Point(830, 250), .Size = New Size(110, 34)}
        Me.Panel1.Controls.Add(Me.btnSalir)
        Me.grid_Clientes = New DataGridView With {.Name = "grid_Clientes", .Location = New Point(350, 10), .Size = New Size(640, 230), .AllowUserToAddRows = False, .ReadOnly = True, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Me.codigo = New DataGridViewTextBoxColumn With {.Name = "cliente_codigo", .DataPropertyName = "cliente_codigo", .HeaderText = "Código"}
        Me.Telefono = New DataGridViewTextBoxColumn With {.Name = "Telefono", .DataPropertyName = "Telefono", .HeaderText = "Teléfono"}
        Me.Movil = New DataGridViewTextBoxColumn With {.Name = "Movil", .DataPropertyName = "Movil", .HeaderText = "Móvil"}
        Me.nomCli = New DataGridViewTextBoxColumn With {.Name = "Nombre", .DataPropertyName = "Nombre", .HeaderText = "Nombre"}
        Me.Codigo_Postal = New DataGridViewTextBoxColumn With {.Name = "Codigo_Postal", .DataPropertyName = "Codigo_Postal", .HeaderText = "C. postal"}
        Me.Cif = New DataGridViewTextBoxColumn With {.Name = "Cif", .DataPropertyName = "Cif", .HeaderText = "CIF"}
        Me.E_mail = New DataGridViewTextBoxColumn With {.Name = "E_mail", .DataPropertyName = "E_mail", .HeaderText = "E-mail"}
        Me.Numero = New DataGridViewTextBoxColumn With {.Name = "Numero", .DataPropertyName = "Numero", .HeaderText = "Número"}
        Me.Piso = New DataGridViewTextBoxColumn With {.Name = "Piso", .DataPropertyName = "Piso", .HeaderText = "Piso"}
        Me.Puerta = New DataGridViewTextBoxColumn With {.Name = "Puerta", .DataPropertyName = "Puerta", .HeaderText = "Puerta"}
        Me.Direccion = New DataGridViewTextBoxColumn With {.Name = "Direccion", .DataPropertyName = "Direccion", .HeaderText = "Dirección"}
        Me.Poblacion = New DataGridViewTextBoxColumn With {.Name = "Poblacion", .DataPropertyName = "Poblacion", .HeaderText = "Población"}
        Me.Provincia = New DataGridViewTextBoxColumn With {.Name = "Provincia", .DataPropertyName = "Provincia", .HeaderText = "Provincia"}
        Me.grid_Clientes.Columns.AddRange(New DataGridViewColumn() {Me.codigo, Me.Telefono, Me.Movil, Me.nomCli, Me.Codigo_Postal, Me.Cif, Me.E_mail, Me.Numero, Me.Piso, Me.Puerta, Me.Direccion, Me.Poblacion, Me.Provincia})
        Me.Panel1.Controls.Add(Me.grid_Clientes)
        Me.PanelTeclado = New Panel With {.Name = "PanelTeclado", .Location = New Point(0, 335), .Size = New Size(1000, 250)}
        Me.KeypadKey1 = New Button With {.Name = "KeypadKey1", .Text = "1", .Tag = "1", .Location = New Point(10, 5), .Size = New Size(58, 50)}
        Me.KeypadKey2 = New Button With {.Name = "KeypadKey2", .Text = "2", .Tag = "2", .Location = New Point(72, 5), .Size = New Size(58, 50)}
        Me.KeypadKey3 = New Button With {.Name = "KeypadKey3", .Text = "3", .Tag = "3", .Location = New Point(134, 5), .Size = New Size(58, 50)}
        Me.KeypadKey4 = New Button With {.Name = "KeypadKey4", .Text = "4", .Tag = "4", .Location = New Point(196, 5), .Size = New Size(58, 50)}
        Me.KeypadKey5 = New Button With {.Name = "KeypadKey5", .Text = "5", .Tag = "5", .Location = New Point(258, 5), .Size = New Size(58, 50)}
        Me.KeypadKey6 = New Button With {.Name = "KeypadKey6", .Text = "6", .Tag = "6", .Location = New Point(320, 5), .Size = New Size(58, 50)}
        Me.KeypadKey7 = New Button With {.Name = "KeypadKey7", .Text = "7", .Tag = "7", .Location = New Point(382, 5), .Size = New Size(58, 50)}
        Me.KeypadKey8 = New Button With {.Name = "KeypadKey8", .Text = "8", .Tag = "8", .Location = New Point(444, 5), .Size = New Size(58, 50)}
        Me.KeypadKey9 = New Button With {.Name = "KeypadKey9", .Text = "9", .Tag = "9", .Location = New Point(506, 5), .Size = New Size(58, 50)}
        Me.KeypadKey0 = New Button With {.Name = "KeypadKey0", .Text = "0", .Tag = "0", .Location = New Point(568, 5), .Size = New Size(58, 50)}
        Me.KeypadClearEntry = New Button With {.Name = "KeypadClearEntry", .Text = "CE", .Tag = "TAB", .Location = New Point(630, 5), .Size = New Size(58, 50)}
        Me.Button2 = New Button With {.Name = "Button2", .Text = "Q", .Tag = "Q", .Location = New Point(10, 60), .Size = New Size(58, 50)}
        Me.Button5 = New Button With {.Name = "Button5", .Text = "R", .Tag = "R", .Location = New Point(196, 60), .Size = New Size(58, 50)}
        Me.Button6 = New Button With {.Name = "Button6", .Text = "T", .Tag = "T", .Location = New Point(258, 60), .Size = New Size(58, 50)}
        Me.Button7 = New Button With {.Name = "Button7", .Text = "Y", .Tag = "Y", .Location = New Point(320, 60), .Size = New Size(58, 50)}
        Me.Button8 = New Button With {.Name = "Button8", .Text = "U", .Tag = "U", .Location = New Point(382, 60), .Size = New Size(58, 50)}
        Me.Button9 = New Button With {.Name = "Button9", .Text = "I", .Tag = "I", .Location = New Point(444, 60), .Size = New Size(58, 50)}
        Me.Button10 = New Button With {.Name = "Button10", .Text = "O", .Tag = "O", .Location = New Point(506, 60), .Size = New Size(58, 50)}
        Me.Button11 = New Button With {.Name = "Button11", .Text = "P", .Tag = "P", .Location = New Point(568, 60), .Size = New Size(58, 50)}
        Me.Button12 = New Button With {.Name = "Button12", .Text = "A", .Tag = "A", .Location = New Point(630, 60), .Size = New Size(58, 50)}
        Me.Button13 = New Button With {.Name = "Button13", .Text = "S", .Tag = "S", .Location = New Point(692, 60), .Size = New Size(58, 50)}
        Me.Button14 = New Button With {.Name = "Button14", .Text = "D", .Tag = "D", .Location = New Point(10, 115), .Size = New Size(58, 50)}
        Me.Button15 = New Button With {.Name = "Button15", .Text = "F", .Tag = "F", .Location = New Point(72, 115), .Size = New Size(58, 50)}
        Me.Button16 = New Button With {.Name = "Button16", .Text = "G", .Tag = "G", .Location = New Point(134, 115), .Size = New Size(58, 50)}
        Me.Button17 = New Button With {.Name = "Button17", .Text = "H", .Tag = "H", .Location = New Point(196, 115), .Size = New Size(58, 50)}
        Me.Button18 = New Button With {.Name = "Button18", .Text = "J", .Tag = "J", .Location = New Point(258, 115), .Size = New Size(58, 50)}
        Me.Button19 = New Button With {.Name = "Button19", .Text = "K", .Tag = "K", .Location = New Point(320, 115), .Size = New Size(58, 50)}
        Me.Button20 = New Button With {.Name = "Button20", .Text = "L", .Tag = "L", .Location = New Point(382, 115), .Size = New Size(58, 50)}
        Me.Button21 = New Button With {.Name = "Button21", .Text = "Ñ", .Tag = "Ñ", .Location = New Point(444, 115), .Size = New Size(58, 50)}
        Me.Button22 = New Button With {.Name = "Button22", .Text = "Z", .Tag = "Z", .Location = New Point(506, 115), .Size = New Size(58, 50)}
        Me.Button23 = New Button With {.Name = "Button23", .Text = "X", .Tag = "X", .Location = New Point(568, 115), .Size = New Size(58, 50)}
        Me.Button24 = New Button With {.Name = "Button24", .Text = "C", .Tag = "C", .Location = New Point(630, 115), .Size = New Size(58, 50)}
        Me.Button25 = New Button With {.Name = "Button25", .Text = "V", .Tag = "V", .Location = New Point(692, 115), .Size = New Size(58, 50)}
        Me.Button26 = New Button With {.Name = "Button26", .Text = "B", .Tag = "B", .Location = New Point(10, 170), .Size = New Size(58, 50)}
        Me.Button27 = New Button With {.Name = "Button27", .Text = "N", .Tag = "N", .Location = New Point(72, 170), .Size = New Size(58, 50)}
        Me.Button28 = New Button With {.Name = "Button28", .Text = "M", .Tag = "M", .Location = New Point(134, 170), .Size = New Size(58, 50)}
        Me.Button29 = New Button With {.Name = "Button29", .Text = "@", .Tag = "@", .Location = New Point(196, 170), .Size = New Size(58, 50)}
        Me.Button30 = New Button With {.Name = "Button30", .Text = ".", .Tag = ".", .Location = New Point(258, 170), .Size = New Size(58, 50)}
        Me.Button31 = New Button With {.Name = "Button31", .Text = "-", .Tag = "-", .Location = New Point(320, 170), .Size = New Size(58, 50)}
        Me.Button32 = New Button With {.Name = "Button32", .Text = "_", .Tag = "_", .Location = New Point(382, 170), .Size = New Size(58, 50)}
        Me.Button33 = New Button With {.Name = "Button33", .Text = ",", .Tag = ",", .Location = New Point(444, 170), .Size = New Size(58, 50)}
        Me.Button34 = New Button With {.Name = "Button34", .Text = "ESPACIO", .Tag = "ENTER", .Location = New Point(506, 170), .Size = New Size(58, 50)}
        Me.Button35 = New Button With {.Name = "Button35", .Text = "W", .Tag = "W", .Location = New Point(568, 170), .Size = New Size(58, 50)}
        Me.Button36 = New Button With {.Name = "Button36", .Text = "E", .Tag = "E", .Location = New Point(630, 170), .Size = New Size(58, 50)}
        Me.PanelTeclado.Controls.AddRange(New Control() {Me.KeypadKey0, Me.KeypadKey1, Me.KeypadKey2, Me.KeypadKey3, Me.KeypadKey4, Me.KeypadKey5, Me.KeypadKey6, Me.KeypadKey7, Me.KeypadKey8, Me.KeypadKey9, Me.KeypadClearEntry, Me.Button2, Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button10, Me.Button11, Me.Button12, Me.Button13, Me.Button14, Me.Button15, Me.Button16, Me.Button17, Me.Button18, Me.Button19, Me.Button20, Me.Button21, Me.Button22, Me.Button23, Me.Button24, Me.Button25, Me.Button26, Me.Button27, Me.Button28, Me.Button29, Me.Button30, Me.Button31, Me.Button32, Me.Button33, Me.Button34, Me.Button35, Me.Button36})
        Me.ClientSize = New Size(1000, 590)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelTeclado)
        Me.Name = "frmBuscarCliente"
        Me.Text = "Clientes"
        Me.StartPosition = FormStartPosition.Manual
        Me.ResumeLayout(False)
    End Sub
End Class
