Namespace Caja_Textil
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUltimaVenta
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUltimaVenta))
        Me.fr_SeparacionV2 = New System.Windows.Forms.Panel()
        Me.cmdImpTicketRegalo = New System.Windows.Forms.Button()
        Me.lblFormaPago = New System.Windows.Forms.Label()
        Me.txtCambio = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEntrega = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.fr_SeparacionV2.SuspendLayout()
        Me.SuspendLayout()
        '
        'fr_SeparacionV2
        '
        Me.fr_SeparacionV2.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.fr_SeparacionV2.Controls.Add(Me.cmdImpTicketRegalo)
        Me.fr_SeparacionV2.Controls.Add(Me.lblFormaPago)
        Me.fr_SeparacionV2.Controls.Add(Me.txtCambio)
        Me.fr_SeparacionV2.Controls.Add(Me.Label3)
        Me.fr_SeparacionV2.Controls.Add(Me.txtEntrega)
        Me.fr_SeparacionV2.Controls.Add(Me.Label2)
        Me.fr_SeparacionV2.Controls.Add(Me.txtTotal)
        Me.fr_SeparacionV2.Controls.Add(Me.Label1)
        Me.fr_SeparacionV2.Controls.Add(Me.Label9)
        Me.fr_SeparacionV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fr_SeparacionV2.Location = New System.Drawing.Point(0, 0)
        Me.fr_SeparacionV2.Name = "fr_SeparacionV2"
        Me.fr_SeparacionV2.Size = New System.Drawing.Size(334, 236)
        Me.fr_SeparacionV2.TabIndex = 0
        '
        'cmdImpTicketRegalo
        '
        Me.cmdImpTicketRegalo.BackColor = System.Drawing.Color.White
        Me.cmdImpTicketRegalo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdImpTicketRegalo.Image = CType(resources.GetObject("cmdImpTicketRegalo.Image"), System.Drawing.Image)
        Me.cmdImpTicketRegalo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdImpTicketRegalo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdImpTicketRegalo.Location = New System.Drawing.Point(12, 192)
        Me.cmdImpTicketRegalo.Name = "cmdImpTicketRegalo"
        Me.cmdImpTicketRegalo.Size = New System.Drawing.Size(310, 36)
        Me.cmdImpTicketRegalo.TabIndex = 8
        Me.cmdImpTicketRegalo.Text = ""
        Me.cmdImpTicketRegalo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdImpTicketRegalo.UseVisualStyleBackColor = False
        '
        'lblFormaPago
        '
        Me.lblFormaPago.BackColor = System.Drawing.Color.White
        Me.lblFormaPago.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormaPago.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblFormaPago.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFormaPago.Location = New System.Drawing.Point(12, 156)
        Me.lblFormaPago.Name = "lblFormaPago"
        Me.lblFormaPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFormaPago.Size = New System.Drawing.Size(310, 28)
        Me.lblFormaPago.TabIndex = 7
        Me.lblFormaPago.Text = ""
        Me.lblFormaPago.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCambio
        '
        Me.txtCambio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCambio.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCambio.Location = New System.Drawing.Point(140, 116)
        Me.txtCambio.MaxLength = 15
        Me.txtCambio.Name = "txtCambio"
        Me.txtCambio.ReadOnly = True
        Me.txtCambio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCambio.Size = New System.Drawing.Size(182, 32)
        Me.txtCambio.TabIndex = 6
        Me.txtCambio.Text = ""
        Me.txtCambio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(12, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 24)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = ""
        '
        'txtEntrega
        '
        Me.txtEntrega.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEntrega.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntrega.Location = New System.Drawing.Point(140, 76)
        Me.txtEntrega.MaxLength = 15
        Me.txtEntrega.Name = "txtEntrega"
        Me.txtEntrega.ReadOnly = True
        Me.txtEntrega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEntrega.Size = New System.Drawing.Size(182, 32)
        Me.txtEntrega.TabIndex = 4
        Me.txtEntrega.Text = ""
        Me.txtEntrega.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(12, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 24)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = ""
        '
        'txtTotal
        '
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(140, 36)
        Me.txtTotal.MaxLength = 15
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTotal.Size = New System.Drawing.Size(182, 32)
        Me.txtTotal.TabIndex = 2
        Me.txtTotal.Text = ""
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = ""
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(334, 28)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = ""
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmUltimaVenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 236)
        Me.Controls.Add(Me.fr_SeparacionV2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUltimaVenta"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmUltimaVenta"
        Me.fr_SeparacionV2.ResumeLayout(False)
        Me.fr_SeparacionV2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents fr_SeparacionV2 As System.Windows.Forms.Panel
    Friend WithEvents lblFormaPago As System.Windows.Forms.Label
    Friend WithEvents txtCambio As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEntrega As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdImpTicketRegalo As System.Windows.Forms.Button
End Class
End Namespace
