<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProveedoresProducto
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ProductLabel = New System.Windows.Forms.Label()
        Me.MainLabel = New System.Windows.Forms.Label()
        Me.SupplierList = New System.Windows.Forms.ListBox()
        Me.AdditionalSupplierCombo = New System.Windows.Forms.ComboBox()
        Me.AddButton = New System.Windows.Forms.Button()
        Me.RemoveButton = New System.Windows.Forms.Button()
        Me.MoveUpButton = New System.Windows.Forms.Button()
        Me.MoveDownButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ProductLabel
        '
        Me.ProductLabel.AutoSize = True
        Me.ProductLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ProductLabel.Location = New System.Drawing.Point(13, 13)
        Me.ProductLabel.Name = "lblProducto"
        Me.ProductLabel.Size = New System.Drawing.Size(47, 20)
        Me.ProductLabel.TabIndex = 1
        '
        'MainLabel
        '
        Me.MainLabel.AutoSize = True
        Me.MainLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.MainLabel.Location = New System.Drawing.Point(13, 47)
        Me.MainLabel.Name = "lblPrincipal"
        Me.MainLabel.Size = New System.Drawing.Size(72, 20)
        Me.MainLabel.TabIndex = 2
        '
        'SupplierList
        '
        Me.SupplierList.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.SupplierList.FormattingEnabled = True
        Me.SupplierList.ItemHeight = 20
        Me.SupplierList.Location = New System.Drawing.Point(13, 80)
        Me.SupplierList.Name = "lstProveedores"
        Me.SupplierList.Size = New System.Drawing.Size(489, 184)
        Me.SupplierList.TabIndex = 9
        '
        'AdditionalSupplierCombo
        '
        Me.AdditionalSupplierCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AdditionalSupplierCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.AdditionalSupplierCombo.FormattingEnabled = True
        Me.AdditionalSupplierCombo.Location = New System.Drawing.Point(123, 280)
        Me.AdditionalSupplierCombo.Name = "cboProveedorAdicional"
        Me.AdditionalSupplierCombo.Size = New System.Drawing.Size(255, 28)
        Me.AdditionalSupplierCombo.TabIndex = 13
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(13, 278)
        Me.AddButton.Name = "btnAnadir"
        Me.AddButton.Size = New System.Drawing.Size(101, 31)
        Me.AddButton.TabIndex = 12
        Me.AddButton.Text = "Añadir"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'RemoveButton
        '
        Me.RemoveButton.Location = New System.Drawing.Point(390, 278)
        Me.RemoveButton.Name = "btnQuitar"
        Me.RemoveButton.Size = New System.Drawing.Size(101, 31)
        Me.RemoveButton.TabIndex = 18
        Me.RemoveButton.Text = "Quitar"
        Me.RemoveButton.UseVisualStyleBackColor = True
        '
        'MoveUpButton
        '
        Me.MoveUpButton.Location = New System.Drawing.Point(508, 80)
        Me.MoveUpButton.Name = "btnSubir"
        Me.MoveUpButton.Size = New System.Drawing.Size(101, 31)
        Me.MoveUpButton.TabIndex = 19
        Me.MoveUpButton.Text = "Subir"
        Me.MoveUpButton.UseVisualStyleBackColor = True
        '
        'MoveDownButton
        '
        Me.MoveDownButton.Location = New System.Drawing.Point(508, 217)
        Me.MoveDownButton.Name = "btnBajar"
        Me.MoveDownButton.Size = New System.Drawing.Size(101, 31)
        Me.MoveDownButton.TabIndex = 20
        Me.MoveDownButton.Text = "Bajar"
        Me.MoveDownButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(13, 334)
        Me.CloseButton.Name = "btnCerrar"
        Me.CloseButton.Size = New System.Drawing.Size(101, 31)
        Me.CloseButton.TabIndex = 21
        Me.CloseButton.Text = "Cerrar"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'frmProveedoresProducto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(621, 375)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.MoveDownButton)
        Me.Controls.Add(Me.MoveUpButton)
        Me.Controls.Add(Me.RemoveButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.AdditionalSupplierCombo)
        Me.Controls.Add(Me.SupplierList)
        Me.Controls.Add(Me.MainLabel)
        Me.Controls.Add(Me.ProductLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProveedoresProducto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Proveedores producto"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProductLabel As System.Windows.Forms.Label
    Friend WithEvents MainLabel As System.Windows.Forms.Label
    Friend WithEvents SupplierList As System.Windows.Forms.ListBox
    Friend WithEvents AdditionalSupplierCombo As System.Windows.Forms.ComboBox
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents RemoveButton As System.Windows.Forms.Button
    Friend WithEvents MoveUpButton As System.Windows.Forms.Button
    Friend WithEvents MoveDownButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
