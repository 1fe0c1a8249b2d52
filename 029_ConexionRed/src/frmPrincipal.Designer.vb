<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Form reemplaza al método Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.Bt_crearconexion = New System.Windows.Forms.Button()
        Me.lblNota2 = New System.Windows.Forms.Label()
        Me.lblCarpeta = New System.Windows.Forms.Label()
        Me.lblDetalles = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SeparacionInferior = New System.Windows.Forms.Panel()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.linea_inferior = New LineaHorizontal.LineaHorizontal()
        Me.SeparacionSuperior = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.PanelFondo.SuspendLayout()
        Me.SeparacionInferior.SuspendLayout()
        Me.SeparacionSuperior.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.Bt_crearconexion)
        Me.PanelFondo.Controls.Add(Me.lblNota2)
        Me.PanelFondo.Controls.Add(Me.lblCarpeta)
        Me.PanelFondo.Controls.Add(Me.lblDetalles)
        Me.PanelFondo.Controls.Add(Me.Label1)
        Me.PanelFondo.Controls.Add(Me.Label2)
        Me.PanelFondo.Controls.Add(Me.SeparacionInferior)
        Me.PanelFondo.Controls.Add(Me.SeparacionSuperior)
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1024, 768)
        Me.PanelFondo.TabIndex = 0
        '
        'Bt_crearconexion
        '
        Me.Bt_crearconexion.BackColor = System.Drawing.Color.White
        Me.Bt_crearconexion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bt_crearconexion.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Bt_crearconexion.Image = CType(resources.GetObject("Bt_crearconexion.Image"), System.Drawing.Image)
        Me.Bt_crearconexion.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Bt_crearconexion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bt_crearconexion.Location = New System.Drawing.Point(220, 413)
        Me.Bt_crearconexion.Name = "Bt_crearconexion"
        Me.Bt_crearconexion.Size = New System.Drawing.Size(584, 60)
        Me.Bt_crearconexion.TabIndex = 70
        Me.Bt_crearconexion.Text = "Abrir con otra conexión a la BD"
        Me.Bt_crearconexion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Bt_crearconexion.UseVisualStyleBackColor = False
        '
        'lblNota2
        '
        Me.lblNota2.BackColor = System.Drawing.Color.Transparent
        Me.lblNota2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblNota2.ForeColor = System.Drawing.Color.Black
        Me.lblNota2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNota2.Location = New System.Drawing.Point(220, 586)
        Me.lblNota2.Name = "lblNota2"
        Me.lblNota2.Size = New System.Drawing.Size(587, 26)
        Me.lblNota2.TabIndex = 69
        Me.lblNota2.Text = "Dado que la BD no está en...  Menú > Utilidades > Conexión a la BD)"
        '
        'lblCarpeta
        '
        Me.lblCarpeta.BackColor = System.Drawing.Color.Transparent
        Me.lblCarpeta.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCarpeta.ForeColor = System.Drawing.Color.Black
        Me.lblCarpeta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCarpeta.Location = New System.Drawing.Point(217, 520)
        Me.lblCarpeta.Name = "lblCarpeta"
        Me.lblCarpeta.Size = New System.Drawing.Size(751, 26)
        Me.lblCarpeta.TabIndex = 68
        '
        'lblDetalles
        '
        Me.lblDetalles.BackColor = System.Drawing.Color.Transparent
        Me.lblDetalles.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblDetalles.ForeColor = System.Drawing.Color.Black
        Me.lblDetalles.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDetalles.Location = New System.Drawing.Point(217, 485)
        Me.lblDetalles.Name = "lblDetalles"
        Me.lblDetalles.Size = New System.Drawing.Size(587, 26)
        Me.lblDetalles.TabIndex = 67
        Me.lblDetalles.Text = "En la carpeta:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(217, 225)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(600, 172)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(177, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(605, 77)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "La base de datos de trabajo no está en la carpeta del Programa"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SeparacionInferior
        '
        Me.SeparacionInferior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionInferior.Controls.Add(Me.bt_salir)
        Me.SeparacionInferior.Controls.Add(Me.linea_inferior)
        Me.SeparacionInferior.Location = New System.Drawing.Point(0, 658)
        Me.SeparacionInferior.Name = "SeparacionInferior"
        Me.SeparacionInferior.Size = New System.Drawing.Size(1024, 70)
        Me.SeparacionInferior.TabIndex = 1
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir.Location = New System.Drawing.Point(428, 5)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(582, 60)
        Me.bt_salir.TabIndex = 236
        Me.bt_salir.Text = "Salir de la empresa"
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = True
        '
        'linea_inferior
        '
        Me.linea_inferior.BackColor = System.Drawing.Color.Transparent
        Me.linea_inferior.ColorLinea = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.linea_inferior.Location = New System.Drawing.Point(2, 0)
        Me.linea_inferior.Name = "linea_inferior"
        Me.linea_inferior.Size = New System.Drawing.Size(1024, 1)
        Me.linea_inferior.TabIndex = 39
        '
        'SeparacionSuperior
        '
        Me.SeparacionSuperior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionSuperior.Controls.Add(Me.PictureBox4)
        Me.SeparacionSuperior.Controls.Add(Me.Label16)
        Me.SeparacionSuperior.Controls.Add(Me.PictureBox1)
        Me.SeparacionSuperior.Location = New System.Drawing.Point(0, 0)
        Me.SeparacionSuperior.Name = "SeparacionSuperior"
        Me.SeparacionSuperior.Size = New System.Drawing.Size(1024, 70)
        Me.SeparacionSuperior.TabIndex = 0
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(5, 17)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox4.TabIndex = 26
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Tag = "fondo_botones"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(52, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(214, 29)
        Me.Label16.TabIndex = 25
        Me.Label16.Tag = ""
        Me.Label16.Text = "Administración"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(982, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(23, 18)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.PanelFondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Administración"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelFondo.ResumeLayout(False)
        Me.SeparacionInferior.ResumeLayout(False)
        Me.SeparacionSuperior.ResumeLayout(False)
        Me.SeparacionSuperior.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelFondo As Panel
    Friend WithEvents tmrIdiomas As Timer
    Friend WithEvents SeparacionInferior As Panel
    Friend WithEvents SeparacionSuperior As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Label16 As Label
    Friend WithEvents linea_inferior As LineaHorizontal.LineaHorizontal
    Friend WithEvents lb_aperturadesde As Label
    Friend WithEvents Bt_crearconexion As Button
    Friend WithEvents lblNota2 As Label
    Friend WithEvents lblCarpeta As Label
    Friend WithEvents lblDetalles As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents bt_salir As Button
End Class
