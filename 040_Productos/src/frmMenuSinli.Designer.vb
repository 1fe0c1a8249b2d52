<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenuSinli
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BackgroundPanel = New System.Windows.Forms.Panel()
        Me.HeaderPanel = New System.Windows.Forms.Panel()
        Me.BrandButton = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.InstructionLabel = New System.Windows.Forms.Label()
        Me.OptionsPanel = New System.Windows.Forms.Panel()
        Me.BooksButton = New System.Windows.Forms.Button()
        Me.LibraryModButton = New System.Windows.Forms.Button()
        Me.DocumentRequestButton = New System.Windows.Forms.Button()
        Me.ShippingButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.SeparatorPanel = New System.Windows.Forms.Panel()
        Me.BackgroundPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackgroundPanel
        '
        Me.BackgroundPanel.BackColor = System.Drawing.SystemColors.ControlText
        Me.BackgroundPanel.Controls.Add(Me.HeaderPanel)
        Me.BackgroundPanel.Controls.Add(Me.ContentPanel)
        Me.BackgroundPanel.Location = New System.Drawing.Point(7, 7)
        Me.BackgroundPanel.Name = "pnlFondo"
        Me.BackgroundPanel.Size = New System.Drawing.Size(490, 362)
        Me.BackgroundPanel.TabIndex = 0
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackColor = System.Drawing.SystemColors.ControlText
        Me.HeaderPanel.Controls.Add(Me.SeparatorPanel)
        Me.HeaderPanel.Controls.Add(Me.BrandButton)
        Me.HeaderPanel.Controls.Add(Me.TitleLabel)
        Me.HeaderPanel.Location = New System.Drawing.Point(7, 7)
        Me.HeaderPanel.Name = "pnlCabecera"
        Me.HeaderPanel.Size = New System.Drawing.Size(476, 50)
        Me.HeaderPanel.TabIndex = 1
        '
        'BrandButton
        '
        Me.BrandButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BrandButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BrandButton.Location = New System.Drawing.Point(8, 7)
        Me.BrandButton.Name = "btnMarca"
        Me.BrandButton.Size = New System.Drawing.Size(35, 35)
        Me.BrandButton.TabIndex = 5
        Me.BrandButton.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.TitleLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TitleLabel.Location = New System.Drawing.Point(48, 7)
        Me.TitleLabel.Name = "lblTitulo"
        Me.TitleLabel.Size = New System.Drawing.Size(237, 35)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "Libros Digitales"
        '
        'ContentPanel
        '
        Me.ContentPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer))
        Me.ContentPanel.Controls.Add(Me.InstructionLabel)
        Me.ContentPanel.Controls.Add(Me.OptionsPanel)
        Me.ContentPanel.Location = New System.Drawing.Point(7, 63)
        Me.ContentPanel.Name = "pnlContenido"
        Me.ContentPanel.Size = New System.Drawing.Size(476, 291)
        Me.ContentPanel.TabIndex = 6
        '
        'InstructionLabel
        '
        Me.InstructionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.InstructionLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.InstructionLabel.Location = New System.Drawing.Point(3, 3)
        Me.InstructionLabel.Name = "lblInstruccion"
        Me.InstructionLabel.Size = New System.Drawing.Size(470, 35)
        Me.InstructionLabel.TabIndex = 1
        Me.InstructionLabel.Text = "Selecciona una opción"
        Me.InstructionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OptionsPanel
        '
        Me.OptionsPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OptionsPanel.Controls.Add(Me.BooksButton)
        Me.OptionsPanel.Controls.Add(Me.LibraryModButton)
        Me.OptionsPanel.Controls.Add(Me.DocumentRequestButton)
        Me.OptionsPanel.Controls.Add(Me.ShippingButton)
        Me.OptionsPanel.Controls.Add(Me.CloseButton)
        Me.OptionsPanel.Location = New System.Drawing.Point(30, 45)
        Me.OptionsPanel.Name = "pnlOpciones"
        Me.OptionsPanel.Size = New System.Drawing.Size(415, 235)
        Me.OptionsPanel.TabIndex = 0
        '
        'BooksButton
        '
        Me.BooksButton.BackColor = System.Drawing.Color.White
        Me.BooksButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BooksButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BooksButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BooksButton.Location = New System.Drawing.Point(15, 20)
        Me.BooksButton.Name = "btnLibros"
        Me.BooksButton.Size = New System.Drawing.Size(387, 46)
        Me.BooksButton.TabIndex = 5
        Me.BooksButton.Text = "Imprimir"
        Me.BooksButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BooksButton.UseVisualStyleBackColor = True
        '
        'LibraryModButton
        '
        Me.LibraryModButton.BackColor = System.Drawing.Color.White
        Me.LibraryModButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LibraryModButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LibraryModButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LibraryModButton.Location = New System.Drawing.Point(15, 78)
        Me.LibraryModButton.Name = "btnLibmod"
        Me.LibraryModButton.Size = New System.Drawing.Size(387, 46)
        Me.LibraryModButton.TabIndex = 6
        Me.LibraryModButton.Text = "Enviar Boleta"
        Me.LibraryModButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LibraryModButton.UseVisualStyleBackColor = True
        '
        'DocumentRequestButton
        '
        Me.DocumentRequestButton.BackColor = System.Drawing.Color.White
        Me.DocumentRequestButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.DocumentRequestButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentRequestButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DocumentRequestButton.Location = New System.Drawing.Point(15, 136)
        Me.DocumentRequestButton.Name = "btnCampre"
        Me.DocumentRequestButton.Size = New System.Drawing.Size(387, 46)
        Me.DocumentRequestButton.TabIndex = 7
        Me.DocumentRequestButton.Text = "Enviar Credito"
        Me.DocumentRequestButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DocumentRequestButton.UseVisualStyleBackColor = True
        '
        'ShippingButton
        '
        Me.ShippingButton.BackColor = System.Drawing.Color.White
        Me.ShippingButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ShippingButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShippingButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ShippingButton.Location = New System.Drawing.Point(15, 194)
        Me.ShippingButton.Name = "btnEnvio"
        Me.ShippingButton.Size = New System.Drawing.Size(387, 46)
        Me.ShippingButton.TabIndex = 8
        Me.ShippingButton.Text = "Enviar Guia"
        Me.ShippingButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ShippingButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.White
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CloseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CloseButton.Location = New System.Drawing.Point(15, 252)
        Me.CloseButton.Name = "btnCancelar"
        Me.CloseButton.Size = New System.Drawing.Size(387, 46)
        Me.CloseButton.TabIndex = 9
        Me.CloseButton.Text = "Cancelar"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'SeparatorPanel
        '
        Me.SeparatorPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SeparatorPanel.Location = New System.Drawing.Point(130, 13)
        Me.SeparatorPanel.Name = "fr_SeparacionH1"
        Me.SeparatorPanel.Size = New System.Drawing.Size(3, 20)
        Me.SeparatorPanel.TabIndex = 67
        '
        'frmMenuSinli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(504, 376)
        Me.Controls.Add(Me.BackgroundPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMenuSinli"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Libros Digitales"
        Me.BackgroundPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.ContentPanel.ResumeLayout(False)
        Me.OptionsPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BackgroundPanel As System.Windows.Forms.Panel
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents BrandButton As System.Windows.Forms.Button
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents InstructionLabel As System.Windows.Forms.Label
    Friend WithEvents OptionsPanel As System.Windows.Forms.Panel
    Friend WithEvents BooksButton As System.Windows.Forms.Button
    Friend WithEvents LibraryModButton As System.Windows.Forms.Button
    Friend WithEvents DocumentRequestButton As System.Windows.Forms.Button
    Friend WithEvents ShippingButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents SeparatorPanel As System.Windows.Forms.Panel
End Class
