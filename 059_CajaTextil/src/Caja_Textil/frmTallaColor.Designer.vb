Namespace Caja_Textil
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
    Partial Class frmTallaColor
        Inherits System.Windows.Forms.Form

        Private components As System.ComponentModel.IContainer

        Friend WithEvents Panel1 As Panel
        Friend WithEvents gridTCInfo As DataGridView
        Friend WithEvents Label2 As Label
        Friend WithEvents Label1 As Label
        Friend WithEvents cmd_Salir As Button
        Friend WithEvents frProducto As Panel
        Friend WithEvents Label3 As Label
        Friend WithEvents lblNomProd As Label
        Friend WithEvents txtF_Entrada As TextBox
        Friend WithEvents Label9 As Label
        Friend WithEvents txtPrecio As TextBox
        Friend WithEvents Label8 As Label
        Friend WithEvents txt_unidadesPed As TextBox
        Friend WithEvents Label7 As Label
        Friend WithEvents txtColor As TextBox
        Friend WithEvents Label6 As Label
        Friend WithEvents txtStock As TextBox
        Friend WithEvents Label5 As Label
        Friend WithEvents txtTalla As TextBox
        Friend WithEvents Label4 As Label
        Friend WithEvents lblNomProducto As Label
        Friend WithEvents btMuestraPrecios As Button
        Friend WithEvents btMuestraStock As Button
        Friend WithEvents cmdAceptar As Button
        Friend WithEvents cmdCancelar As Button
        Friend WithEvents fr_SeparacionH1 As Panel
        Friend WithEvents fr_SeparacionV2 As Panel
        Friend WithEvents Panel2 As Panel

        <System.Diagnostics.DebuggerStepThrough()>
        Private Sub InitializeComponent()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTallaColor))
            Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
            Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
            Me.Panel1 = New System.Windows.Forms.Panel()
            Me.Panel2 = New System.Windows.Forms.Panel()
            Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
            Me.fr_SeparacionV2 = New System.Windows.Forms.Panel()
            Me.cmdAceptar = New System.Windows.Forms.Button()
            Me.cmdCancelar = New System.Windows.Forms.Button()
            Me.gridTCInfo = New System.Windows.Forms.DataGridView()
            Me.btMuestraPrecios = New System.Windows.Forms.Button()
            Me.btMuestraStock = New System.Windows.Forms.Button()
            Me.frProducto = New System.Windows.Forms.Panel()
            Me.txtF_Entrada = New System.Windows.Forms.TextBox()
            Me.Label9 = New System.Windows.Forms.Label()
            Me.txtPrecio = New System.Windows.Forms.TextBox()
            Me.Label8 = New System.Windows.Forms.Label()
            Me.txt_unidadesPed = New System.Windows.Forms.TextBox()
            Me.Label7 = New System.Windows.Forms.Label()
            Me.txtColor = New System.Windows.Forms.TextBox()
            Me.Label6 = New System.Windows.Forms.Label()
            Me.txtStock = New System.Windows.Forms.TextBox()
            Me.Label5 = New System.Windows.Forms.Label()
            Me.txtTalla = New System.Windows.Forms.TextBox()
            Me.Label4 = New System.Windows.Forms.Label()
            Me.lblNomProducto = New System.Windows.Forms.Label()
            Me.Label3 = New System.Windows.Forms.Label()
            Me.lblNomProd = New System.Windows.Forms.Label()
            Me.Label2 = New System.Windows.Forms.Label()
            Me.Label1 = New System.Windows.Forms.Label()
            Me.cmd_Salir = New System.Windows.Forms.Button()
            Me.Panel1.SuspendLayout()
            Me.fr_SeparacionH1.SuspendLayout()
            CType(Me.gridTCInfo, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.frProducto.SuspendLayout()
            Me.SuspendLayout()
            '
            'Panel1
            '
            Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            Me.Panel1.Controls.Add(Me.Panel2)
            Me.Panel1.Controls.Add(Me.fr_SeparacionH1)
            Me.Panel1.Controls.Add(Me.cmdAceptar)
            Me.Panel1.Controls.Add(Me.cmdCancelar)
            Me.Panel1.Controls.Add(Me.gridTCInfo)
            Me.Panel1.Controls.Add(Me.btMuestraPrecios)
            Me.Panel1.Controls.Add(Me.btMuestraStock)
            Me.Panel1.Controls.Add(Me.frProducto)
            Me.Panel1.Controls.Add(Me.Label3)
            Me.Panel1.Controls.Add(Me.lblNomProd)
            Me.Panel1.Controls.Add(Me.Label2)
            Me.Panel1.Controls.Add(Me.Label1)
            Me.Panel1.Controls.Add(Me.cmd_Salir)
            Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Panel1.Location = New System.Drawing.Point(0, 0)
            Me.Panel1.Name = "Panel1"
            Me.Panel1.Size = New System.Drawing.Size(800, 600)
            Me.Panel1.TabIndex = 0
            '
            'Panel2
            '
            Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
            Me.Panel2.Location = New System.Drawing.Point(574, 136)
            Me.Panel2.Name = "Panel2"
            Me.Panel2.Size = New System.Drawing.Size(3, 396)
            Me.Panel2.TabIndex = 12
            '
            'fr_SeparacionH1
            '
            Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
            Me.fr_SeparacionH1.Controls.Add(Me.fr_SeparacionV2)
            Me.fr_SeparacionH1.Location = New System.Drawing.Point(12, 538)
            Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
            Me.fr_SeparacionH1.Size = New System.Drawing.Size(776, 3)
            Me.fr_SeparacionH1.TabIndex = 11
            '
            'fr_SeparacionV2
            '
            Me.fr_SeparacionV2.BackColor = System.Drawing.Color.WhiteSmoke
            Me.fr_SeparacionV2.Location = New System.Drawing.Point(0, 0)
            Me.fr_SeparacionV2.Name = "fr_SeparacionV2"
            Me.fr_SeparacionV2.Size = New System.Drawing.Size(3, 3)
            Me.fr_SeparacionV2.TabIndex = 0
            '
            'cmdAceptar
            '
            Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
            Me.cmdAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.cmdAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdAceptar.Image = CType(resources.GetObject("cmdAceptar.Image"), System.Drawing.Image)
            Me.cmdAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.cmdAceptar.ImeMode = System.Windows.Forms.ImeMode.NoControl
            Me.cmdAceptar.Location = New System.Drawing.Point(582, 547)
            Me.cmdAceptar.Name = "cmdAceptar"
            Me.cmdAceptar.Size = New System.Drawing.Size(100, 45)
            Me.cmdAceptar.TabIndex = 9
            Me.cmdAceptar.Text = ""
            Me.cmdAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.cmdAceptar.UseVisualStyleBackColor = False
            Me.cmdAceptar.Visible = False
            '
            'cmdCancelar
            '
            Me.cmdCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
            Me.cmdCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.cmdCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdCancelar.Image = CType(resources.GetObject("cmdCancelar.Image"), System.Drawing.Image)
            Me.cmdCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.cmdCancelar.ImeMode = System.Windows.Forms.ImeMode.NoControl
            Me.cmdCancelar.Location = New System.Drawing.Point(688, 547)
            Me.cmdCancelar.Name = "cmdCancelar"
            Me.cmdCancelar.Size = New System.Drawing.Size(100, 45)
            Me.cmdCancelar.TabIndex = 10
            Me.cmdCancelar.Text = ""
            Me.cmdCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.cmdCancelar.UseVisualStyleBackColor = False
            Me.cmdCancelar.Visible = False
            '
            'gridTCInfo
            '
            Me.gridTCInfo.AllowUserToAddRows = False
            Me.gridTCInfo.AllowUserToDeleteRows = False
            Me.gridTCInfo.AllowUserToOrderColumns = True
            Me.gridTCInfo.BackgroundColor = System.Drawing.Color.White
            Me.gridTCInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
            DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
            DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
            DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
            DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
            DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
            DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
            Me.gridTCInfo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
            Me.gridTCInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
            DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
            DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
            DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
            DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
            DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
            DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
            Me.gridTCInfo.DefaultCellStyle = DataGridViewCellStyle2
            Me.gridTCInfo.GridColor = System.Drawing.Color.WhiteSmoke
            Me.gridTCInfo.Location = New System.Drawing.Point(12, 136)
            Me.gridTCInfo.Name = "gridTCInfo"
            Me.gridTCInfo.ReadOnly = True
            Me.gridTCInfo.RowHeadersWidth = 150
            Me.gridTCInfo.Size = New System.Drawing.Size(556, 396)
            Me.gridTCInfo.TabIndex = 6
            '
            'btMuestraPrecios
            '
            Me.btMuestraPrecios.BackColor = System.Drawing.Color.White
            Me.btMuestraPrecios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.btMuestraPrecios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.btMuestraPrecios.ImeMode = System.Windows.Forms.ImeMode.NoControl
            Me.btMuestraPrecios.Location = New System.Drawing.Point(148, 95)
            Me.btMuestraPrecios.Name = "btMuestraPrecios"
            Me.btMuestraPrecios.Size = New System.Drawing.Size(130, 35)
            Me.btMuestraPrecios.TabIndex = 5
            Me.btMuestraPrecios.Text = ""
            Me.btMuestraPrecios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.btMuestraPrecios.UseVisualStyleBackColor = False
            '
            'btMuestraStock
            '
            Me.btMuestraStock.BackColor = System.Drawing.Color.White
            Me.btMuestraStock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.btMuestraStock.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.btMuestraStock.ImeMode = System.Windows.Forms.ImeMode.NoControl
            Me.btMuestraStock.Location = New System.Drawing.Point(12, 95)
            Me.btMuestraStock.Name = "btMuestraStock"
            Me.btMuestraStock.Size = New System.Drawing.Size(130, 35)
            Me.btMuestraStock.TabIndex = 4
            Me.btMuestraStock.Text = ""
            Me.btMuestraStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.btMuestraStock.UseVisualStyleBackColor = False
            '
            'frProducto
            '
            Me.frProducto.BackColor = System.Drawing.Color.Silver
            Me.frProducto.Controls.Add(Me.txtF_Entrada)
            Me.frProducto.Controls.Add(Me.Label9)
            Me.frProducto.Controls.Add(Me.txtPrecio)
            Me.frProducto.Controls.Add(Me.Label8)
            Me.frProducto.Controls.Add(Me.txt_unidadesPed)
            Me.frProducto.Controls.Add(Me.Label7)
            Me.frProducto.Controls.Add(Me.txtColor)
            Me.frProducto.Controls.Add(Me.Label6)
            Me.frProducto.Controls.Add(Me.txtStock)
            Me.frProducto.Controls.Add(Me.Label5)
            Me.frProducto.Controls.Add(Me.txtTalla)
            Me.frProducto.Controls.Add(Me.Label4)
            Me.frProducto.Controls.Add(Me.lblNomProducto)
            Me.frProducto.Location = New System.Drawing.Point(582, 136)
            Me.frProducto.Name = "frProducto"
            Me.frProducto.Size = New System.Drawing.Size(206, 396)
            Me.frProducto.TabIndex = 7
            Me.frProducto.Visible = False
            '
            'txtF_Entrada
            '
            Me.txtF_Entrada.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.txtF_Entrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtF_Entrada.Location = New System.Drawing.Point(96, 226)
            Me.txtF_Entrada.Name = "txtF_Entrada"
            Me.txtF_Entrada.ReadOnly = True
            Me.txtF_Entrada.Size = New System.Drawing.Size(104, 22)
            Me.txtF_Entrada.TabIndex = 0
            '
            'Label9
            '
            Me.Label9.AutoSize = True
            Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
            Me.Label9.Location = New System.Drawing.Point(6, 228)
            Me.Label9.Name = "Label9"
            Me.Label9.Size = New System.Drawing.Size(0, 16)
            Me.Label9.TabIndex = 1
            Me.Label9.Text = ""
            '
            'txtPrecio
            '
            Me.txtPrecio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.txtPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtPrecio.Location = New System.Drawing.Point(96, 194)
            Me.txtPrecio.Name = "txtPrecio"
            Me.txtPrecio.ReadOnly = True
            Me.txtPrecio.Size = New System.Drawing.Size(104, 22)
            Me.txtPrecio.TabIndex = 2
            Me.txtPrecio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            '
            'Label8
            '
            Me.Label8.AutoSize = True
            Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label8.Location = New System.Drawing.Point(6, 196)
            Me.Label8.Name = "Label8"
            Me.Label8.Size = New System.Drawing.Size(0, 16)
            Me.Label8.TabIndex = 3
            Me.Label8.Text = ""
            '
            'txt_unidadesPed
            '
            Me.txt_unidadesPed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.txt_unidadesPed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt_unidadesPed.Location = New System.Drawing.Point(96, 160)
            Me.txt_unidadesPed.Name = "txt_unidadesPed"
            Me.txt_unidadesPed.ReadOnly = True
            Me.txt_unidadesPed.Size = New System.Drawing.Size(104, 22)
            Me.txt_unidadesPed.TabIndex = 4
            '
            'Label7
            '
            Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
            Me.Label7.Location = New System.Drawing.Point(6, 154)
            Me.Label7.Name = "Label7"
            Me.Label7.Size = New System.Drawing.Size(88, 36)
            Me.Label7.TabIndex = 5
            Me.Label7.Text = ""
            '
            'txtColor
            '
            Me.txtColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.txtColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtColor.Location = New System.Drawing.Point(96, 94)
            Me.txtColor.Name = "txtColor"
            Me.txtColor.ReadOnly = True
            Me.txtColor.Size = New System.Drawing.Size(104, 22)
            Me.txtColor.TabIndex = 6
            '
            'Label6
            '
            Me.Label6.AutoSize = True
            Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
            Me.Label6.Location = New System.Drawing.Point(6, 96)
            Me.Label6.Name = "Label6"
            Me.Label6.Size = New System.Drawing.Size(0, 16)
            Me.Label6.TabIndex = 7
            Me.Label6.Text = ""
            '
            'txtStock
            '
            Me.txtStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.txtStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtStock.Location = New System.Drawing.Point(96, 126)
            Me.txtStock.Name = "txtStock"
            Me.txtStock.ReadOnly = True
            Me.txtStock.Size = New System.Drawing.Size(104, 22)
            Me.txtStock.TabIndex = 8
            '
            'Label5
            '
            Me.Label5.AutoSize = True
            Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
            Me.Label5.Location = New System.Drawing.Point(6, 128)
            Me.Label5.Name = "Label5"
            Me.Label5.Size = New System.Drawing.Size(48, 16)
            Me.Label5.TabIndex = 9
            Me.Label5.Text = "Label5"
            '
            'txtTalla
            '
            Me.txtTalla.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            Me.txtTalla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txtTalla.Location = New System.Drawing.Point(96, 62)
            Me.txtTalla.Name = "txtTalla"
            Me.txtTalla.ReadOnly = True
            Me.txtTalla.Size = New System.Drawing.Size(104, 22)
            Me.txtTalla.TabIndex = 10
            '
            'Label4
            '
            Me.Label4.AutoSize = True
            Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label4.Location = New System.Drawing.Point(6, 64)
            Me.Label4.Name = "Label4"
            Me.Label4.Size = New System.Drawing.Size(0, 16)
            Me.Label4.TabIndex = 11
            Me.Label4.Text = ""
            '
            'lblNomProducto
            '
            Me.lblNomProducto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblNomProducto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
            Me.lblNomProducto.Location = New System.Drawing.Point(6, 8)
            Me.lblNomProducto.Name = "lblNomProducto"
            Me.lblNomProducto.Size = New System.Drawing.Size(194, 44)
            Me.lblNomProducto.TabIndex = 12
            Me.lblNomProducto.Text = "Label5"
            '
            'Label3
            '
            Me.Label3.Location = New System.Drawing.Point(12, 42)
            Me.Label3.Name = "Label3"
            Me.Label3.Size = New System.Drawing.Size(80, 20)
            Me.Label3.TabIndex = 2
            Me.Label3.Text = ""
            '
            'lblNomProd
            '
            Me.lblNomProd.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lblNomProd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
            Me.lblNomProd.Location = New System.Drawing.Point(98, 40)
            Me.lblNomProd.Name = "lblNomProd"
            Me.lblNomProd.Size = New System.Drawing.Size(470, 22)
            Me.lblNomProd.TabIndex = 3
            Me.lblNomProd.Text = "Label5"
            '
            'Label2
            '
            Me.Label2.Location = New System.Drawing.Point(12, 70)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(556, 20)
            Me.Label2.TabIndex = 1
            Me.Label2.Text = ""
            '
            'Label1
            '
            Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label1.Location = New System.Drawing.Point(12, 9)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(556, 24)
            Me.Label1.TabIndex = 0
            Me.Label1.Text = ""
            '
            'cmd_Salir
            '
            Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
            Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
            Me.cmd_Salir.Location = New System.Drawing.Point(688, 547)
            Me.cmd_Salir.Name = "cmd_Salir"
            Me.cmd_Salir.Size = New System.Drawing.Size(100, 45)
            Me.cmd_Salir.TabIndex = 8
            Me.cmd_Salir.Text = ""
            Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.cmd_Salir.UseVisualStyleBackColor = False
            '
            'frmTallaColor
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(800, 600)
            Me.Controls.Add(Me.Panel1)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            Me.Name = "frmTallaColor"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
            Me.Text = "frmTallaColor"
            Me.Panel1.ResumeLayout(False)
            Me.fr_SeparacionH1.ResumeLayout(False)
            CType(Me.gridTCInfo, System.ComponentModel.ISupportInitialize).EndInit()
            Me.frProducto.ResumeLayout(False)
            Me.frProducto.PerformLayout()
            Me.ResumeLayout(False)

        End Sub
    End Class
End Namespace
