<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAvisoInfoSqlServer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAvisoInfoSqlServer))
        Me.frPadre = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tmrResalto = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.frPadre.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frPadre
        '
        Me.frPadre.Controls.Add(Me.LineaHorizontal1)
        Me.frPadre.Controls.Add(Me.PictureBox1)
        Me.frPadre.Controls.Add(Me.Label7)
        Me.frPadre.Controls.Add(Me.Label6)
        Me.frPadre.Controls.Add(Me.Label5)
        Me.frPadre.Controls.Add(Me.Label4)
        Me.frPadre.Controls.Add(Me.Label2)
        Me.frPadre.Controls.Add(Me.Button2)
        Me.frPadre.Controls.Add(Me.Label3)
        Me.frPadre.Controls.Add(Me.Label1)
        Me.frPadre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frPadre.Location = New System.Drawing.Point(0, 0)
        Me.frPadre.Name = "frPadre"
        Me.frPadre.Size = New System.Drawing.Size(1008, 729)
        Me.frPadre.TabIndex = 53
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(106, 452)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(806, 113)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(106, 374)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(806, 78)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = resources.GetString("Label5.Text")
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(106, 313)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(806, 61)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(106, 278)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(806, 35)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Se recomienda que aunque utilice otro motor para la base de datos, haga una copia" & _
    " de seguridad la cual podrá utilizar para importar los datos, a través de esta s" & _
    "ección"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(110, 631)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(802, 61)
        Me.Button2.TabIndex = 46
        Me.Button2.Text = "INICIO"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(106, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(806, 68)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Una vez finalizado este proceso, se presentará el Programador en su Pantalla Prin" & _
    "cipal, donde tendrá que validar su clave de acceso, indicando la letra M"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(149, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(710, 85)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "No encuentra Información del Motor MS SQL Server. Esto se debe a que puede tener " & _
    "instalada otra versión de SQL Server, no se preocupe, proceda de la manera siguie" & _
    "nte:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tmrResalto
        '
        Me.tmrResalto.Enabled = True
        Me.tmrResalto.Interval = 500
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(43, 407)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(536, 61)
        Me.Button1.TabIndex = 54
        Me.Button1.Text = "Información de Motor SQL SERVER"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(66, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(233, 42)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "AVISO"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(65, 63)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 52
        Me.PictureBox1.TabStop = False
        '
        'LineaHorizontal1
        '
        Me.LineaHorizontal1.BackColor = System.Drawing.Color.Transparent
        Me.LineaHorizontal1.ColorLinea = System.Drawing.Color.WhiteSmoke
        Me.LineaHorizontal1.Location = New System.Drawing.Point(0, 80)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.Size = New System.Drawing.Size(1024, 1)
        Me.LineaHorizontal1.TabIndex = 53
        '
        'frmAvisoInfoSqlServer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.frPadre)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAvisoInfoSqlServer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmAvisoInfoSqlServer"
        Me.frPadre.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frPadre As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tmrResalto As System.Windows.Forms.Timer
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
