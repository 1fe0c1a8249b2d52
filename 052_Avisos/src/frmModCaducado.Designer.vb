<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModCaducado

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.frPadre = New System.Windows.Forms.Panel()
        Me.frhijo = New System.Windows.Forms.Panel()
        Me.frNieto = New System.Windows.Forms.Panel()
        Me.frbisnieto = New System.Windows.Forms.Panel()
        Me.frTPV = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.btn2 = New System.Windows.Forms.Button()
        Me.btn3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tmrResalto = New System.Windows.Forms.Timer(Me.components)
        Me.frPadre.SuspendLayout()
        Me.frhijo.SuspendLayout()
        Me.frNieto.SuspendLayout()
        Me.frbisnieto.SuspendLayout()
        Me.frTPV.SuspendLayout()
        Me.SuspendLayout()
        '
        'frPadre
        '
        Me.frPadre.Controls.Add(Me.frhijo)
        Me.frPadre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frPadre.Name = "frPadre"
        Me.frPadre.Size = New System.Drawing.Size(584, 361)
        '
        'frhijo
        '
        Me.frhijo.Controls.Add(Me.frNieto)
        Me.frhijo.Location = New System.Drawing.Point(6, 6)
        Me.frhijo.Name = "frhijo"
        Me.frhijo.Size = New System.Drawing.Size(572, 349)
        '
        'frNieto
        '
        Me.frNieto.Controls.Add(Me.Label8)
        Me.frNieto.Controls.Add(Me.frbisnieto)
        Me.frNieto.Controls.Add(Me.frTPV)
        Me.frNieto.Controls.Add(Me.btn2)
        Me.frNieto.Controls.Add(Me.Button1)
        Me.frNieto.Controls.Add(Me.btn3)
        Me.frNieto.Location = New System.Drawing.Point(6, 6)
        Me.frNieto.Name = "frNieto"
        Me.frNieto.Size = New System.Drawing.Size(560, 337)
        '
        'frbisnieto
        '
        Me.frbisnieto.Controls.Add(Me.PictureBox1)
        Me.frbisnieto.Controls.Add(Me.Label6)
        Me.frbisnieto.Controls.Add(Me.Label7)
        Me.frbisnieto.Controls.Add(Me.Label9)
        Me.frbisnieto.Location = New System.Drawing.Point(6, 30)
        Me.frbisnieto.Name = "frbisnieto"
        Me.frbisnieto.Size = New System.Drawing.Size(548, 230)
        '
        'frTPV
        '
        Me.frTPV.Controls.Add(Me.PictureBox2)
        Me.frTPV.Location = New System.Drawing.Point(6, 30)
        Me.frTPV.Name = "frTPV"
        Me.frTPV.Size = New System.Drawing.Size(548, 230)
        Me.frTPV.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(536, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(6, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(536, 218)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(6, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(536, 30)
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("", 9.75!)
        Me.Label7.Location = New System.Drawing.Point(6, 148)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(536, 36)
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(6, 190)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(536, 30)
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label8.Font = New System.Drawing.Font("", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(530, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 24)
        Me.Label8.Text = "X"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn2
        '
        Me.btn2.BackColor = System.Drawing.Color.White
        Me.btn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2.Font = New System.Drawing.Font("", 9.75!)
        Me.btn2.Location = New System.Drawing.Point(6, 270)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(200, 55)
        Me.btn2.TabIndex = 0
        Me.btn2.Text = "Comprar Licencia"
        Me.btn2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("", 9.75!)
        Me.Button1.Location = New System.Drawing.Point(212, 270)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(200, 55)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Renovar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btn3
        '
        Me.btn3.BackColor = System.Drawing.Color.White
        Me.btn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3.Font = New System.Drawing.Font("", 9.75!)
        Me.btn3.Location = New System.Drawing.Point(454, 270)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(100, 55)
        Me.btn3.TabIndex = 2
        Me.btn3.Text = "Salir"
        Me.btn3.UseVisualStyleBackColor = False
        '
        'tmrResalto
        '
        Me.tmrResalto.Enabled = True
        Me.tmrResalto.Interval = 500
        '
        'frmModCaducado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 361)
        Me.Controls.Add(Me.frPadre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmModCaducado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.frPadre.ResumeLayout(False)
        Me.frhijo.ResumeLayout(False)
        Me.frNieto.ResumeLayout(False)
        Me.frbisnieto.ResumeLayout(False)
        Me.frTPV.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label8 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents btn2 As Button
    Friend WithEvents btn3 As Button
    Friend WithEvents Button1 As Button
End Class
