Imports Numbering

Namespace Panel1
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Principal))
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.fr_Principal = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdRecuperar = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdRegistrar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdSolicitar = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.fr_SeparacionV = New System.Windows.Forms.Panel()
        Me.fr_cabecera.SuspendLayout()
        Me.fr_botones.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frHijo.SuspendLayout()
        Me.fr_Principal.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.fr_botones)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Location = New System.Drawing.Point(IntConstants.GetInt32(556), IntConstants.GetInt32(560))
        Me.fr_cabecera.Name = StringTable.GetString(160)
        Me.fr_cabecera.Size = New System.Drawing.Size(IntConstants.GetInt32(564), IntConstants.GetInt32(568))
        Me.fr_cabecera.TabIndex = IntConstants.GetInt32(572)
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = CType(IntConstants.GetInt32(576), System.Windows.Forms.FlatStyle)
        Me.ImagenTitulo.Image = CType(resources.GetObject(StringTable.GetString(183)), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = CType(IntConstants.GetInt32(580), System.Windows.Forms.ImeMode)
        Me.ImagenTitulo.Location = New System.Drawing.Point(IntConstants.GetInt32(584), IntConstants.GetInt32(588))
        Me.ImagenTitulo.Name = StringTable.GetString(220)
        Me.ImagenTitulo.Size = New System.Drawing.Size(IntConstants.GetInt32(592), IntConstants.GetInt32(596))
        Me.ImagenTitulo.TabIndex = IntConstants.GetInt32(600)
        Me.ImagenTitulo.UseVisualStyleBackColor = IntConstants.GetInt32(604) <> 0
        '
        'fr_botones
        '
        Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(IntConstants.GetInt32(608), IntConstants.GetInt32(612), IntConstants.GetInt32(616))
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        Me.fr_botones.Location = New System.Drawing.Point(IntConstants.GetInt32(620), IntConstants.GetInt32(624))
        Me.fr_botones.Name = StringTable.GetString(245)
        Me.fr_botones.Size = New System.Drawing.Size(IntConstants.GetInt32(628), IntConstants.GetInt32(632))
        Me.fr_botones.TabIndex = IntConstants.GetInt32(636)
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(IntConstants.GetInt32(640), IntConstants.GetInt32(644), IntConstants.GetInt32(648))
        Me.cmd_Salir.FlatStyle = CType(IntConstants.GetInt32(652), System.Windows.Forms.FlatStyle)
        Me.cmd_Salir.Image = CType(resources.GetObject(StringTable.GetString(1233)), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = CType(IntConstants.GetInt32(656), System.Drawing.ContentAlignment)
        Me.cmd_Salir.ImeMode = CType(IntConstants.GetInt32(660), System.Windows.Forms.ImeMode)
        Me.cmd_Salir.Location = New System.Drawing.Point(IntConstants.GetInt32(664), IntConstants.GetInt32(668))
        Me.cmd_Salir.Name = StringTable.GetString(1264)
        Me.cmd_Salir.Size = New System.Drawing.Size(IntConstants.GetInt32(672), IntConstants.GetInt32(676))
        Me.cmd_Salir.TabIndex = IntConstants.GetInt32(680)
        Me.cmd_Salir.Text = StringTable.GetString(1283)
        Me.cmd_Salir.TextAlign = CType(IntConstants.GetInt32(684), System.Drawing.ContentAlignment)
        Me.cmd_Salir.UseVisualStyleBackColor = IntConstants.GetInt32(688) <> 0
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject(StringTable.GetString(266)), System.Drawing.Image)
        Me.Bandera.ImeMode = CType(IntConstants.GetInt32(692), System.Windows.Forms.ImeMode)
        Me.Bandera.Location = New System.Drawing.Point(IntConstants.GetInt32(696), IntConstants.GetInt32(700))
        Me.Bandera.Name = StringTable.GetString(293)
        Me.Bandera.Size = New System.Drawing.Size(IntConstants.GetInt32(704), IntConstants.GetInt32(708))
        Me.Bandera.SizeMode = CType(IntConstants.GetInt32(712), System.Windows.Forms.PictureBoxSizeMode)
        Me.Bandera.TabIndex = IntConstants.GetInt32(716)
        Me.Bandera.TabStop = IntConstants.GetInt32(720) <> 0
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = IntConstants.GetInt32(724) <> 0
        Me.lblTitulo.Font = New System.Drawing.Font(StringTable.GetString(308), IntConstants.GetSingle(728), CType(IntConstants.GetInt32(732), System.Drawing.FontStyle))
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = CType(IntConstants.GetInt32(736), System.Windows.Forms.ImeMode)
        Me.lblTitulo.Location = New System.Drawing.Point(IntConstants.GetInt32(740), IntConstants.GetInt32(744))
        Me.lblTitulo.Name = StringTable.GetString(323)
        Me.lblTitulo.Size = New System.Drawing.Size(IntConstants.GetInt32(748), IntConstants.GetInt32(752))
        Me.lblTitulo.TabIndex = IntConstants.GetInt32(756)
        Me.lblTitulo.Text = StringTable.GetString(342)
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(IntConstants.GetInt32(760), IntConstants.GetInt32(764), IntConstants.GetInt32(768))
        Me.frHijo.Controls.Add(Me.fr_Principal)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        Me.frHijo.Controls.Add(Me.fr_SeparacionV)
        Me.frHijo.Location = New System.Drawing.Point(IntConstants.GetInt32(772), IntConstants.GetInt32(776))
        Me.frHijo.Name = StringTable.GetString(385)
        Me.frHijo.Size = New System.Drawing.Size(IntConstants.GetInt32(780), IntConstants.GetInt32(784))
        Me.frHijo.TabIndex = IntConstants.GetInt32(788)
        '
        'fr_Principal
        '
        Me.fr_Principal.BackColor = System.Drawing.Color.FromArgb(IntConstants.GetInt32(792), IntConstants.GetInt32(796), IntConstants.GetInt32(800))
        Me.fr_Principal.Controls.Add(Me.Panel3)
        Me.fr_Principal.Controls.Add(Me.Panel2)
        Me.fr_Principal.Controls.Add(Me.Panel1)
        Me.fr_Principal.Controls.Add(Me.Label2)
        Me.fr_Principal.Location = New System.Drawing.Point(IntConstants.GetInt32(804), IntConstants.GetInt32(808))
        Me.fr_Principal.Name = StringTable.GetString(398)
        Me.fr_Principal.Size = New System.Drawing.Size(IntConstants.GetInt32(812), IntConstants.GetInt32(816))
        Me.fr_Principal.TabIndex = IntConstants.GetInt32(820)
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.cmdRecuperar)
        Me.Panel3.Location = New System.Drawing.Point(IntConstants.GetInt32(824), IntConstants.GetInt32(828))
        Me.Panel3.Name = StringTable.GetString(423)
        Me.Panel3.Size = New System.Drawing.Size(IntConstants.GetInt32(832), IntConstants.GetInt32(836))
        Me.Panel3.TabIndex = IntConstants.GetInt32(840)
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font(StringTable.GetString(308), IntConstants.GetSingle(844), CType(IntConstants.GetInt32(848), System.Drawing.FontStyle), CType(IntConstants.GetInt32(852), System.Drawing.GraphicsUnit), CByte(IntConstants.GetInt32(856)))
        Me.Label4.Location = New System.Drawing.Point(IntConstants.GetInt32(860), IntConstants.GetInt32(864))
        Me.Label4.Name = StringTable.GetString(1294)
        Me.Label4.Size = New System.Drawing.Size(IntConstants.GetInt32(868), IntConstants.GetInt32(872))
        Me.Label4.TabIndex = IntConstants.GetInt32(876)
        Me.Label4.Text = StringTable.GetString(1307)
        '
        'cmdRecuperar
        '
        Me.cmdRecuperar.BackColor = System.Drawing.Color.FromArgb(IntConstants.GetInt32(880), IntConstants.GetInt32(884), IntConstants.GetInt32(888))
        Me.cmdRecuperar.FlatStyle = CType(IntConstants.GetInt32(892), System.Windows.Forms.FlatStyle)
        Me.cmdRecuperar.Font = New System.Drawing.Font(StringTable.GetString(308), IntConstants.GetSingle(896), CType(IntConstants.GetInt32(900), System.Drawing.FontStyle), CType(IntConstants.GetInt32(904), System.Drawing.GraphicsUnit), CByte(IntConstants.GetInt32(908)))
        Me.cmdRecuperar.Image = CType(resources.GetObject(StringTable.GetString(1549)), System.Drawing.Image)
        Me.cmdRecuperar.ImageAlign = CType(IntConstants.GetInt32(912), System.Drawing.ContentAlignment)
        Me.cmdRecuperar.ImeMode = CType(IntConstants.GetInt32(916), System.Windows.Forms.ImeMode)
        Me.cmdRecuperar.Location = New System.Drawing.Point(IntConstants.GetInt32(920), IntConstants.GetInt32(924))
        Me.cmdRecuperar.Name = StringTable.GetString(1586)
        Me.cmdRecuperar.Size = New System.Drawing.Size(IntConstants.GetInt32(928), IntConstants.GetInt32(932))
        Me.cmdRecuperar.TabIndex = IntConstants.GetInt32(936)
        Me.cmdRecuperar.Text = StringTable.GetString(1611)
        Me.cmdRecuperar.TextAlign = CType(IntConstants.GetInt32(940), System.Drawing.ContentAlignment)
        Me.cmdRecuperar.UseVisualStyleBackColor = IntConstants.GetInt32(944) <> 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.cmdRegistrar)
        Me.Panel2.Location = New System.Drawing.Point(IntConstants.GetInt32(948), IntConstants.GetInt32(952))
        Me.Panel2.Name = StringTable.GetString(492)
        Me.Panel2.Size = New System.Drawing.Size(IntConstants.GetInt32(956), IntConstants.GetInt32(960))
        Me.Panel2.TabIndex = IntConstants.GetInt32(964)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font(StringTable.GetString(308), IntConstants.GetSingle(968), CType(IntConstants.GetInt32(972), System.Drawing.FontStyle), CType(IntConstants.GetInt32(976), System.Drawing.GraphicsUnit), CByte(IntConstants.GetInt32(980)))
        Me.Label3.Location = New System.Drawing.Point(IntConstants.GetInt32(984), IntConstants.GetInt32(988))
        Me.Label3.Name = StringTable.GetString(505)
        Me.Label3.Size = New System.Drawing.Size(IntConstants.GetInt32(992), IntConstants.GetInt32(996))
        Me.Label3.TabIndex = IntConstants.GetInt32(1000)
        Me.Label3.Text = StringTable.GetString(1648)
        '
        'cmdRegistrar
        '
        Me.cmdRegistrar.BackColor = System.Drawing.Color.FromArgb(IntConstants.GetInt32(1004), IntConstants.GetInt32(1008), IntConstants.GetInt32(1012))
        Me.cmdRegistrar.FlatStyle = CType(IntConstants.GetInt32(1016), System.Windows.Forms.FlatStyle)
        Me.cmdRegistrar.Font = New System.Drawing.Font(StringTable.GetString(308), IntConstants.GetSingle(1020), CType(IntConstants.GetInt32(1024), System.Drawing.FontStyle), CType(IntConstants.GetInt32(1028), System.Drawing.GraphicsUnit), CByte(IntConstants.GetInt32(1032)))
        Me.cmdRegistrar.Image = CType(resources.GetObject(StringTable.GetString(1796)), System.Drawing.Image)
        Me.cmdRegistrar.ImageAlign = CType(IntConstants.GetInt32(1036), System.Drawing.ContentAlignment)
        Me.cmdRegistrar.ImeMode = CType(IntConstants.GetInt32(1040), System.Windows.Forms.ImeMode)
        Me.cmdRegistrar.Location = New System.Drawing.Point(IntConstants.GetInt32(1044), IntConstants.GetInt32(1048))
        Me.cmdRegistrar.Name = StringTable.GetString(1833)
        Me.cmdRegistrar.Size = New System.Drawing.Size(IntConstants.GetInt32(1052), IntConstants.GetInt32(1056))
        Me.cmdRegistrar.TabIndex = IntConstants.GetInt32(1060)
        Me.cmdRegistrar.Text = StringTable.GetString(1858)
        Me.cmdRegistrar.TextAlign = CType(IntConstants.GetInt32(1064), System.Drawing.ContentAlignment)
        Me.cmdRegistrar.UseVisualStyleBackColor = IntConstants.GetInt32(1068) <> 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmdSolicitar)
        Me.Panel1.Location = New System.Drawing.Point(IntConstants.GetInt32(1072), IntConstants.GetInt32(1076))
        Me.Panel1.Name = StringTable.GetString(1895)
        Me.Panel1.Size = New System.Drawing.Size(IntConstants.GetInt32(1080), IntConstants.GetInt32(1084))
        Me.Panel1.TabIndex = IntConstants.GetInt32(1088)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font(StringTable.GetString(308), IntConstants.GetSingle(1092), CType(IntConstants.GetInt32(1096), System.Drawing.FontStyle), CType(IntConstants.GetInt32(1100), System.Drawing.GraphicsUnit), CByte(IntConstants.GetInt32(1104)))
        Me.Label1.Location = New System.Drawing.Point(IntConstants.GetInt32(1108), IntConstants.GetInt32(1112))
        Me.Label1.Name = StringTable.GetString(569)
        Me.Label1.Size = New System.Drawing.Size(IntConstants.GetInt32(1116), IntConstants.GetInt32(1120))
        Me.Label1.TabIndex = IntConstants.GetInt32(1124)
        Me.Label1.Text = StringTable.GetString(1908)
        '
        'cmdSolicitar
        '
        Me.cmdSolicitar.BackColor = System.Drawing.Color.FromArgb(IntConstants.GetInt32(1128), IntConstants.GetInt32(1132), IntConstants.GetInt32(1136))
        Me.cmdSolicitar.FlatStyle = CType(IntConstants.GetInt32(1140), System.Windows.Forms.FlatStyle)
        Me.cmdSolicitar.Font = New System.Drawing.Font(StringTable.GetString(308), IntConstants.GetSingle(1144), CType(IntConstants.GetInt32(1148), System.Drawing.FontStyle), CType(IntConstants.GetInt32(1152), System.Drawing.GraphicsUnit), CByte(IntConstants.GetInt32(1156)))
        Me.cmdSolicitar.Image = CType(resources.GetObject(StringTable.GetString(2126)), System.Drawing.Image)
        Me.cmdSolicitar.ImageAlign = CType(IntConstants.GetInt32(1160), System.Drawing.ContentAlignment)
        Me.cmdSolicitar.ImeMode = CType(IntConstants.GetInt32(1164), System.Windows.Forms.ImeMode)
        Me.cmdSolicitar.Location = New System.Drawing.Point(IntConstants.GetInt32(1168), IntConstants.GetInt32(1172))
        Me.cmdSolicitar.Name = StringTable.GetString(2163)
        Me.cmdSolicitar.Size = New System.Drawing.Size(IntConstants.GetInt32(1176), IntConstants.GetInt32(1180))
        Me.cmdSolicitar.TabIndex = IntConstants.GetInt32(1184)
        Me.cmdSolicitar.Text = StringTable.GetString(2188)
        Me.cmdSolicitar.TextAlign = CType(IntConstants.GetInt32(1188), System.Drawing.ContentAlignment)
        Me.cmdSolicitar.UseVisualStyleBackColor = IntConstants.GetInt32(1192) <> 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font(StringTable.GetString(308), IntConstants.GetSingle(1196), CType(IntConstants.GetInt32(1200), System.Drawing.FontStyle))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = CType(IntConstants.GetInt32(1204), System.Windows.Forms.ImeMode)
        Me.Label2.Location = New System.Drawing.Point(IntConstants.GetInt32(1208), IntConstants.GetInt32(1212))
        Me.Label2.Name = StringTable.GetString(436)
        Me.Label2.Size = New System.Drawing.Size(IntConstants.GetInt32(1216), IntConstants.GetInt32(1220))
        Me.Label2.TabIndex = IntConstants.GetInt32(1224)
        Me.Label2.Text = StringTable.GetString(2225)
        Me.Label2.TextAlign = CType(IntConstants.GetInt32(1228), System.Drawing.ContentAlignment)
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(IntConstants.GetInt32(1232), IntConstants.GetInt32(1236))
        Me.fr_SeparacionH1.Name = StringTable.GetString(703)
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(IntConstants.GetInt32(1240), IntConstants.GetInt32(1244))
        Me.fr_SeparacionH1.TabIndex = IntConstants.GetInt32(1248)
        '
        'fr_SeparacionV
        '
        Me.fr_SeparacionV.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionV.Location = New System.Drawing.Point(IntConstants.GetInt32(1252), IntConstants.GetInt32(1256))
        Me.fr_SeparacionV.Name = StringTable.GetString(734)
        Me.fr_SeparacionV.Size = New System.Drawing.Size(IntConstants.GetInt32(1260), IntConstants.GetInt32(1264))
        Me.fr_SeparacionV.TabIndex = IntConstants.GetInt32(1268)
        '
        'frm_Principal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(IntConstants.GetSingle(1272), IntConstants.GetSingle(1276))
        Me.AutoScaleMode = CType(IntConstants.GetInt32(1280), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(IntConstants.GetInt32(1284), IntConstants.GetInt32(1288))
        Me.Controls.Add(Me.fr_cabecera)
        Me.Icon = CType(resources.GetObject(StringTable.GetString(763)), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(IntConstants.GetInt32(1292), IntConstants.GetInt32(1296))
        Me.Name = StringTable.GetString(2268)
        Me.StartPosition = CType(IntConstants.GetInt32(1300), System.Windows.Forms.FormStartPosition)
        Me.Text = StringTable.GetString(342)
        Me.fr_cabecera.ResumeLayout(IntConstants.GetInt32(1304) <> 0)
        Me.fr_cabecera.PerformLayout()
        Me.fr_botones.ResumeLayout(IntConstants.GetInt32(1308) <> 0)
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frHijo.ResumeLayout(IntConstants.GetInt32(1312) <> 0)
        Me.fr_Principal.ResumeLayout(IntConstants.GetInt32(1316) <> 0)
        Me.Panel3.ResumeLayout(IntConstants.GetInt32(1320) <> 0)
        Me.Panel2.ResumeLayout(IntConstants.GetInt32(1324) <> 0)
        Me.Panel1.ResumeLayout(IntConstants.GetInt32(1328) <> 0)
        Me.ResumeLayout(IntConstants.GetInt32(1332) <> 0)

    End Sub

    Friend WithEvents fr_cabecera As Panel
    Friend WithEvents ImagenTitulo As Button
    Friend WithEvents fr_botones As Panel
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents lblTitulo As Label
    Friend WithEvents frHijo As Panel
    Friend WithEvents fr_Principal As Panel
    Friend WithEvents fr_SeparacionH1 As Panel
    Friend WithEvents fr_SeparacionV As Panel
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents cmdSolicitar As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents cmdRecuperar As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents cmdRegistrar As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
End Class
End Namespace
