Namespace Panel1
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEspera
    Inherits System.Windows.Forms.Form

    'Necesario para el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(System.Type.GetTypeFromHandle(Numbering.FormResources.GetTypeHandle()))
            Me.fr_cabecera = New System.Windows.Forms.Panel()
            Me.ImagenTitulo = New System.Windows.Forms.Button()
            Me.fr_botones = New System.Windows.Forms.Panel()
            Me.Bandera = New System.Windows.Forms.PictureBox()
            Me.lblTitulo = New System.Windows.Forms.Label()
            Me.frHijo = New System.Windows.Forms.Panel()
            Me.fr_Principal = New System.Windows.Forms.Panel()
            Me.Panel3 = New System.Windows.Forms.Panel()
            Me.Label2 = New System.Windows.Forms.Label()
            Me.Panel2 = New System.Windows.Forms.Panel()
            Me.Label3 = New System.Windows.Forms.Label()
            Me.Label1 = New System.Windows.Forms.Label()
            Me.PictureBox1 = New System.Windows.Forms.PictureBox()
            Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
            Me.fr_SeparacionV = New System.Windows.Forms.Panel()
            Me.fr_cabecera.SuspendLayout()
            CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.frHijo.SuspendLayout()
            Me.fr_Principal.SuspendLayout()
            Me.Panel3.SuspendLayout()
            Me.Panel2.SuspendLayout()
            CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
            Me.fr_cabecera.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(16), Numbering.IntConstants.GetInt32(20))
            Me.fr_cabecera.Name = Numbering.StringTable.GetString(160)
            Me.fr_cabecera.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(24), Numbering.IntConstants.GetInt32(28))
            Me.fr_cabecera.TabIndex = Numbering.IntConstants.GetInt32(32)
            '
            'ImagenTitulo
            '
            Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
            Me.ImagenTitulo.FlatStyle = CType(Numbering.IntConstants.GetInt32(36), System.Windows.Forms.FlatStyle)
            Me.ImagenTitulo.Image = Numbering.ImageConverter.ToImage(resources.GetObject(Numbering.StringTable.GetString(183)))
            Me.ImagenTitulo.ImeMode = CType(Numbering.IntConstants.GetInt32(40), System.Windows.Forms.ImeMode)
            Me.ImagenTitulo.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(44), Numbering.IntConstants.GetInt32(48))
            Me.ImagenTitulo.Name = Numbering.StringTable.GetString(220)
            Me.ImagenTitulo.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(52), Numbering.IntConstants.GetInt32(56))
            Me.ImagenTitulo.TabIndex = Numbering.IntConstants.GetInt32(60)
            Me.ImagenTitulo.UseVisualStyleBackColor = Numbering.IntConstants.GetInt32(64) <> 0
            '
            'fr_botones
            '
            Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(Numbering.IntConstants.GetInt32(68), Numbering.IntConstants.GetInt32(72), Numbering.IntConstants.GetInt32(76))
            Me.fr_botones.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(80), Numbering.IntConstants.GetInt32(84))
            Me.fr_botones.Name = Numbering.StringTable.GetString(245)
            Me.fr_botones.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(88), Numbering.IntConstants.GetInt32(92))
            Me.fr_botones.TabIndex = Numbering.IntConstants.GetInt32(96)
            '
            'Bandera
            '
            Me.Bandera.Image = Numbering.ImageConverter.ToImage(resources.GetObject(Numbering.StringTable.GetString(266)))
            Me.Bandera.ImeMode = CType(Numbering.IntConstants.GetInt32(100), System.Windows.Forms.ImeMode)
            Me.Bandera.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(104), Numbering.IntConstants.GetInt32(108))
            Me.Bandera.Name = Numbering.StringTable.GetString(293)
            Me.Bandera.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(112), Numbering.IntConstants.GetInt32(116))
            Me.Bandera.SizeMode = CType(Numbering.IntConstants.GetInt32(120), System.Windows.Forms.PictureBoxSizeMode)
            Me.Bandera.TabIndex = Numbering.IntConstants.GetInt32(124)
            Me.Bandera.TabStop = Numbering.IntConstants.GetInt32(128) <> 0
            '
            'lblTitulo
            '
            Me.lblTitulo.AutoSize = Numbering.IntConstants.GetInt32(132) <> 0
            Me.lblTitulo.Font = New System.Drawing.Font(Numbering.StringTable.GetString(308), Numbering.IntConstants.GetSingle(136), CType(Numbering.IntConstants.GetInt32(140), System.Drawing.FontStyle))
            Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
            Me.lblTitulo.ImeMode = CType(Numbering.IntConstants.GetInt32(144), System.Windows.Forms.ImeMode)
            Me.lblTitulo.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(148), Numbering.IntConstants.GetInt32(152))
            Me.lblTitulo.Name = Numbering.StringTable.GetString(323)
            Me.lblTitulo.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(156), Numbering.IntConstants.GetInt32(160))
            Me.lblTitulo.TabIndex = Numbering.IntConstants.GetInt32(164)
            Me.lblTitulo.Text = Numbering.StringTable.GetString(342)
            '
            'frHijo
            '
            Me.frHijo.BackColor = System.Drawing.Color.FromArgb(Numbering.IntConstants.GetInt32(168), Numbering.IntConstants.GetInt32(172), Numbering.IntConstants.GetInt32(176))
            Me.frHijo.Controls.Add(Me.fr_Principal)
            Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
            Me.frHijo.Controls.Add(Me.fr_SeparacionV)
            Me.frHijo.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(180), Numbering.IntConstants.GetInt32(184))
            Me.frHijo.Name = Numbering.StringTable.GetString(385)
            Me.frHijo.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(188), Numbering.IntConstants.GetInt32(192))
            Me.frHijo.TabIndex = Numbering.IntConstants.GetInt32(196)
            '
            'fr_Principal
            '
            Me.fr_Principal.BackColor = System.Drawing.Color.FromArgb(Numbering.IntConstants.GetInt32(200), Numbering.IntConstants.GetInt32(204), Numbering.IntConstants.GetInt32(208))
            Me.fr_Principal.Controls.Add(Me.Panel3)
            Me.fr_Principal.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(212), Numbering.IntConstants.GetInt32(216))
            Me.fr_Principal.Name = Numbering.StringTable.GetString(398)
            Me.fr_Principal.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(220), Numbering.IntConstants.GetInt32(224))
            Me.fr_Principal.TabIndex = Numbering.IntConstants.GetInt32(228)
            '
            'Panel3
            '
            Me.Panel3.Controls.Add(Me.Label2)
            Me.Panel3.Controls.Add(Me.Panel2)
            Me.Panel3.Controls.Add(Me.Label1)
            Me.Panel3.Controls.Add(Me.PictureBox1)
            Me.Panel3.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(232), Numbering.IntConstants.GetInt32(236))
            Me.Panel3.Name = Numbering.StringTable.GetString(423)
            Me.Panel3.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(240), Numbering.IntConstants.GetInt32(244))
            Me.Panel3.TabIndex = Numbering.IntConstants.GetInt32(248)
            '
            'Label2
            '
            Me.Label2.Font = New System.Drawing.Font(Numbering.StringTable.GetString(308), Numbering.IntConstants.GetSingle(252), CType(Numbering.IntConstants.GetInt32(256), System.Drawing.FontStyle), CType(Numbering.IntConstants.GetInt32(260), System.Drawing.GraphicsUnit), CType(Numbering.IntConstants.GetInt32(264), Byte))
            Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
            Me.Label2.ImeMode = CType(Numbering.IntConstants.GetInt32(268), System.Windows.Forms.ImeMode)
            Me.Label2.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(272), Numbering.IntConstants.GetInt32(276))
            Me.Label2.Name = Numbering.StringTable.GetString(436)
            Me.Label2.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(280), Numbering.IntConstants.GetInt32(284))
            Me.Label2.TabIndex = Numbering.IntConstants.GetInt32(288)
            Me.Label2.Text = Numbering.StringTable.GetString(449)
            Me.Label2.TextAlign = CType(Numbering.IntConstants.GetInt32(292), System.Drawing.ContentAlignment)
            '
            'Panel2
            '
            Me.Panel2.Controls.Add(Me.Label3)
            Me.Panel2.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(296), Numbering.IntConstants.GetInt32(300))
            Me.Panel2.Name = Numbering.StringTable.GetString(492)
            Me.Panel2.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(304), Numbering.IntConstants.GetInt32(308))
            Me.Panel2.TabIndex = Numbering.IntConstants.GetInt32(312)
            '
            'Label3
            '
            Me.Label3.AutoSize = Numbering.IntConstants.GetInt32(316) <> 0
            Me.Label3.Font = New System.Drawing.Font(Numbering.StringTable.GetString(308), Numbering.IntConstants.GetSingle(320), CType(Numbering.IntConstants.GetInt32(324), System.Drawing.FontStyle), CType(Numbering.IntConstants.GetInt32(328), System.Drawing.GraphicsUnit), CType(Numbering.IntConstants.GetInt32(332), Byte))
            Me.Label3.ImeMode = CType(Numbering.IntConstants.GetInt32(336), System.Windows.Forms.ImeMode)
            Me.Label3.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(340), Numbering.IntConstants.GetInt32(344))
            Me.Label3.Name = Numbering.StringTable.GetString(505)
            Me.Label3.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(348), Numbering.IntConstants.GetInt32(352))
            Me.Label3.TabIndex = Numbering.IntConstants.GetInt32(356)
            Me.Label3.Text = Numbering.StringTable.GetString(518)
            '
            'Label1
            '
            Me.Label1.Font = New System.Drawing.Font(Numbering.StringTable.GetString(308), Numbering.IntConstants.GetSingle(360), CType(Numbering.IntConstants.GetInt32(364), System.Drawing.FontStyle), CType(Numbering.IntConstants.GetInt32(368), System.Drawing.GraphicsUnit), CType(Numbering.IntConstants.GetInt32(372), Byte))
            Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
            Me.Label1.ImeMode = CType(Numbering.IntConstants.GetInt32(376), System.Windows.Forms.ImeMode)
            Me.Label1.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(380), Numbering.IntConstants.GetInt32(384))
            Me.Label1.Name = Numbering.StringTable.GetString(569)
            Me.Label1.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(388), Numbering.IntConstants.GetInt32(392))
            Me.Label1.TabIndex = Numbering.IntConstants.GetInt32(396)
            Me.Label1.Text = Numbering.StringTable.GetString(582)
            Me.Label1.TextAlign = CType(Numbering.IntConstants.GetInt32(400), System.Drawing.ContentAlignment)
            '
            'PictureBox1
            '
            Me.PictureBox1.Image = Numbering.ImageConverter.ToImage(resources.GetObject(Numbering.StringTable.GetString(645)))
            Me.PictureBox1.ImeMode = CType(Numbering.IntConstants.GetInt32(404), System.Windows.Forms.ImeMode)
            Me.PictureBox1.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(408), Numbering.IntConstants.GetInt32(412))
            Me.PictureBox1.Name = Numbering.StringTable.GetString(680)
            Me.PictureBox1.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(416), Numbering.IntConstants.GetInt32(420))
            Me.PictureBox1.TabIndex = Numbering.IntConstants.GetInt32(424)
            Me.PictureBox1.TabStop = Numbering.IntConstants.GetInt32(428) <> 0
            '
            'fr_SeparacionH1
            '
            Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
            Me.fr_SeparacionH1.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(432), Numbering.IntConstants.GetInt32(436))
            Me.fr_SeparacionH1.Name = Numbering.StringTable.GetString(703)
            Me.fr_SeparacionH1.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(440), Numbering.IntConstants.GetInt32(444))
            Me.fr_SeparacionH1.TabIndex = Numbering.IntConstants.GetInt32(448)
            '
            'fr_SeparacionV
            '
            Me.fr_SeparacionV.BackColor = System.Drawing.Color.WhiteSmoke
            Me.fr_SeparacionV.Location = New System.Drawing.Point(Numbering.IntConstants.GetInt32(452), Numbering.IntConstants.GetInt32(456))
            Me.fr_SeparacionV.Name = Numbering.StringTable.GetString(734)
            Me.fr_SeparacionV.Size = New System.Drawing.Size(Numbering.IntConstants.GetInt32(460), Numbering.IntConstants.GetInt32(464))
            Me.fr_SeparacionV.TabIndex = Numbering.IntConstants.GetInt32(468)
            '
            'frmEspera
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(Numbering.IntConstants.GetSingle(472), Numbering.IntConstants.GetSingle(476))
            Me.AutoScaleMode = CType(Numbering.IntConstants.GetInt32(480), System.Windows.Forms.AutoScaleMode)
            Me.ClientSize = New System.Drawing.Size(Numbering.IntConstants.GetInt32(484), Numbering.IntConstants.GetInt32(488))
            Me.Controls.Add(Me.fr_cabecera)
            Me.Icon = Numbering.IconConverter.ToIcon(resources.GetObject(Numbering.StringTable.GetString(763)))
            Me.MinimumSize = New System.Drawing.Size(Numbering.IntConstants.GetInt32(492), Numbering.IntConstants.GetInt32(496))
            Me.Name = Numbering.StringTable.GetString(784)
            Me.StartPosition = CType(Numbering.IntConstants.GetInt32(500), System.Windows.Forms.FormStartPosition)
            Me.Text = Numbering.StringTable.GetString(803)
            Me.fr_cabecera.ResumeLayout(Numbering.IntConstants.GetInt32(504) <> 0)
            Me.fr_cabecera.PerformLayout()
            CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
            Me.frHijo.ResumeLayout(Numbering.IntConstants.GetInt32(508) <> 0)
            Me.fr_Principal.ResumeLayout(Numbering.IntConstants.GetInt32(512) <> 0)
            Me.Panel3.ResumeLayout(Numbering.IntConstants.GetInt32(516) <> 0)
            Me.Panel2.ResumeLayout(Numbering.IntConstants.GetInt32(520) <> 0)
            Me.Panel2.PerformLayout()
            CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(Numbering.IntConstants.GetInt32(524) <> 0)

    End Sub
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents fr_Principal As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionV As System.Windows.Forms.Panel
End Class
End Namespace
