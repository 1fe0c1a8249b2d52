<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenuInicio
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal [disposing] As Boolean)
        Try
            Select Case [disposing]
                Case True
                    If Not components Is Nothing Then
                        components.Dispose()
                    End If
            End Select
        Finally
            MyBase.Dispose([disposing])
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenuInicio))
        Me.picDer = New System.Windows.Forms.PictureBox()
        Me.picIzq = New System.Windows.Forms.PictureBox()
        Me.trvEnlaces = New System.Windows.Forms.TreeView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        CType(Me.picDer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIzq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picDer
        '
        Me.picDer.Image = CType(resources.GetObject("picDer.Image"), System.Drawing.Image)
        Me.picDer.Location = New System.Drawing.Point(6, 10)
        Me.picDer.Name = "picDer"
        Me.picDer.Size = New System.Drawing.Size(50, 50)
        Me.picDer.TabIndex = 802
        Me.picDer.TabStop = False
        Me.picDer.Tag = "1113"
        '
        'picIzq
        '
        Me.picIzq.Image = CType(resources.GetObject("picIzq.Image"), System.Drawing.Image)
        Me.picIzq.Location = New System.Drawing.Point(232, 10)
        Me.picIzq.Name = "picIzq"
        Me.picIzq.Size = New System.Drawing.Size(50, 50)
        Me.picIzq.TabIndex = 801
        Me.picIzq.TabStop = False
        Me.picIzq.Tag = "1113"
        '
        'trvEnlaces
        '
        Me.trvEnlaces.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trvEnlaces.Location = New System.Drawing.Point(2, 70)
        Me.trvEnlaces.Name = "trvEnlaces"
        Me.trvEnlaces.Size = New System.Drawing.Size(298, 689)
        Me.trvEnlaces.TabIndex = 800
        Me.trvEnlaces.Tag = "1113"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.trvEnlaces)
        Me.GroupBox1.Controls.Add(Me.picDer)
        Me.GroupBox1.Controls.Add(Me.picIzq)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 764)
        Me.GroupBox1.TabIndex = 803
        Me.GroupBox1.TabStop = False
        '
        'frmMenuInicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 768)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMenuInicio"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmMenuInicio"
        Me.TopMost = True
        CType(Me.picDer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIzq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picIzq As System.Windows.Forms.PictureBox
    Friend WithEvents trvEnlaces As System.Windows.Forms.TreeView
    Friend WithEvents picDer As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
