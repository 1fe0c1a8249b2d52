<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModificar
    Inherits System.Windows.Forms.Form

    'Descartar invalidaciones de formulario generadas por el Diseñador de Windows Forms para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModificar))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.lblNumVenta = New System.Windows.Forms.Label()
        Me.lblVenta = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdFormaPago = New System.Windows.Forms.Button()
        Me.cmdProductos = New System.Windows.Forms.Button()
        Me.cmdFecha = New System.Windows.Forms.Button()
        Me.cmdCliente = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmd_Salir)
        Me.Panel1.Controls.Add(Me.lblNumVenta)
        Me.Panel1.Controls.Add(Me.lblVenta)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(548, 224)
        Me.Panel1.TabIndex = 1
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(0, 168)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(545, 52)
        Me.cmd_Salir.TabIndex = 163
        Me.cmd_Salir.Text = "Cerrar"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'lblNumVenta
        '
        Me.lblNumVenta.AutoSize = True
        Me.lblNumVenta.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumVenta.Location = New System.Drawing.Point(99, 56)
        Me.lblNumVenta.Name = "lblNumVenta"
        Me.lblNumVenta.Size = New System.Drawing.Size(116, 16)
        Me.lblNumVenta.TabIndex = 158
        Me.lblNumVenta.Text = "----------------"
        '
        'lblVenta
        '
        Me.lblVenta.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVenta.Location = New System.Drawing.Point(14, 56)
        Me.lblVenta.Name = "lblVenta"
        Me.lblVenta.Size = New System.Drawing.Size(92, 20)
        Me.lblVenta.TabIndex = 157
        Me.lblVenta.Text = "Venta Nº:"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(533, 31)
        Me.Label1.TabIndex = 156
        Me.Label1.Text = "Modificar Venta realizada"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cmdFormaPago)
        Me.Panel2.Controls.Add(Me.cmdProductos)
        Me.Panel2.Controls.Add(Me.cmdFecha)
        Me.Panel2.Controls.Add(Me.cmdCliente)
        Me.Panel2.Location = New System.Drawing.Point(0, 76)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(548, 89)
        Me.Panel2.TabIndex = 136
        '
        'cmdFormaPago
        '
        Me.cmdFormaPago.BackColor = System.Drawing.Color.White
        Me.cmdFormaPago.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdFormaPago.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFormaPago.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFormaPago.ForeColor = System.Drawing.Color.Black
        Me.cmdFormaPago.Image = CType(resources.GetObject("cmdFormaPago.Image"), System.Drawing.Image)
        Me.cmdFormaPago.Location = New System.Drawing.Point(277, 19)
        Me.cmdFormaPago.Name = "cmdFormaPago"
        Me.cmdFormaPago.Size = New System.Drawing.Size(120, 55)
        Me.cmdFormaPago.TabIndex = 133
        Me.cmdFormaPago.Text = "Modif. Nº Ticket"
        Me.cmdFormaPago.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdFormaPago.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdFormaPago.UseVisualStyleBackColor = False
        '
        'cmdProductos
        '
        Me.cmdProductos.BackColor = System.Drawing.Color.White
        Me.cmdProductos.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdProductos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProductos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProductos.ForeColor = System.Drawing.Color.Black
        Me.cmdProductos.Image = CType(resources.GetObject("cmdProductos.Image"), System.Drawing.Image)
        Me.cmdProductos.Location = New System.Drawing.Point(401, 19)
        Me.cmdProductos.Name = "cmdProductos"
        Me.cmdProductos.Size = New System.Drawing.Size(120, 55)
        Me.cmdProductos.TabIndex = 132
        Me.cmdProductos.Text = "Productos"
        Me.cmdProductos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdProductos.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdProductos.UseVisualStyleBackColor = False
        '
        'cmdFecha
        '
        Me.cmdFecha.BackColor = System.Drawing.Color.White
        Me.cmdFecha.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdFecha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFecha.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFecha.ForeColor = System.Drawing.Color.Black
        Me.cmdFecha.Image = CType(resources.GetObject("cmdFecha.Image"), System.Drawing.Image)
        Me.cmdFecha.Location = New System.Drawing.Point(28, 19)
        Me.cmdFecha.Name = "cmdFecha"
        Me.cmdFecha.Size = New System.Drawing.Size(120, 55)
        Me.cmdFecha.TabIndex = 131
        Me.cmdFecha.Text = "Fecha"
        Me.cmdFecha.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdFecha.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdFecha.UseVisualStyleBackColor = False
        '
        'cmdCliente
        '
        Me.cmdCliente.BackColor = System.Drawing.Color.White
        Me.cmdCliente.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdCliente.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCliente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCliente.ForeColor = System.Drawing.Color.Black
        Me.cmdCliente.Image = CType(resources.GetObject("cmdCliente.Image"), System.Drawing.Image)
        Me.cmdCliente.Location = New System.Drawing.Point(152, 19)
        Me.cmdCliente.Name = "cmdCliente"
        Me.cmdCliente.Size = New System.Drawing.Size(120, 55)
        Me.cmdCliente.TabIndex = 130
        Me.cmdCliente.Text = "Cliente"
        Me.cmdCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCliente.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCliente.UseVisualStyleBackColor = False
        '
        'frmModificar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 224)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmModificar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmModificar"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents lblNumVenta As Label
    Friend WithEvents lblVenta As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmdFormaPago As Button
    Friend WithEvents cmdProductos As Button
    Friend WithEvents cmdFecha As Button
    Friend WithEvents cmdCliente As Button
End Class
