Imports Billing

Namespace Caja_Textil
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAvisoTicketbai
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmd_Salir)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblTitulo)
        Me.Panel1.Location = New System.Drawing.Point(NumberTable.GetInt32(6004), NumberTable.GetInt32(6008))
        Me.Panel1.Name = StringTable.GetString(7925)
        Me.Panel1.Size = New System.Drawing.Size(NumberTable.GetInt32(6012), NumberTable.GetInt32(6016))
        Me.Panel1.TabIndex = NumberTable.GetInt32(6020)
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(NumberTable.GetInt32(6024), NumberTable.GetInt32(6028), NumberTable.GetInt32(6032))
        Me.cmd_Salir.FlatStyle = CType(NumberTable.GetInt32(6036), System.Windows.Forms.FlatStyle)
        Me.cmd_Salir.Font = New System.Drawing.Font(StringTable.GetString(246), NumberTable.GetSingle(6040), CType(NumberTable.GetInt32(6044), System.Drawing.FontStyle), CType(NumberTable.GetInt32(6048), System.Drawing.GraphicsUnit), CByte(NumberTable.GetInt32(6052)))
        Me.cmd_Salir.ImeMode = CType(NumberTable.GetInt32(6056), System.Windows.Forms.ImeMode)
        Me.cmd_Salir.Location = New System.Drawing.Point(NumberTable.GetInt32(6060), NumberTable.GetInt32(6064))
        Me.cmd_Salir.Name = StringTable.GetString(10329)
        Me.cmd_Salir.Size = New System.Drawing.Size(NumberTable.GetInt32(6068), NumberTable.GetInt32(6072))
        Me.cmd_Salir.TabIndex = NumberTable.GetInt32(6076)
        Me.cmd_Salir.Text = StringTable.GetString(10348)
        Me.cmd_Salir.TextImageRelation = CType(NumberTable.GetInt32(6080), System.Windows.Forms.TextImageRelation)
        Me.cmd_Salir.UseVisualStyleBackColor = NumberTable.GetInt32(6084) <> 0
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font(StringTable.GetString(246), NumberTable.GetSingle(6088), CType(NumberTable.GetInt32(6092), System.Drawing.FontStyle), CType(NumberTable.GetInt32(6096), System.Drawing.GraphicsUnit), CByte(NumberTable.GetInt32(6100)))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = CType(NumberTable.GetInt32(6104), System.Windows.Forms.ImeMode)
        Me.Label3.Location = New System.Drawing.Point(NumberTable.GetInt32(6108), NumberTable.GetInt32(6112))
        Me.Label3.Name = StringTable.GetString(4239)
        Me.Label3.Size = New System.Drawing.Size(NumberTable.GetInt32(6116), NumberTable.GetInt32(6120))
        Me.Label3.TabIndex = NumberTable.GetInt32(6124)
        Me.Label3.Text = StringTable.GetString(10359)
        Me.Label3.TextAlign = CType(NumberTable.GetInt32(6128), System.Drawing.ContentAlignment)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font(StringTable.GetString(246), NumberTable.GetSingle(6132), CType(NumberTable.GetInt32(6136), System.Drawing.FontStyle), CType(NumberTable.GetInt32(6140), System.Drawing.GraphicsUnit), CByte(NumberTable.GetInt32(6144)))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = CType(NumberTable.GetInt32(6148), System.Windows.Forms.ImeMode)
        Me.Label2.Location = New System.Drawing.Point(NumberTable.GetInt32(6152), NumberTable.GetInt32(6156))
        Me.Label2.Name = StringTable.GetString(3768)
        Me.Label2.Size = New System.Drawing.Size(NumberTable.GetInt32(6160), NumberTable.GetInt32(6164))
        Me.Label2.TabIndex = NumberTable.GetInt32(6168)
        Me.Label2.Text = StringTable.GetString(10549)
        Me.Label2.TextAlign = CType(NumberTable.GetInt32(6172), System.Drawing.ContentAlignment)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font(StringTable.GetString(246), NumberTable.GetSingle(6176), CType(NumberTable.GetInt32(6180), System.Drawing.FontStyle), CType(NumberTable.GetInt32(6184), System.Drawing.GraphicsUnit), CByte(NumberTable.GetInt32(6188)))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = CType(NumberTable.GetInt32(6192), System.Windows.Forms.ImeMode)
        Me.Label1.Location = New System.Drawing.Point(NumberTable.GetInt32(6196), NumberTable.GetInt32(6200))
        Me.Label1.Name = StringTable.GetString(3840)
        Me.Label1.Size = New System.Drawing.Size(NumberTable.GetInt32(6204), NumberTable.GetInt32(6208))
        Me.Label1.TabIndex = NumberTable.GetInt32(6212)
        Me.Label1.Text = StringTable.GetString(10697)
        Me.Label1.TextAlign = CType(NumberTable.GetInt32(6216), System.Drawing.ContentAlignment)
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font(StringTable.GetString(246), NumberTable.GetSingle(6220), CType(NumberTable.GetInt32(6224), System.Drawing.FontStyle))
        Me.lblTitulo.ForeColor = System.Drawing.Color.Black
        Me.lblTitulo.ImeMode = CType(NumberTable.GetInt32(6228), System.Windows.Forms.ImeMode)
        Me.lblTitulo.Location = New System.Drawing.Point(NumberTable.GetInt32(6232), NumberTable.GetInt32(6236))
        Me.lblTitulo.Name = StringTable.GetString(4191)
        Me.lblTitulo.Size = New System.Drawing.Size(NumberTable.GetInt32(6240), NumberTable.GetInt32(6244))
        Me.lblTitulo.TabIndex = NumberTable.GetInt32(6248)
        Me.lblTitulo.Text = StringTable.GetString(10839)
        Me.lblTitulo.TextAlign = CType(NumberTable.GetInt32(6252), System.Drawing.ContentAlignment)
        '
        'frmAvisoTicketbai
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(NumberTable.GetSingle(6256), NumberTable.GetSingle(6260))
        Me.AutoScaleMode = CType(NumberTable.GetInt32(6264), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(NumberTable.GetInt32(6268), NumberTable.GetInt32(6272))
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = CType(NumberTable.GetInt32(6276), System.Windows.Forms.FormBorderStyle)
        Me.Name = StringTable.GetString(10944)
        Me.StartPosition = CType(NumberTable.GetInt32(6280), System.Windows.Forms.FormStartPosition)
        Me.Panel1.ResumeLayout(NumberTable.GetInt32(6284) <> 0)
        Me.ResumeLayout(NumberTable.GetInt32(6288) <> 0)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
End Class
End Namespace
