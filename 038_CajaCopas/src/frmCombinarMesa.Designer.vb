<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCombinarMesa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCombinarMesa))
        Me.lblMesaCombinar = New System.Windows.Forms.Label()
        Me.PanelDestino = New System.Windows.Forms.Panel()
        Me.lbl_mesa = New System.Windows.Forms.Label()
        Me.lbl_salon = New System.Windows.Forms.Label()
        Me.PanelTactilMesas = New PanelTactil2017.PanelTactil()
        Me.PanelTactilSalones = New PanelTactil2017.PanelTactil()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSel = New System.Windows.Forms.Label()
        Me.picDestino = New System.Windows.Forms.PictureBox()
        Me.btnMesaDestino = New System.Windows.Forms.Button()
        Me.PanelTactilCuentas = New PanelTactil2017.PanelTactil()
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_empleado = New System.Windows.Forms.Label()
        Me.btnGuardarCuentas = New System.Windows.Forms.Button()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PanelDestino.SuspendLayout()
        CType(Me.picDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFondo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMesaCombinar
        '
        Me.lblMesaCombinar.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMesaCombinar.ForeColor = System.Drawing.Color.Maroon
        Me.lblMesaCombinar.Location = New System.Drawing.Point(3, 42)
        Me.lblMesaCombinar.Name = "lblMesaCombinar"
        Me.lblMesaCombinar.Size = New System.Drawing.Size(992, 23)
        Me.lblMesaCombinar.TabIndex = 370
        Me.lblMesaCombinar.Tag = ""
        Me.lblMesaCombinar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelDestino
        '
        Me.PanelDestino.Controls.Add(Me.lbl_mesa)
        Me.PanelDestino.Controls.Add(Me.lbl_salon)
        Me.PanelDestino.Controls.Add(Me.PanelTactilMesas)
        Me.PanelDestino.Controls.Add(Me.PanelTactilSalones)
        Me.PanelDestino.Controls.Add(Me.Label2)
        Me.PanelDestino.Location = New System.Drawing.Point(1, 110)
        Me.PanelDestino.Name = "PanelDestino"
        Me.PanelDestino.Size = New System.Drawing.Size(995, 417)
        Me.PanelDestino.TabIndex = 0
        Me.PanelDestino.Tag = ""
        '
        'lbl_mesa
        '
        Me.lbl_mesa.AutoSize = True
        Me.lbl_mesa.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mesa.Location = New System.Drawing.Point(15, 123)
        Me.lbl_mesa.Name = "lbl_mesa"
        Me.lbl_mesa.Size = New System.Drawing.Size(63, 18)
        Me.lbl_mesa.TabIndex = 249
        Me.lbl_mesa.Text = "Label9"
        Me.lbl_mesa.Visible = False
        '
        'lbl_salon
        '
        Me.lbl_salon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_salon.Location = New System.Drawing.Point(19, 145)
        Me.lbl_salon.Name = "lbl_salon"
        Me.lbl_salon.Size = New System.Drawing.Size(973, 16)
        Me.lbl_salon.TabIndex = 2
        Me.lbl_salon.Text = "Label8"
        Me.lbl_salon.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_salon.Visible = False
        '
        'PanelTactilMesas
        '
        Me.PanelTactilMesas.BackColor = System.Drawing.SystemColors.Control
        Me.PanelTactilMesas.ColorActivado = True
        Me.PanelTactilMesas.ColorFondoPanel = System.Drawing.SystemColors.Control
        Me.PanelTactilMesas.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactilMesas.ColorVisible = False
        Me.PanelTactilMesas.FlechaDerVisible = True
        Me.PanelTactilMesas.FlechaIzqVisible = True
        Me.PanelTactilMesas.Location = New System.Drawing.Point(3, 164)
        Me.PanelTactilMesas.MovimientoActivado = False
        Me.PanelTactilMesas.MovimientoVisible = False
        Me.PanelTactilMesas.Name = "PanelTactilMesas"
        Me.PanelTactilMesas.NumColumnasPanelInterno = 5
        Me.PanelTactilMesas.NumFilasPanelInterno = 4
        Me.PanelTactilMesas.Size = New System.Drawing.Size(989, 249)
        Me.PanelTactilMesas.TabIndex = 1
        Me.PanelTactilMesas.Visible = False
        '
        'PanelTactilSalones
        '
        Me.PanelTactilSalones.BackColor = System.Drawing.SystemColors.Control
        Me.PanelTactilSalones.ColorActivado = True
        Me.PanelTactilSalones.ColorFondoPanel = System.Drawing.SystemColors.Control
        Me.PanelTactilSalones.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactilSalones.ColorVisible = False
        Me.PanelTactilSalones.FlechaDerVisible = True
        Me.PanelTactilSalones.FlechaIzqVisible = True
        Me.PanelTactilSalones.Location = New System.Drawing.Point(3, 3)
        Me.PanelTactilSalones.MovimientoActivado = False
        Me.PanelTactilSalones.MovimientoVisible = False
        Me.PanelTactilSalones.Name = "PanelTactilSalones"
        Me.PanelTactilSalones.NumColumnasPanelInterno = 4
        Me.PanelTactilSalones.NumFilasPanelInterno = 1
        Me.PanelTactilSalones.Size = New System.Drawing.Size(989, 113)
        Me.PanelTactilSalones.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(978, 23)
        Me.Label2.TabIndex = 366
        Me.Label2.Text = "Seleccione la Mesa en la que confluir"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Visible = False
        '
        'lblSel
        '
        Me.lblSel.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSel.Location = New System.Drawing.Point(12, 568)
        Me.lblSel.Name = "lblSel"
        Me.lblSel.Size = New System.Drawing.Size(497, 23)
        Me.lblSel.TabIndex = 369
        Me.lblSel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picDestino
        '
        Me.picDestino.Image = CType(resources.GetObject("picDestino.Image"), System.Drawing.Image)
        Me.picDestino.Location = New System.Drawing.Point(123, 615)
        Me.picDestino.Name = "picDestino"
        Me.picDestino.Size = New System.Drawing.Size(62, 39)
        Me.picDestino.TabIndex = 368
        Me.picDestino.TabStop = False
        Me.picDestino.Visible = False
        '
        'btnMesaDestino
        '
        Me.btnMesaDestino.BackColor = System.Drawing.SystemColors.Control
        Me.btnMesaDestino.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnMesaDestino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMesaDestino.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMesaDestino.ForeColor = System.Drawing.Color.Black
        Me.btnMesaDestino.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMesaDestino.Location = New System.Drawing.Point(14, 594)
        Me.btnMesaDestino.Name = "btnMesaDestino"
        Me.btnMesaDestino.Size = New System.Drawing.Size(89, 84)
        Me.btnMesaDestino.TabIndex = 367
        Me.btnMesaDestino.Text = "Salir"
        Me.btnMesaDestino.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnMesaDestino.UseVisualStyleBackColor = False
        Me.btnMesaDestino.Visible = False
        '
        'PanelTactilCuentas
        '
        Me.PanelTactilCuentas.BackColor = System.Drawing.SystemColors.Control
        Me.PanelTactilCuentas.ColorActivado = True
        Me.PanelTactilCuentas.ColorFondoPanel = System.Drawing.SystemColors.Control
        Me.PanelTactilCuentas.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.PanelTactilCuentas.ColorVisible = False
        Me.PanelTactilCuentas.FlechaDerVisible = True
        Me.PanelTactilCuentas.FlechaIzqVisible = True
        Me.PanelTactilCuentas.Location = New System.Drawing.Point(200, 572)
        Me.PanelTactilCuentas.MovimientoActivado = False
        Me.PanelTactilCuentas.MovimientoVisible = False
        Me.PanelTactilCuentas.Name = "PanelTactilCuentas"
        Me.PanelTactilCuentas.NumColumnasPanelInterno = 3
        Me.PanelTactilCuentas.NumFilasPanelInterno = 1
        Me.PanelTactilCuentas.Size = New System.Drawing.Size(297, 140)
        Me.PanelTactilCuentas.TabIndex = 250
        '
        'PanelFondo
        '
        Me.PanelFondo.Controls.Add(Me.lblMesaCombinar)
        Me.PanelFondo.Controls.Add(Me.lblSel)
        Me.PanelFondo.Controls.Add(Me.Panel1)
        Me.PanelFondo.Controls.Add(Me.picDestino)
        Me.PanelFondo.Controls.Add(Me.lbl_empleado)
        Me.PanelFondo.Controls.Add(Me.btnMesaDestino)
        Me.PanelFondo.Controls.Add(Me.btnGuardarCuentas)
        Me.PanelFondo.Controls.Add(Me.PanelTactilCuentas)
        Me.PanelFondo.Controls.Add(Me.PanelDestino)
        Me.PanelFondo.Controls.Add(Me.bt_salir)
        Me.PanelFondo.Controls.Add(Me.Label14)
        Me.PanelFondo.Controls.Add(Me.txtTotal)
        Me.PanelFondo.Controls.Add(Me.Label1)
        Me.PanelFondo.Controls.Add(Me.Label4)
        Me.PanelFondo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1008, 729)
        Me.PanelFondo.TabIndex = 369
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(1, 105)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(500, 1)
        Me.Panel1.TabIndex = 367
        '
        'lbl_empleado
        '
        Me.lbl_empleado.AutoSize = True
        Me.lbl_empleado.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_empleado.Location = New System.Drawing.Point(16, 4)
        Me.lbl_empleado.Name = "lbl_empleado"
        Me.lbl_empleado.Size = New System.Drawing.Size(70, 16)
        Me.lbl_empleado.TabIndex = 366
        Me.lbl_empleado.Text = "Label10"
        Me.lbl_empleado.Visible = False
        '
        'btnGuardarCuentas
        '
        Me.btnGuardarCuentas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGuardarCuentas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardarCuentas.Image = CType(resources.GetObject("btnGuardarCuentas.Image"), System.Drawing.Image)
        Me.btnGuardarCuentas.Location = New System.Drawing.Point(835, 594)
        Me.btnGuardarCuentas.Name = "btnGuardarCuentas"
        Me.btnGuardarCuentas.Size = New System.Drawing.Size(161, 53)
        Me.btnGuardarCuentas.TabIndex = 365
        Me.btnGuardarCuentas.Tag = ""
        Me.btnGuardarCuentas.Text = "Aceptar"
        Me.btnGuardarCuentas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGuardarCuentas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGuardarCuentas.UseVisualStyleBackColor = True
        Me.btnGuardarCuentas.Visible = False
        '
        'bt_salir
        '
        Me.bt_salir.BackColor = System.Drawing.SystemColors.Control
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Default
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.Location = New System.Drawing.Point(835, 670)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(161, 53)
        Me.bt_salir.TabIndex = 364
        Me.bt_salir.Text = "Salir"
        Me.bt_salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(624, 572)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(202, 23)
        Me.Label14.TabIndex = 362
        Me.Label14.Text = "TOTAL FACTURA:"
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.Color.White
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTotal.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(627, 598)
        Me.txtTotal.MaxLength = 50
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(202, 33)
        Me.txtTotal.TabIndex = 363
        Me.txtTotal.Text = "0"
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(992, 23)
        Me.Label1.TabIndex = 365
        Me.Label1.Text = "MESA A COMBINAR"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1007, 25)
        Me.Label4.TabIndex = 349
        Me.Label4.Text = "Seleccione la mesa destino"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmCombinarMesa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.PanelFondo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCombinarMesa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmCombinarMesa"
        Me.PanelDestino.ResumeLayout(False)
        Me.PanelDestino.PerformLayout()
        CType(Me.picDestino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFondo.ResumeLayout(False)
        Me.PanelFondo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMesaCombinar As Label
    Friend WithEvents PanelDestino As Panel
    Friend WithEvents lbl_mesa As Label
    Friend WithEvents lbl_salon As Label
    Friend WithEvents PanelTactilMesas As PanelTactil2017.PanelTactil
    Friend WithEvents PanelTactilSalones As PanelTactil2017.PanelTactil
    Friend WithEvents Label2 As Label
    Friend WithEvents lblSel As Label
    Friend WithEvents picDestino As PictureBox
    Friend WithEvents btnMesaDestino As Button
    Friend WithEvents PanelTactilCuentas As PanelTactil2017.PanelTactil
    Friend WithEvents PanelFondo As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lbl_empleado As Label
    Friend WithEvents btnGuardarCuentas As Button
    Friend WithEvents bt_salir As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents txtTotal As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label

    Friend WithEvents objPanel_salones As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_mesas As PanelTactil2017.ObjetoPanel
    Friend WithEvents objPanel_cuentas As PanelTactil2017.ObjetoPanel
End Class
