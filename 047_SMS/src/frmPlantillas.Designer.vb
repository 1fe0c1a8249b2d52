Imports AppGlobals

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlantillas
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlantillas))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.frModificar = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.lblEliminar = New System.Windows.Forms.Label()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.frFechas = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblNumCaracteres = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtTexto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gridPlantillas = New System.Windows.Forms.DataGridView()
        Me.nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.texto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.fr_cabecera.SuspendLayout()
        Me.frModificar.SuspendLayout()
        Me.fr_botones.SuspendLayout()
        Me.frFechas.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.gridPlantillas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.frModificar)
        Me.fr_cabecera.Controls.Add(Me.fr_botones)
        Me.fr_cabecera.Controls.Add(Me.frFechas)
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Location = New System.Drawing.Point(IntTable.GetInt32(12336), IntTable.GetInt32(12340))
        Me.fr_cabecera.Name = StringTable.GetString(4038)
        Me.fr_cabecera.Size = New System.Drawing.Size(IntTable.GetInt32(12344), IntTable.GetInt32(12348))
        Me.fr_cabecera.TabIndex = IntTable.GetInt32(12352)
        Me.frModificar.BackColor = System.Drawing.Color.FromArgb(IntTable.GetInt32(12356), IntTable.GetInt32(12360), IntTable.GetInt32(12364))
        Me.frModificar.Controls.Add(Me.cmdCancelar)
        Me.frModificar.Controls.Add(Me.cmdAceptar)
        Me.frModificar.Controls.Add(Me.lblEliminar)
        Me.frModificar.Location = New System.Drawing.Point(IntTable.GetInt32(12368), IntTable.GetInt32(12372))
        Me.frModificar.Name = StringTable.GetString(16442)
        Me.frModificar.Size = New System.Drawing.Size(IntTable.GetInt32(12376), IntTable.GetInt32(12380))
        Me.frModificar.TabIndex = IntTable.GetInt32(12384)
        Me.frModificar.Visible = IntTable.GetInt32(12388) <> 0
        Me.cmdCancelar.BackColor = System.Drawing.Color.FromArgb(IntTable.GetInt32(12392), IntTable.GetInt32(12396), IntTable.GetInt32(12400))
        Me.cmdCancelar.FlatStyle = CType(IntTable.GetInt32(12404), System.Windows.Forms.FlatStyle)
        Me.cmdCancelar.Image = CType(resources.GetObject(StringTable.GetString(8573)), System.Drawing.Image)
        Me.cmdCancelar.ImageAlign = CType(IntTable.GetInt32(12408), System.Drawing.ContentAlignment)
        Me.cmdCancelar.ImeMode = CType(IntTable.GetInt32(12412), System.Windows.Forms.ImeMode)
        Me.cmdCancelar.Location = New System.Drawing.Point(IntTable.GetInt32(12416), IntTable.GetInt32(12420))
        Me.cmdCancelar.Name = StringTable.GetString(8608)
        Me.cmdCancelar.Size = New System.Drawing.Size(IntTable.GetInt32(12424), IntTable.GetInt32(12428))
        Me.cmdCancelar.TabIndex = IntTable.GetInt32(12432)
        Me.cmdCancelar.Text = StringTable.GetString(3706)
        Me.cmdCancelar.TextAlign = CType(IntTable.GetInt32(12436), System.Drawing.ContentAlignment)
        Me.cmdCancelar.UseVisualStyleBackColor = IntTable.GetInt32(12440) <> 0
        Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(IntTable.GetInt32(12444), IntTable.GetInt32(12448), IntTable.GetInt32(12452))
        Me.cmdAceptar.FlatStyle = CType(IntTable.GetInt32(12456), System.Windows.Forms.FlatStyle)
        Me.cmdAceptar.Image = CType(resources.GetObject(StringTable.GetString(3637)), System.Drawing.Image)
        Me.cmdAceptar.ImageAlign = CType(IntTable.GetInt32(12460), System.Drawing.ContentAlignment)
        Me.cmdAceptar.ImeMode = CType(IntTable.GetInt32(12464), System.Windows.Forms.ImeMode)
        Me.cmdAceptar.Location = New System.Drawing.Point(IntTable.GetInt32(12468), IntTable.GetInt32(12472))
        Me.cmdAceptar.Name = StringTable.GetString(3670)
        Me.cmdAceptar.Size = New System.Drawing.Size(IntTable.GetInt32(12476), IntTable.GetInt32(12480))
        Me.cmdAceptar.TabIndex = IntTable.GetInt32(12484)
        Me.cmdAceptar.Text = StringTable.GetString(3691)
        Me.cmdAceptar.TextAlign = CType(IntTable.GetInt32(12488), System.Drawing.ContentAlignment)
        Me.cmdAceptar.UseVisualStyleBackColor = IntTable.GetInt32(12492) <> 0
        Me.lblEliminar.Font = New System.Drawing.Font(StringTable.GetString(300), IntTable.GetSingle(12496), CType(IntTable.GetInt32(12500), System.Drawing.FontStyle), CType(IntTable.GetInt32(12504), System.Drawing.GraphicsUnit), CType(IntTable.GetInt32(12508), Byte))
        Me.lblEliminar.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblEliminar.ImeMode = CType(IntTable.GetInt32(12512), System.Windows.Forms.ImeMode)
        Me.lblEliminar.Location = New System.Drawing.Point(IntTable.GetInt32(12516), IntTable.GetInt32(12520))
        Me.lblEliminar.Name = StringTable.GetString(16465)
        Me.lblEliminar.Size = New System.Drawing.Size(IntTable.GetInt32(12524), IntTable.GetInt32(12528))
        Me.lblEliminar.TabIndex = IntTable.GetInt32(12532)
        Me.lblEliminar.Text = StringTable.GetString(16488)
        Me.lblEliminar.TextAlign = CType(IntTable.GetInt32(12536), System.Drawing.ContentAlignment)
        Me.lblEliminar.Visible = IntTable.GetInt32(12540) <> 0
        Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(IntTable.GetInt32(12544), IntTable.GetInt32(12548), IntTable.GetInt32(12552))
        Me.fr_botones.Controls.Add(Me.cmdEliminar)
        Me.fr_botones.Controls.Add(Me.cmdNuevo)
        Me.fr_botones.Controls.Add(Me.cmd_Ayuda)
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        Me.fr_botones.Location = New System.Drawing.Point(IntTable.GetInt32(12556), IntTable.GetInt32(12560))
        Me.fr_botones.Name = StringTable.GetString(4061)
        Me.fr_botones.Size = New System.Drawing.Size(IntTable.GetInt32(12564), IntTable.GetInt32(12568))
        Me.fr_botones.TabIndex = IntTable.GetInt32(12572)
        Me.cmdEliminar.BackColor = System.Drawing.Color.FromArgb(IntTable.GetInt32(12576), IntTable.GetInt32(12580), IntTable.GetInt32(12584))
        Me.cmdEliminar.FlatStyle = CType(IntTable.GetInt32(12588), System.Windows.Forms.FlatStyle)
        Me.cmdEliminar.Image = CType(resources.GetObject(StringTable.GetString(16593)), System.Drawing.Image)
        Me.cmdEliminar.ImageAlign = CType(IntTable.GetInt32(12592), System.Drawing.ContentAlignment)
        Me.cmdEliminar.ImeMode = CType(IntTable.GetInt32(12596), System.Windows.Forms.ImeMode)
        Me.cmdEliminar.Location = New System.Drawing.Point(IntTable.GetInt32(12600), IntTable.GetInt32(12604))
        Me.cmdEliminar.Name = StringTable.GetString(16628)
        Me.cmdEliminar.Size = New System.Drawing.Size(IntTable.GetInt32(12608), IntTable.GetInt32(12612))
        Me.cmdEliminar.TabIndex = IntTable.GetInt32(12616)
        Me.cmdEliminar.Text = StringTable.GetString(16651)
        Me.cmdEliminar.TextAlign = CType(IntTable.GetInt32(12620), System.Drawing.ContentAlignment)
        Me.cmdEliminar.UseVisualStyleBackColor = IntTable.GetInt32(12624) <> 0
        Me.cmdNuevo.BackColor = System.Drawing.Color.FromArgb(IntTable.GetInt32(12628), IntTable.GetInt32(12632), IntTable.GetInt32(12636))
        Me.cmdNuevo.FlatStyle = CType(IntTable.GetInt32(12640), System.Windows.Forms.FlatStyle)
        Me.cmdNuevo.Image = CType(resources.GetObject(StringTable.GetString(16668)), System.Drawing.Image)
        Me.cmdNuevo.ImageAlign = CType(IntTable.GetInt32(12644), System.Drawing.ContentAlignment)
        Me.cmdNuevo.ImeMode = CType(IntTable.GetInt32(12648), System.Windows.Forms.ImeMode)
        Me.cmdNuevo.Location = New System.Drawing.Point(IntTable.GetInt32(12652), IntTable.GetInt32(12656))
        Me.cmdNuevo.Name = StringTable.GetString(16697)
        Me.cmdNuevo.Size = New System.Drawing.Size(IntTable.GetInt32(12660), IntTable.GetInt32(12664))
        Me.cmdNuevo.TabIndex = IntTable.GetInt32(12668)
        Me.cmdNuevo.Text = StringTable.GetString(16714)
        Me.cmdNuevo.TextAlign = CType(IntTable.GetInt32(12672), System.Drawing.ContentAlignment)
        Me.cmdNuevo.UseVisualStyleBackColor = IntTable.GetInt32(12676) <> 0
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(IntTable.GetInt32(12680), IntTable.GetInt32(12684), IntTable.GetInt32(12688))
        Me.cmd_Ayuda.FlatStyle = CType(IntTable.GetInt32(12692), System.Windows.Forms.FlatStyle)
        Me.cmd_Ayuda.Image = CType(resources.GetObject(StringTable.GetString(4587)), System.Drawing.Image)
        Me.cmd_Ayuda.ImageAlign = CType(IntTable.GetInt32(12696), System.Drawing.ContentAlignment)
        Me.cmd_Ayuda.ImeMode = CType(IntTable.GetInt32(12700), System.Windows.Forms.ImeMode)
        Me.cmd_Ayuda.Location = New System.Drawing.Point(IntTable.GetInt32(12704), IntTable.GetInt32(12708))
        Me.cmd_Ayuda.Name = StringTable.GetString(4618)
        Me.cmd_Ayuda.Size = New System.Drawing.Size(IntTable.GetInt32(12712), IntTable.GetInt32(12716))
        Me.cmd_Ayuda.TabIndex = IntTable.GetInt32(12720)
        Me.cmd_Ayuda.Text = StringTable.GetString(4637)
        Me.cmd_Ayuda.TextAlign = CType(IntTable.GetInt32(12724), System.Drawing.ContentAlignment)
        Me.cmd_Ayuda.UseVisualStyleBackColor = IntTable.GetInt32(12728) <> 0
        Me.cmd_Ayuda.Visible = IntTable.GetInt32(12732) <> 0
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(IntTable.GetInt32(12736), IntTable.GetInt32(12740), IntTable.GetInt32(12744))
        Me.cmd_Salir.FlatStyle = CType(IntTable.GetInt32(12748), System.Windows.Forms.FlatStyle)
        Me.cmd_Salir.Image = CType(resources.GetObject(StringTable.GetString(1210)), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = CType(IntTable.GetInt32(12752), System.Drawing.ContentAlignment)
        Me.cmd_Salir.ImeMode = CType(IntTable.GetInt32(12756), System.Windows.Forms.ImeMode)
        Me.cmd_Salir.Location = New System.Drawing.Point(IntTable.GetInt32(12760), IntTable.GetInt32(12764))
        Me.cmd_Salir.Name = StringTable.GetString(1241)
        Me.cmd_Salir.Size = New System.Drawing.Size(IntTable.GetInt32(12768), IntTable.GetInt32(12772))
        Me.cmd_Salir.TabIndex = IntTable.GetInt32(12776)
        Me.cmd_Salir.Text = StringTable.GetString(1260)
        Me.cmd_Salir.TextAlign = CType(IntTable.GetInt32(12780), System.Drawing.ContentAlignment)
        Me.cmd_Salir.UseVisualStyleBackColor = IntTable.GetInt32(12784) <> 0
        Me.frFechas.BackColor = System.Drawing.Color.FromArgb(IntTable.GetInt32(12788), IntTable.GetInt32(12792), IntTable.GetInt32(12796))
        Me.frFechas.Controls.Add(Me.Label9)
        Me.frFechas.Controls.Add(Me.Panel1)
        Me.frFechas.Controls.Add(Me.Label2)
        Me.frFechas.Controls.Add(Me.Label1)
        Me.frFechas.Controls.Add(Me.gridPlantillas)
        Me.frFechas.Controls.Add(Me.Label3)
        Me.frFechas.Controls.Add(Me.fr_SeparacionH1)
        Me.frFechas.Location = New System.Drawing.Point(IntTable.GetInt32(12800), IntTable.GetInt32(12804))
        Me.frFechas.Name = StringTable.GetString(11958)
        Me.frFechas.Size = New System.Drawing.Size(IntTable.GetInt32(12808), IntTable.GetInt32(12812))
        Me.frFechas.TabIndex = IntTable.GetInt32(12816)
        Me.Label9.Font = New System.Drawing.Font(StringTable.GetString(300), IntTable.GetSingle(12820), CType(IntTable.GetInt32(12824), System.Drawing.FontStyle), CType(IntTable.GetInt32(12828), System.Drawing.GraphicsUnit), CType(IntTable.GetInt32(12832), Byte))
        Me.Label9.Location = New System.Drawing.Point(IntTable.GetInt32(12836), IntTable.GetInt32(12840))
        Me.Label9.Name = StringTable.GetString(1141)
        Me.Label9.Size = New System.Drawing.Size(IntTable.GetInt32(12844), IntTable.GetInt32(12848))
        Me.Label9.TabIndex = IntTable.GetInt32(12852)
        Me.Label9.Text = StringTable.GetString(9061)
        Me.Panel1.Controls.Add(Me.lblNumCaracteres)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtNombre)
        Me.Panel1.Controls.Add(Me.txtTexto)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(IntTable.GetInt32(12856), IntTable.GetInt32(12860))
        Me.Panel1.Name = StringTable.GetString(256)
        Me.Panel1.Size = New System.Drawing.Size(IntTable.GetInt32(12864), IntTable.GetInt32(12868))
        Me.Panel1.TabIndex = IntTable.GetInt32(12872)
        Me.lblNumCaracteres.AutoSize = IntTable.GetInt32(12876) <> 0
        Me.lblNumCaracteres.Font = New System.Drawing.Font(StringTable.GetString(300), IntTable.GetSingle(12880), CType(IntTable.GetInt32(12884), System.Drawing.FontStyle), CType(IntTable.GetInt32(12888), System.Drawing.GraphicsUnit), CType(IntTable.GetInt32(12892), Byte))
        Me.lblNumCaracteres.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNumCaracteres.ImeMode = CType(IntTable.GetInt32(12896), System.Windows.Forms.ImeMode)
        Me.lblNumCaracteres.Location = New System.Drawing.Point(IntTable.GetInt32(12900), IntTable.GetInt32(12904))
        Me.lblNumCaracteres.Name = StringTable.GetString(9412)
        Me.lblNumCaracteres.Size = New System.Drawing.Size(IntTable.GetInt32(12908), IntTable.GetInt32(12912))
        Me.lblNumCaracteres.TabIndex = IntTable.GetInt32(12916)
        Me.lblNumCaracteres.Text = StringTable.GetString(9445)
        Me.Label6.AutoSize = IntTable.GetInt32(12920) <> 0
        Me.Label6.Font = New System.Drawing.Font(StringTable.GetString(300), IntTable.GetSingle(12924), CType(IntTable.GetInt32(12928), System.Drawing.FontStyle), CType(IntTable.GetInt32(12932), System.Drawing.GraphicsUnit), CType(IntTable.GetInt32(12936), Byte))
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = CType(IntTable.GetInt32(12940), System.Windows.Forms.ImeMode)
        Me.Label6.Location = New System.Drawing.Point(IntTable.GetInt32(12944), IntTable.GetInt32(12948))
        Me.Label6.Name = StringTable.GetString(1487)
        Me.Label6.Size = New System.Drawing.Size(IntTable.GetInt32(12952), IntTable.GetInt32(12956))
        Me.Label6.TabIndex = IntTable.GetInt32(12960)
        Me.Label6.Text = StringTable.GetString(16745)
        Me.txtNombre.BorderStyle = CType(IntTable.GetInt32(12964), System.Windows.Forms.BorderStyle)
        Me.txtNombre.Font = New System.Drawing.Font(StringTable.GetString(300), IntTable.GetSingle(12968), CType(IntTable.GetInt32(12972), System.Drawing.FontStyle), CType(IntTable.GetInt32(12976), System.Drawing.GraphicsUnit), CType(IntTable.GetInt32(12980), Byte))
        Me.txtNombre.Location = New System.Drawing.Point(IntTable.GetInt32(12984), IntTable.GetInt32(12988))
        Me.txtNombre.MaxLength = IntTable.GetInt32(12992)
        Me.txtNombre.Name = StringTable.GetString(16792)
        Me.txtNombre.Size = New System.Drawing.Size(IntTable.GetInt32(12996), IntTable.GetInt32(13000))
        Me.txtNombre.TabIndex = IntTable.GetInt32(13004)
        Me.txtTexto.BorderStyle = CType(IntTable.GetInt32(13008), System.Windows.Forms.BorderStyle)
        Me.txtTexto.Font = New System.Drawing.Font(StringTable.GetString(300), IntTable.GetSingle(13012), CType(IntTable.GetInt32(13016), System.Drawing.FontStyle), CType(IntTable.GetInt32(13020), System.Drawing.GraphicsUnit), CType(IntTable.GetInt32(13024), Byte))
        Me.txtTexto.Location = New System.Drawing.Point(IntTable.GetInt32(13028), IntTable.GetInt32(13032))
        Me.txtTexto.MaxLength = IntTable.GetInt32(13036)
        Me.txtTexto.Multiline = IntTable.GetInt32(13040) <> 0
        Me.txtTexto.Name = StringTable.GetString(16811)
        Me.txtTexto.Size = New System.Drawing.Size(IntTable.GetInt32(13044), IntTable.GetInt32(13048))
        Me.txtTexto.TabIndex = IntTable.GetInt32(13052)
        Me.Label5.AutoSize = IntTable.GetInt32(13056) <> 0
        Me.Label5.Font = New System.Drawing.Font(StringTable.GetString(300), IntTable.GetSingle(13060), CType(IntTable.GetInt32(13064), System.Drawing.FontStyle), CType(IntTable.GetInt32(13068), System.Drawing.GraphicsUnit), CType(IntTable.GetInt32(13072), Byte))
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = CType(IntTable.GetInt32(13076), System.Windows.Forms.ImeMode)
        Me.Label5.Location = New System.Drawing.Point(IntTable.GetInt32(13080), IntTable.GetInt32(13084))
        Me.Label5.Name = StringTable.GetString(1544)
        Me.Label5.Size = New System.Drawing.Size(IntTable.GetInt32(13088), IntTable.GetInt32(13092))
        Me.Label5.TabIndex = IntTable.GetInt32(13096)
        Me.Label5.Text = StringTable.GetString(16828)
        Me.Label4.AutoSize = IntTable.GetInt32(13100) <> 0
        Me.Label4.Font = New System.Drawing.Font(StringTable.GetString(300), IntTable.GetSingle(13104), CType(IntTable.GetInt32(13108), System.Drawing.FontStyle), CType(IntTable.GetInt32(13112), System.Drawing.GraphicsUnit), CType(IntTable.GetInt32(13116), Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = CType(IntTable.GetInt32(13120), System.Windows.Forms.ImeMode)
        Me.Label4.Location = New System.Drawing.Point(IntTable.GetInt32(13124), IntTable.GetInt32(13128))
        Me.Label4.Name = StringTable.GetString(1611)
        Me.Label4.Size = New System.Drawing.Size(IntTable.GetInt32(13132), IntTable.GetInt32(13136))
        Me.Label4.TabIndex = IntTable.GetInt32(13140)
        Me.Label4.Text = StringTable.GetString(12000)
        Me.Label2.Font = New System.Drawing.Font(StringTable.GetString(300), IntTable.GetSingle(13144), CType(IntTable.GetInt32(13148), System.Drawing.FontStyle), CType(IntTable.GetInt32(13152), System.Drawing.GraphicsUnit), CType(IntTable.GetInt32(13156), Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = CType(IntTable.GetInt32(13160), System.Windows.Forms.ImeMode)
        Me.Label2.Location = New System.Drawing.Point(IntTable.GetInt32(13164), IntTable.GetInt32(13168))
        Me.Label2.Name = StringTable.GetString(1813)
        Me.Label2.Size = New System.Drawing.Size(IntTable.GetInt32(13172), IntTable.GetInt32(13176))
        Me.Label2.TabIndex = IntTable.GetInt32(13180)
        Me.Label2.Text = StringTable.GetString(16839)
        Me.Label1.Font = New System.Drawing.Font(StringTable.GetString(300), IntTable.GetSingle(13184), CType(IntTable.GetInt32(13188), System.Drawing.FontStyle), CType(IntTable.GetInt32(13192), System.Drawing.GraphicsUnit), CType(IntTable.GetInt32(13196), Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = CType(IntTable.GetInt32(13200), System.Windows.Forms.ImeMode)
        Me.Label1.Location = New System.Drawing.Point(IntTable.GetInt32(13204), IntTable.GetInt32(13208))
        Me.Label1.Name = StringTable.GetString(1753)
        Me.Label1.Size = New System.Drawing.Size(IntTable.GetInt32(13212), IntTable.GetInt32(13216))
        Me.Label1.TabIndex = IntTable.GetInt32(13220)
        Me.Label1.Text = StringTable.GetString(16900)
        Me.Label1.TextAlign = CType(IntTable.GetInt32(13224), System.Drawing.ContentAlignment)
        Me.gridPlantillas.AllowUserToAddRows = IntTable.GetInt32(13228) <> 0
        Me.gridPlantillas.AllowUserToDeleteRows = IntTable.GetInt32(13232) <> 0
        Me.gridPlantillas.AllowUserToResizeColumns = IntTable.GetInt32(13236) <> 0
        Me.gridPlantillas.AllowUserToResizeRows = IntTable.GetInt32(13240) <> 0
        Me.gridPlantillas.BackgroundColor = System.Drawing.Color.White
        Me.gridPlantillas.BorderStyle = CType(IntTable.GetInt32(13244), System.Windows.Forms.BorderStyle)
        Me.gridPlantillas.ColumnHeadersHeightSizeMode = CType(IntTable.GetInt32(13248), System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode)
        Me.gridPlantillas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombre, Me.texto, Me.numero})
        Me.gridPlantillas.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridPlantillas.Location = New System.Drawing.Point(IntTable.GetInt32(13268), IntTable.GetInt32(13272))
        Me.gridPlantillas.Name = StringTable.GetString(16943)
        Me.gridPlantillas.RowHeadersVisible = IntTable.GetInt32(13276) <> 0
        Me.gridPlantillas.Size = New System.Drawing.Size(IntTable.GetInt32(13280), IntTable.GetInt32(13284))
        Me.gridPlantillas.TabIndex = IntTable.GetInt32(13288)
        Me.nombre.AutoSizeMode = CType(IntTable.GetInt32(13292), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.nombre.DataPropertyName = StringTable.GetString(1981)
        DataGridViewCellStyle1.Alignment = CType(IntTable.GetInt32(13296), System.Windows.Forms.DataGridViewContentAlignment)
        Me.nombre.DefaultCellStyle = DataGridViewCellStyle1
        Me.nombre.FillWeight = IntTable.GetSingle(13300)
        Me.nombre.HeaderText = StringTable.GetString(12000)
        Me.nombre.Name = StringTable.GetString(1981)
        Me.texto.AutoSizeMode = CType(IntTable.GetInt32(13304), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.texto.DataPropertyName = StringTable.GetString(16972)
        DataGridViewCellStyle2.Alignment = CType(IntTable.GetInt32(13308), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle2.Format = StringTable.GetString(5148)
        DataGridViewCellStyle2.NullValue = Nothing
        Me.texto.DefaultCellStyle = DataGridViewCellStyle2
        Me.texto.FillWeight = IntTable.GetSingle(13312)
        Me.texto.HeaderText = StringTable.GetString(16828)
        Me.texto.Name = StringTable.GetString(16972)
        Me.numero.AutoSizeMode = CType(IntTable.GetInt32(13316), System.Windows.Forms.DataGridViewAutoSizeColumnMode)
        Me.numero.DataPropertyName = StringTable.GetString(16983)
        DataGridViewCellStyle3.Alignment = CType(IntTable.GetInt32(13320), System.Windows.Forms.DataGridViewContentAlignment)
        DataGridViewCellStyle3.Format = StringTable.GetString(5255)
        DataGridViewCellStyle3.NullValue = Nothing
        Me.numero.DefaultCellStyle = DataGridViewCellStyle3
        Me.numero.FillWeight = IntTable.GetSingle(13324)
        Me.numero.HeaderText = StringTable.GetString(16983)
        Me.numero.Name = StringTable.GetString(16983)
        Me.numero.Visible = IntTable.GetInt32(13328) <> 0
        Me.Label3.Font = New System.Drawing.Font(StringTable.GetString(300), IntTable.GetSingle(13332), CType(IntTable.GetInt32(13336), System.Drawing.FontStyle), CType(IntTable.GetInt32(13340), System.Drawing.GraphicsUnit), CType(IntTable.GetInt32(13344), Byte))
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = CType(IntTable.GetInt32(13348), System.Windows.Forms.ImeMode)
        Me.Label3.Location = New System.Drawing.Point(IntTable.GetInt32(13352), IntTable.GetInt32(13356))
        Me.Label3.Name = StringTable.GetString(1668)
        Me.Label3.Size = New System.Drawing.Size(IntTable.GetInt32(13360), IntTable.GetInt32(13364))
        Me.Label3.TabIndex = IntTable.GetInt32(13368)
        Me.Label3.Text = StringTable.GetString(16996)
        Me.Label3.TextAlign = CType(IntTable.GetInt32(13372), System.Drawing.ContentAlignment)
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(IntTable.GetInt32(13376), IntTable.GetInt32(13380))
        Me.fr_SeparacionH1.Name = StringTable.GetString(5458)
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(IntTable.GetInt32(13384), IntTable.GetInt32(13388))
        Me.fr_SeparacionH1.TabIndex = IntTable.GetInt32(13392)
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(IntTable.GetInt32(13396), IntTable.GetInt32(13400), IntTable.GetInt32(13404))
        Me.Frame4.Controls.Add(Me.lbIdiomas)
        Me.Frame4.Controls.Add(Me.fr_Zoom4)
        Me.Frame4.Controls.Add(Me.fr_Zoom3)
        Me.Frame4.Controls.Add(Me.fr_Zoom2)
        Me.Frame4.Controls.Add(Me.fr_Zoom1)
        Me.Frame4.Location = New System.Drawing.Point(IntTable.GetInt32(13408), IntTable.GetInt32(13412))
        Me.Frame4.Name = StringTable.GetString(5489)
        Me.Frame4.Size = New System.Drawing.Size(IntTable.GetInt32(13416), IntTable.GetInt32(13420))
        Me.Frame4.TabIndex = IntTable.GetInt32(13424)
        Me.Frame4.Visible = IntTable.GetInt32(13428) <> 0
        Me.lbIdiomas.BorderStyle = CType(IntTable.GetInt32(13432), System.Windows.Forms.BorderStyle)
        Me.lbIdiomas.Font = New System.Drawing.Font(StringTable.GetString(300), IntTable.GetSingle(13436), CType(IntTable.GetInt32(13440), System.Drawing.FontStyle))
        Me.lbIdiomas.FormattingEnabled = IntTable.GetInt32(13444) <> 0
        Me.lbIdiomas.ItemHeight = IntTable.GetInt32(13448)
        Me.lbIdiomas.Items.AddRange(New Object() {StringTable.GetString(235), StringTable.GetString(5502), StringTable.GetString(5515), StringTable.GetString(5530), StringTable.GetString(5549), StringTable.GetString(5564), StringTable.GetString(5579)})
        Me.lbIdiomas.Location = New System.Drawing.Point(IntTable.GetInt32(13484), IntTable.GetInt32(13488))
        Me.lbIdiomas.Name = StringTable.GetString(5594)
        Me.lbIdiomas.Size = New System.Drawing.Size(IntTable.GetInt32(13492), IntTable.GetInt32(13496))
        Me.lbIdiomas.TabIndex = IntTable.GetInt32(13500)
        Me.fr_Zoom4.BackColor = System.Drawing.Color.LightGray
        Me.fr_Zoom4.FlatStyle = CType(IntTable.GetInt32(13504), System.Windows.Forms.FlatStyle)
        Me.fr_Zoom4.ImeMode = CType(IntTable.GetInt32(13508), System.Windows.Forms.ImeMode)
        Me.fr_Zoom4.Location = New System.Drawing.Point(IntTable.GetInt32(13512), IntTable.GetInt32(13516))
        Me.fr_Zoom4.Name = StringTable.GetString(5613)
        Me.fr_Zoom4.Size = New System.Drawing.Size(IntTable.GetInt32(13520), IntTable.GetInt32(13524))
        Me.fr_Zoom4.TabIndex = IntTable.GetInt32(13528)
        Me.fr_Zoom4.UseVisualStyleBackColor = IntTable.GetInt32(13532) <> 0
        Me.fr_Zoom4.Visible = IntTable.GetInt32(13536) <> 0
        Me.fr_Zoom3.BackColor = System.Drawing.Color.Silver
        Me.fr_Zoom3.FlatStyle = CType(IntTable.GetInt32(13540), System.Windows.Forms.FlatStyle)
        Me.fr_Zoom3.ImeMode = CType(IntTable.GetInt32(13544), System.Windows.Forms.ImeMode)
        Me.fr_Zoom3.Location = New System.Drawing.Point(IntTable.GetInt32(13548), IntTable.GetInt32(13552))
        Me.fr_Zoom3.Name = StringTable.GetString(5630)
        Me.fr_Zoom3.Size = New System.Drawing.Size(IntTable.GetInt32(13556), IntTable.GetInt32(13560))
        Me.fr_Zoom3.TabIndex = IntTable.GetInt32(13564)
        Me.fr_Zoom3.UseVisualStyleBackColor = IntTable.GetInt32(13568) <> 0
        Me.fr_Zoom3.Visible = IntTable.GetInt32(13572) <> 0
        Me.fr_Zoom2.BackColor = System.Drawing.Color.DarkGray
        Me.fr_Zoom2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.fr_Zoom2.FlatStyle = CType(IntTable.GetInt32(13576), System.Windows.Forms.FlatStyle)
        Me.fr_Zoom2.ImeMode = CType(IntTable.GetInt32(13580), System.Windows.Forms.ImeMode)
        Me.fr_Zoom2.Location = New System.Drawing.Point(IntTable.GetInt32(13584), IntTable.GetInt32(13588))
        Me.fr_Zoom2.Name = StringTable.GetString(5647)
        Me.fr_Zoom2.Size = New System.Drawing.Size(IntTable.GetInt32(13592), IntTable.GetInt32(13596))
        Me.fr_Zoom2.TabIndex = IntTable.GetInt32(13600)
        Me.fr_Zoom2.UseVisualStyleBackColor = IntTable.GetInt32(13604) <> 0
        Me.fr_Zoom2.Visible = IntTable.GetInt32(13608) <> 0
        Me.fr_Zoom1.BackColor = System.Drawing.Color.Gray
        Me.fr_Zoom1.FlatStyle = CType(IntTable.GetInt32(13612), System.Windows.Forms.FlatStyle)
        Me.fr_Zoom1.ImeMode = CType(IntTable.GetInt32(13616), System.Windows.Forms.ImeMode)
        Me.fr_Zoom1.Location = New System.Drawing.Point(IntTable.GetInt32(13620), IntTable.GetInt32(13624))
        Me.fr_Zoom1.Name = StringTable.GetString(5664)
        Me.fr_Zoom1.Size = New System.Drawing.Size(IntTable.GetInt32(13628), IntTable.GetInt32(13632))
        Me.fr_Zoom1.TabIndex = IntTable.GetInt32(13636)
        Me.fr_Zoom1.UseVisualStyleBackColor = IntTable.GetInt32(13640) <> 0
        Me.fr_Zoom1.Visible = IntTable.GetInt32(13644) <> 0
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = CType(IntTable.GetInt32(13648), System.Windows.Forms.FlatStyle)
        Me.ImagenTitulo.Image = CType(resources.GetObject(StringTable.GetString(5800)), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = CType(IntTable.GetInt32(13652), System.Windows.Forms.ImeMode)
        Me.ImagenTitulo.Location = New System.Drawing.Point(IntTable.GetInt32(13656), IntTable.GetInt32(13660))
        Me.ImagenTitulo.Name = StringTable.GetString(5837)
        Me.ImagenTitulo.Size = New System.Drawing.Size(IntTable.GetInt32(13664), IntTable.GetInt32(13668))
        Me.ImagenTitulo.TabIndex = IntTable.GetInt32(13672)
        Me.ImagenTitulo.UseVisualStyleBackColor = IntTable.GetInt32(13676) <> 0
        Me.Bandera.Image = CType(resources.GetObject(StringTable.GetString(5862)), System.Drawing.Image)
        Me.Bandera.ImeMode = CType(IntTable.GetInt32(13680), System.Windows.Forms.ImeMode)
        Me.Bandera.Location = New System.Drawing.Point(IntTable.GetInt32(13684), IntTable.GetInt32(13688))
        Me.Bandera.Name = StringTable.GetString(5889)
        Me.Bandera.Size = New System.Drawing.Size(IntTable.GetInt32(13692), IntTable.GetInt32(13696))
        Me.Bandera.SizeMode = CType(IntTable.GetInt32(13700), System.Windows.Forms.PictureBoxSizeMode)
        Me.Bandera.TabIndex = IntTable.GetInt32(13704)
        Me.Bandera.TabStop = IntTable.GetInt32(13708) <> 0
        Me.lblTitulo.AutoSize = IntTable.GetInt32(13712) <> 0
        Me.lblTitulo.Font = New System.Drawing.Font(StringTable.GetString(300), IntTable.GetSingle(13716), CType(IntTable.GetInt32(13720), System.Drawing.FontStyle))
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = CType(IntTable.GetInt32(13724), System.Windows.Forms.ImeMode)
        Me.lblTitulo.Location = New System.Drawing.Point(IntTable.GetInt32(13728), IntTable.GetInt32(13732))
        Me.lblTitulo.Name = StringTable.GetString(5904)
        Me.lblTitulo.Size = New System.Drawing.Size(IntTable.GetInt32(13736), IntTable.GetInt32(13740))
        Me.lblTitulo.TabIndex = IntTable.GetInt32(13744)
        Me.lblTitulo.Text = StringTable.GetString(17043)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(IntTable.GetSingle(13748), IntTable.GetSingle(13752))
        Me.AutoScaleMode = CType(IntTable.GetInt32(13756), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(IntTable.GetInt32(13760), IntTable.GetInt32(13764))
        Me.Controls.Add(Me.fr_cabecera)
        Me.Icon = CType(resources.GetObject(StringTable.GetString(5980)), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(IntTable.GetInt32(13768), IntTable.GetInt32(13772))
        Me.Name = StringTable.GetString(17096)
        Me.StartPosition = CType(IntTable.GetInt32(13776), System.Windows.Forms.FormStartPosition)
        Me.Text = StringTable.GetString(17123)
        Me.fr_cabecera.ResumeLayout(IntTable.GetInt32(13780) <> 0)
        Me.fr_cabecera.PerformLayout()
        Me.frModificar.ResumeLayout(IntTable.GetInt32(13784) <> 0)
        Me.fr_botones.ResumeLayout(IntTable.GetInt32(13788) <> 0)
        Me.frFechas.ResumeLayout(IntTable.GetInt32(13792) <> 0)
        Me.Panel1.ResumeLayout(IntTable.GetInt32(13796) <> 0)
        Me.Panel1.PerformLayout()
        CType(Me.gridPlantillas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(IntTable.GetInt32(13800) <> 0)
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(IntTable.GetInt32(13804) <> 0)
    End Sub

    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents frFechas As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gridPlantillas As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTexto As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents texto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents frModificar As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblEliminar As System.Windows.Forms.Label
    Friend WithEvents lblNumCaracteres As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
