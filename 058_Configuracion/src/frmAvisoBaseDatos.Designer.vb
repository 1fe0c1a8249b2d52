<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAvisoBaseDatos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAvisoBaseDatos))
        Me.frPadre = New System.Windows.Forms.Panel()
        Me.txtServidorSqlServer = New System.Windows.Forms.TextBox()
        Me.lblServidorSqlServer = New System.Windows.Forms.Label()
        Me.chkSqlServer = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cmdComprar = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdAceptarSqlServer = New System.Windows.Forms.Button()
        Me.tmrResalto = New System.Windows.Forms.Timer(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.frPadre.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'frPadre
        '
        Me.frPadre.Controls.Add(Me.LineaHorizontal1)
        Me.frPadre.Controls.Add(Me.txtServidorSqlServer)
        Me.frPadre.Controls.Add(Me.lblServidorSqlServer)
        Me.frPadre.Controls.Add(Me.chkSqlServer)
        Me.frPadre.Controls.Add(Me.Label2)
        Me.frPadre.Controls.Add(Me.Button2)
        Me.frPadre.Controls.Add(Me.cmdComprar)
        Me.frPadre.Controls.Add(Me.Label7)
        Me.frPadre.Controls.Add(Me.Label6)
        Me.frPadre.Controls.Add(Me.Label5)
        Me.frPadre.Controls.Add(Me.Label4)
        Me.frPadre.Controls.Add(Me.Label1)
        Me.frPadre.Controls.Add(Me.Panel1)
        Me.frPadre.Location = New System.Drawing.Point(0, 0)
        Me.frPadre.Name = "frPadre"
        Me.frPadre.Size = New System.Drawing.Size(1024, 768)
        Me.frPadre.TabIndex = 51
        '
        'txtServidorSqlServer
        '
        Me.txtServidorSqlServer.BackColor = System.Drawing.Color.Yellow
        Me.txtServidorSqlServer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtServidorSqlServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServidorSqlServer.Location = New System.Drawing.Point(494, 574)
        Me.txtServidorSqlServer.Name = "txtServidorSqlServer"
        Me.txtServidorSqlServer.Size = New System.Drawing.Size(190, 16)
        Me.txtServidorSqlServer.TabIndex = 49
        Me.txtServidorSqlServer.Tag = "NO_ELIMINAR"
        Me.txtServidorSqlServer.Visible = False
        '
        'lblServidorSqlServer
        '
        Me.lblServidorSqlServer.BackColor = System.Drawing.Color.White
        Me.lblServidorSqlServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblServidorSqlServer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblServidorSqlServer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblServidorSqlServer.Location = New System.Drawing.Point(288, 572)
        Me.lblServidorSqlServer.Name = "lblServidorSqlServer"
        Me.lblServidorSqlServer.Size = New System.Drawing.Size(187, 22)
        Me.lblServidorSqlServer.TabIndex = 48
        Me.lblServidorSqlServer.Tag = "NO_ELIMINAR"
        Me.lblServidorSqlServer.Text = "Servidor SQL:"
        Me.lblServidorSqlServer.Visible = False
        '
        'chkSqlServer
        '
        Me.chkSqlServer.AutoSize = True
        Me.chkSqlServer.BackColor = System.Drawing.Color.White
        Me.chkSqlServer.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSqlServer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSqlServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.chkSqlServer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkSqlServer.Location = New System.Drawing.Point(287, 522)
        Me.chkSqlServer.Name = "chkSqlServer"
        Me.chkSqlServer.Size = New System.Drawing.Size(217, 20)
        Me.chkSqlServer.TabIndex = 47
        Me.chkSqlServer.Tag = "NO_ELIMINAR"
        Me.chkSqlServer.Text = "Conectar con SQL Server"
        Me.chkSqlServer.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(324, 453)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(360, 42)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "¿Quiere conectar con SQL Server?"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(43, 631)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(894, 61)
        Me.Button2.TabIndex = 46
        Me.Button2.Text = "No, continuar SIN SQL Server"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = False
        '
        'cmdComprar
        '
        Me.cmdComprar.BackColor = System.Drawing.Color.White
        Me.cmdComprar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdComprar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.cmdComprar.Image = CType(resources.GetObject("cmdComprar.Image"), System.Drawing.Image)
        Me.cmdComprar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdComprar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdComprar.Location = New System.Drawing.Point(283, 366)
        Me.cmdComprar.Name = "cmdComprar"
        Me.cmdComprar.Size = New System.Drawing.Size(536, 61)
        Me.cmdComprar.TabIndex = 45
        Me.cmdComprar.Text = "      Pulse aquí para conectar a Sql Server"
        Me.cmdComprar.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(242, 228)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(695, 100)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = resources.GetString("Label7.Text")
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(26, 253)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(210, 42)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Visor:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(242, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(695, 42)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Sql Server"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(26, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(210, 42)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Base de Datos:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(149, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(710, 85)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "¿Qué desea hacer con su Base de Datos?"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.cmdAceptarSqlServer)
        Me.Panel1.Location = New System.Drawing.Point(283, 498)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(536, 113)
        Me.Panel1.TabIndex = 51
        Me.Panel1.Tag = "NO_ELIMINAR"
        '
        'cmdAceptarSqlServer
        '
        Me.cmdAceptarSqlServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAceptarSqlServer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptarSqlServer.Image = CType(resources.GetObject("cmdAceptarSqlServer.Image"), System.Drawing.Image)
        Me.cmdAceptarSqlServer.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAceptarSqlServer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptarSqlServer.Location = New System.Drawing.Point(417, 24)
        Me.cmdAceptarSqlServer.Name = "cmdAceptarSqlServer"
        Me.cmdAceptarSqlServer.Size = New System.Drawing.Size(101, 72)
        Me.cmdAceptarSqlServer.TabIndex = 50
        Me.cmdAceptarSqlServer.Text = "Aceptar"
        Me.cmdAceptarSqlServer.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdAceptarSqlServer.UseVisualStyleBackColor = False
        Me.cmdAceptarSqlServer.Visible = False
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
        Me.Button1.TabIndex = 52
        Me.Button1.Text = "      Pulse aquí para desconectar "
        Me.Button1.UseVisualStyleBackColor = False
        '
        'LineaHorizontal1
        '
        Me.LineaHorizontal1.BackColor = System.Drawing.Color.Transparent
        Me.LineaHorizontal1.ColorLinea = System.Drawing.Color.WhiteSmoke
        Me.LineaHorizontal1.Location = New System.Drawing.Point(-3, 118)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.Size = New System.Drawing.Size(1024, 1)
        Me.LineaHorizontal1.TabIndex = 53
        '
        'frAvisoBaseDatos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.frPadre)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frAvisoBaseDatos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frAvisoBaseDatos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.frPadre.ResumeLayout(False)
        Me.frPadre.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frPadre As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmdComprar As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tmrResalto As System.Windows.Forms.Timer
    Friend WithEvents cmdAceptarSqlServer As System.Windows.Forms.Button
    Friend WithEvents txtServidorSqlServer As System.Windows.Forms.TextBox
    Friend WithEvents lblServidorSqlServer As System.Windows.Forms.Label
    Friend WithEvents chkSqlServer As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
End Class
