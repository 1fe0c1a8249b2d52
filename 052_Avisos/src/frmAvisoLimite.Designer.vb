<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAvisoLimite
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAvisoLimite))
        Me.frPadre = New System.Windows.Forms.Panel()
        Me.frhijo = New System.Windows.Forms.Panel()
        Me.frNieto = New System.Windows.Forms.Panel()
        Me.frbisnieto = New System.Windows.Forms.Panel()
        Me.PanelPellarix = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdComprar = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tmrResalto = New System.Windows.Forms.Timer(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.frPadre.SuspendLayout()
        Me.frhijo.SuspendLayout()
        Me.frNieto.SuspendLayout()
        Me.frbisnieto.SuspendLayout()
        Me.PanelPellarix.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'frPadre
        '
        Me.frPadre.Controls.Add(Me.frhijo)
        Me.frPadre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frPadre.Location = New System.Drawing.Point(0, 0)
        Me.frPadre.Name = "frPadre"
        Me.frPadre.Size = New System.Drawing.Size(584, 361)
        Me.frPadre.TabIndex = 0
        '
        'frhijo
        '
        Me.frhijo.Controls.Add(Me.frNieto)
        Me.frhijo.Location = New System.Drawing.Point(6, 6)
        Me.frhijo.Name = "frhijo"
        Me.frhijo.Size = New System.Drawing.Size(572, 349)
        Me.frhijo.TabIndex = 0
        '
        'frNieto
        '
        Me.frNieto.Controls.Add(Me.frbisnieto)
        Me.frNieto.Location = New System.Drawing.Point(6, 6)
        Me.frNieto.Name = "frNieto"
        Me.frNieto.Size = New System.Drawing.Size(560, 337)
        Me.frNieto.TabIndex = 0
        '
        'frbisnieto
        '
        Me.frbisnieto.Controls.Add(Me.Button5)
        Me.frbisnieto.Controls.Add(Me.PanelPellarix)
        Me.frbisnieto.Controls.Add(Me.cmdComprar)
        Me.frbisnieto.Controls.Add(Me.Button2)
        Me.frbisnieto.Controls.Add(Me.Label38)
        Me.frbisnieto.Controls.Add(Me.Panel3)
        Me.frbisnieto.Controls.Add(Me.Label1)
        Me.frbisnieto.Font = New System.Drawing.Font("", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frbisnieto.Location = New System.Drawing.Point(6, 6)
        Me.frbisnieto.Name = "frbisnieto"
        Me.frbisnieto.Size = New System.Drawing.Size(548, 325)
        Me.frbisnieto.TabIndex = 0
        '
        'PanelPellarix
        '
        Me.PanelPellarix.Controls.Add(Me.Label2)
        Me.PanelPellarix.Controls.Add(Me.Label3)
        Me.PanelPellarix.Controls.Add(Me.Label4)
        Me.PanelPellarix.Controls.Add(Me.Label5)
        Me.PanelPellarix.Controls.Add(Me.Label6)
        Me.PanelPellarix.Location = New System.Drawing.Point(12, 92)
        Me.PanelPellarix.Name = "PanelPellarix"
        Me.PanelPellarix.Size = New System.Drawing.Size(524, 150)
        Me.PanelPellarix.TabIndex = 6
        Me.PanelPellarix.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("", 9.75!)
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(3, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(518, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(3, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(518, 25)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = ""
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("", 9.75!)
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(3, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(518, 25)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = ""
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("", 9.75!)
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(3, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(518, 25)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = ""
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(3, 117)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(518, 25)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = ""
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdComprar
        '
        Me.cmdComprar.BackColor = System.Drawing.Color.White
        Me.cmdComprar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdComprar.Font = New System.Drawing.Font("", 9.75!)
        Me.cmdComprar.Image = CType(resources.GetObject("cmdComprar.Image"), System.Drawing.Image)
        Me.cmdComprar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdComprar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdComprar.Location = New System.Drawing.Point(12, 255)
        Me.cmdComprar.Name = "cmdComprar"
        Me.cmdComprar.Size = New System.Drawing.Size(200, 55)
        Me.cmdComprar.TabIndex = 1
        Me.cmdComprar.Text = "Comprar"
        Me.cmdComprar.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("", 9.75!)
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(470, 255)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(66, 55)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Salir"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(12, 9)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(524, 30)
        Me.Label38.TabIndex = 4
        Me.Label38.Text = ""
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Location = New System.Drawing.Point(12, 92)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(524, 150)
        Me.Panel3.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("", 9.75!)
        Me.Label21.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(3, 5)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(518, 25)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = ""
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label22.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(3, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(518, 25)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = ""
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("", 9.75!)
        Me.Label23.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(3, 61)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(518, 25)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = ""
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("", 9.75!)
        Me.Label24.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(3, 89)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(518, 25)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = ""
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(3, 117)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(518, 25)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = ""
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(524, 40)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("", 9.75!)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(12, 255)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(200, 55)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = ""
        Me.Button1.UseVisualStyleBackColor = False
        '
        'tmrResalto
        '
        Me.tmrResalto.Enabled = True
        Me.tmrResalto.Interval = 500
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(218, 255)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(200, 55)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "Renovar"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'frmAvisoLimite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 361)
        Me.Controls.Add(Me.frPadre)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "frmAvisoLimite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.frPadre.ResumeLayout(False)
        Me.frhijo.ResumeLayout(False)
        Me.frNieto.ResumeLayout(False)
        Me.frbisnieto.ResumeLayout(False)
        Me.PanelPellarix.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents frPadre As Panel
    Friend WithEvents frhijo As Panel
    Friend WithEvents frNieto As Panel
    Friend WithEvents frbisnieto As Panel
    Friend WithEvents cmdComprar As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Label38 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents tmrResalto As Timer
    Friend WithEvents PanelPellarix As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Button5 As Button
End Class
