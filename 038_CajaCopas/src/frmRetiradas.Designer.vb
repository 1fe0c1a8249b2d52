<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRetiradas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRetiradas))
        Me.Panel_retiradas = New System.Windows.Forms.Panel()
        Me.bt_salirretiradas = New System.Windows.Forms.Button()
        Me.bt_aceptarretirada = New System.Windows.Forms.Button()
        Me.txt_importeretirada = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lb_empleadoretirada = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Panel_retiradas.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_retiradas
        '
        Me.Panel_retiradas.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_retiradas.Controls.Add(Me.bt_salirretiradas)
        Me.Panel_retiradas.Controls.Add(Me.bt_aceptarretirada)
        Me.Panel_retiradas.Controls.Add(Me.txt_importeretirada)
        Me.Panel_retiradas.Controls.Add(Me.Label27)
        Me.Panel_retiradas.Controls.Add(Me.lb_empleadoretirada)
        Me.Panel_retiradas.Controls.Add(Me.Label34)
        Me.Panel_retiradas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_retiradas.Location = New System.Drawing.Point(0, 0)
        Me.Panel_retiradas.Name = "Panel_retiradas"
        Me.Panel_retiradas.Size = New System.Drawing.Size(989, 567)
        Me.Panel_retiradas.TabIndex = 268
        Me.Panel_retiradas.Visible = False
        '
        'bt_salirretiradas
        '
        Me.bt_salirretiradas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salirretiradas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salirretiradas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salirretiradas.ForeColor = System.Drawing.Color.Black
        Me.bt_salirretiradas.Image = CType(resources.GetObject("bt_salirretiradas.Image"), System.Drawing.Image)
        Me.bt_salirretiradas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_salirretiradas.Location = New System.Drawing.Point(848, 501)
        Me.bt_salirretiradas.Name = "bt_salirretiradas"
        Me.bt_salirretiradas.Size = New System.Drawing.Size(137, 60)
        Me.bt_salirretiradas.TabIndex = 260
        Me.bt_salirretiradas.Text = "Salir"
        Me.bt_salirretiradas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salirretiradas.UseVisualStyleBackColor = True
        '
        'bt_aceptarretirada
        '
        Me.bt_aceptarretirada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_aceptarretirada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_aceptarretirada.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_aceptarretirada.ForeColor = System.Drawing.Color.Black
        Me.bt_aceptarretirada.Image = CType(resources.GetObject("bt_aceptarretirada.Image"), System.Drawing.Image)
        Me.bt_aceptarretirada.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_aceptarretirada.Location = New System.Drawing.Point(194, 389)
        Me.bt_aceptarretirada.Name = "bt_aceptarretirada"
        Me.bt_aceptarretirada.Size = New System.Drawing.Size(352, 60)
        Me.bt_aceptarretirada.TabIndex = 259
        Me.bt_aceptarretirada.Text = "Aceptar"
        Me.bt_aceptarretirada.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_aceptarretirada.UseVisualStyleBackColor = True
        '
        'txt_importeretirada
        '
        Me.txt_importeretirada.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_importeretirada.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_importeretirada.Location = New System.Drawing.Point(350, 217)
        Me.txt_importeretirada.Name = "txt_importeretirada"
        Me.txt_importeretirada.Size = New System.Drawing.Size(196, 19)
        Me.txt_importeretirada.TabIndex = 258
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(191, 217)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(136, 18)
        Me.Label27.TabIndex = 257
        Me.Label27.Text = "Importe retirada"
        '
        'lb_empleadoretirada
        '
        Me.lb_empleadoretirada.AutoSize = True
        Me.lb_empleadoretirada.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_empleadoretirada.Location = New System.Drawing.Point(191, 66)
        Me.lb_empleadoretirada.Name = "lb_empleadoretirada"
        Me.lb_empleadoretirada.Size = New System.Drawing.Size(94, 18)
        Me.lb_empleadoretirada.TabIndex = 253
        Me.lb_empleadoretirada.Text = "EMPLEADO"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(48, 17)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(87, 18)
        Me.Label34.TabIndex = 252
        Me.Label34.Text = "Retirada de "
        '
        'frmRetiradas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(989, 567)
        Me.Controls.Add(Me.Panel_retiradas)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmRetiradas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmRetiradas"
        Me.Panel_retiradas.ResumeLayout(False)
        Me.Panel_retiradas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel_retiradas As Panel
    Friend WithEvents bt_salirretiradas As Button
    Friend WithEvents bt_aceptarretirada As Button
    Friend WithEvents txt_importeretirada As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents lb_empleadoretirada As Label
    Friend WithEvents Label34 As Label
End Class
