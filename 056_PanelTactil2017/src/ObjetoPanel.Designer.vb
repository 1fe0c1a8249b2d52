<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ObjetoPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.picImagen = New System.Windows.Forms.PictureBox()
        Me.lblTexto = New System.Windows.Forms.Label()
        Me.cmdBoton = New System.Windows.Forms.Button()
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picImagen
        '
        Me.picImagen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.picImagen.Location = New System.Drawing.Point(0, 0)
        Me.picImagen.Name = "picImagen"
        Me.picImagen.Size = New System.Drawing.Size(150, 118)
        Me.picImagen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picImagen.TabIndex = 0
        Me.picImagen.TabStop = False
        Me.picImagen.Tag = "0"
        '
        'lblTexto
        '
        Me.lblTexto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTexto.Location = New System.Drawing.Point(2, 123)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(150, 26)
        Me.lblTexto.TabIndex = 2
        Me.lblTexto.Tag = "0"
        '
        'cmdBoton
        '
        Me.cmdBoton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdBoton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBoton.Location = New System.Drawing.Point(27, 10)
        Me.cmdBoton.Name = "cmdBoton"
        Me.cmdBoton.Size = New System.Drawing.Size(100, 98)
        Me.cmdBoton.TabIndex = 3
        Me.cmdBoton.Tag = "0"
        Me.cmdBoton.UseVisualStyleBackColor = True
        '
        'ObjetoPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmdBoton)
        Me.Controls.Add(Me.lblTexto)
        Me.Controls.Add(Me.picImagen)
        Me.DoubleBuffered = True
        Me.Name = "ObjetoPanel"
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picImagen As PictureBox
    Friend WithEvents cmdBoton As Button
    Friend WithEvents lblTexto As Label
End Class
