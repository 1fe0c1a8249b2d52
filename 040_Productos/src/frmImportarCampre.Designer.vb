<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportarCampre
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportarCampre))
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.PathLabel = New System.Windows.Forms.Label()
        Me.PathTextBox = New System.Windows.Forms.TextBox()
        Me.SelectButton = New System.Windows.Forms.Button()
        Me.ReadButton = New System.Windows.Forms.Button()
        Me.ResultLabel = New System.Windows.Forms.Label()
        Me.ChangesGrid = New System.Windows.Forms.DataGridView()
        Me.StatusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsbnColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrentPriceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NewPriceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryLabel = New System.Windows.Forms.Label()
        Me.ApplyButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.PanelCabecera = New System.Windows.Forms.Panel()
        Me.BrandButton = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.SeparatorPanel = New System.Windows.Forms.Panel()
        Me.PanelFondo.SuspendLayout()
        CType(Me.ChangesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCabecera.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PanelFondo.Controls.Add(Me.PathLabel)
        Me.PanelFondo.Controls.Add(Me.PathTextBox)
        Me.PanelFondo.Controls.Add(Me.SelectButton)
        Me.PanelFondo.Controls.Add(Me.ReadButton)
        Me.PanelFondo.Controls.Add(Me.ResultLabel)
        Me.PanelFondo.Controls.Add(Me.ChangesGrid)
        Me.PanelFondo.Controls.Add(Me.SummaryLabel)
        Me.PanelFondo.Controls.Add(Me.ApplyButton)
        Me.PanelFondo.Controls.Add(Me.CloseButton)
        Me.PanelFondo.Controls.Add(Me.PanelCabecera)
        Me.PanelFondo.Location = New System.Drawing.Point(13, 14)
        Me.PanelFondo.Name = "pnlFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1288, 720)
        Me.PanelFondo.TabIndex = 0
        '
        'PathLabel
        '
        Me.PathLabel.AutoSize = True
        Me.PathLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.PathLabel.Location = New System.Drawing.Point(32, 138)
        Me.PathLabel.Name = "lblRuta"
        Me.PathLabel.Size = New System.Drawing.Size(52, 20)
        Me.PathLabel.TabIndex = 9
        Me.PathLabel.Text = "Ruta:"
        '
        'PathTextBox
        '
        Me.PathTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.PathTextBox.Location = New System.Drawing.Point(143, 134)
        Me.PathTextBox.Name = "txtRuta"
        Me.PathTextBox.Size = New System.Drawing.Size(742, 28)
        Me.PathTextBox.TabIndex = 2
        '
        'SelectButton
        '
        Me.SelectButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SelectButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SelectButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.SelectButton.Location = New System.Drawing.Point(905, 132)
        Me.SelectButton.Name = "btnSeleccionar"
        Me.SelectButton.Size = New System.Drawing.Size(188, 33)
        Me.SelectButton.TabIndex = 3
        Me.SelectButton.Text = "Seleccionar"
        Me.SelectButton.UseVisualStyleBackColor = False
        '
        'ReadButton
        '
        Me.ReadButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ReadButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ReadButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ReadButton.Location = New System.Drawing.Point(1099, 132)
        Me.ReadButton.Name = "btnLeer"
        Me.ReadButton.Size = New System.Drawing.Size(164, 33)
        Me.ReadButton.TabIndex = 4
        Me.ReadButton.Text = "Leer archivo"
        Me.ReadButton.UseVisualStyleBackColor = False
        '
        'ResultLabel
        '
        Me.ResultLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ResultLabel.Location = New System.Drawing.Point(17, 649)
        Me.ResultLabel.Name = "lblResultado"
        Me.ResultLabel.Size = New System.Drawing.Size(728, 60)
        Me.ResultLabel.TabIndex = 8
        Me.ResultLabel.Text = ""
        Me.ResultLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChangesGrid
        '
        Me.ChangesGrid.AllowUserToAddRows = False
        Me.ChangesGrid.AllowUserToDeleteRows = False
        Me.ChangesGrid.AllowUserToResizeColumns = False
        Me.ChangesGrid.AllowUserToResizeRows = False
        Me.ChangesGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ChangesGrid.BackgroundColor = System.Drawing.Color.White
        Me.ChangesGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ChangesGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.ChangesGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ChangesGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StatusColumn, Me.IsbnColumn, Me.CodeColumn, Me.NameColumn, Me.CurrentPriceColumn, Me.NewPriceColumn, Me.TypeColumn})
        Me.ChangesGrid.EnableHeadersVisualStyles = False
        Me.ChangesGrid.GridColor = System.Drawing.Color.WhiteSmoke
        Me.ChangesGrid.Location = New System.Drawing.Point(17, 176)
        Me.ChangesGrid.Name = "dgvCambios"
        Me.ChangesGrid.ReadOnly = True
        Me.ChangesGrid.RowHeadersVisible = False
        Me.ChangesGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ChangesGrid.Size = New System.Drawing.Size(1248, 444)
        Me.ChangesGrid.TabIndex = 5
        '
        'StatusColumn
        '
        Me.StatusColumn.FillWeight = 1.0!
        Me.StatusColumn.HeaderText = "Estado"
        Me.StatusColumn.Name = "colEstado"
        Me.StatusColumn.ReadOnly = True
        '
        'IsbnColumn
        '
        Me.IsbnColumn.FillWeight = 1.0!
        Me.IsbnColumn.HeaderText = "ISBN"
        Me.IsbnColumn.Name = "colIsbn"
        Me.IsbnColumn.ReadOnly = True
        '
        'CodeColumn
        '
        Me.CodeColumn.FillWeight = 1.0!
        Me.CodeColumn.HeaderText = "Código"
        Me.CodeColumn.Name = "colCodigo"
        Me.CodeColumn.ReadOnly = True
        '
        'NameColumn
        '
        Me.NameColumn.FillWeight = 1.0!
        Me.NameColumn.HeaderText = "Nombre"
        Me.NameColumn.Name = "colNombre"
        Me.NameColumn.ReadOnly = True
        '
        'CurrentPriceColumn
        '
        Me.CurrentPriceColumn.FillWeight = 1.0!
        Me.CurrentPriceColumn.HeaderText = "Precio actual"
        Me.CurrentPriceColumn.Name = "colPrecioActual"
        Me.CurrentPriceColumn.ReadOnly = True
        '
        'NewPriceColumn
        '
        Me.NewPriceColumn.FillWeight = 1.0!
        Me.NewPriceColumn.HeaderText = "Precio nuevo"
        Me.NewPriceColumn.Name = "colPrecioNuevo"
        Me.NewPriceColumn.ReadOnly = True
        '
        'TypeColumn
        '
        Me.TypeColumn.FillWeight = 1.0!
        Me.TypeColumn.HeaderText = "Tipo"
        Me.TypeColumn.Name = "colTipo"
        Me.TypeColumn.ReadOnly = True
        '
        'SummaryLabel
        '
        Me.SummaryLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.SummaryLabel.Location = New System.Drawing.Point(805, 647)
        Me.SummaryLabel.Name = "lblResumen"
        Me.SummaryLabel.Size = New System.Drawing.Size(280, 56)
        Me.SummaryLabel.TabIndex = 9
        Me.SummaryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ApplyButton
        '
        Me.ApplyButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ApplyButton.Enabled = False
        Me.ApplyButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ApplyButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ApplyButton.Image = CType(resources.GetObject("btnAplicar.Image"), System.Drawing.Image)
        Me.ApplyButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ApplyButton.Location = New System.Drawing.Point(94, 70)
        Me.ApplyButton.Name = "btnAplicar"
        Me.ApplyButton.Size = New System.Drawing.Size(45, 36)
        Me.ApplyButton.TabIndex = 1
        Me.ApplyButton.Text = "&Aplicar"
        Me.ApplyButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ApplyButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CloseButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CloseButton.Image = CType(resources.GetObject("btnCerrar.Image"), System.Drawing.Image)
        Me.CloseButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CloseButton.Location = New System.Drawing.Point(1092, 646)
        Me.CloseButton.Name = "btnCerrar"
        Me.CloseButton.Size = New System.Drawing.Size(173, 56)
        Me.CloseButton.TabIndex = 10
        Me.CloseButton.Text = "&Cerrar"
        Me.CloseButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'PanelCabecera
        '
        Me.PanelCabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.PanelCabecera.Controls.Add(Me.SeparatorPanel)
        Me.PanelCabecera.Controls.Add(Me.BrandButton)
        Me.PanelCabecera.Controls.Add(Me.TitleLabel)
        Me.PanelCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PanelCabecera.Name = "pnlCabecera"
        Me.PanelCabecera.Size = New System.Drawing.Size(1288, 60)
        Me.PanelCabecera.TabIndex = 0
        '
        'BrandButton
        '
        Me.BrandButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BrandButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BrandButton.Location = New System.Drawing.Point(4, 6)
        Me.BrandButton.Name = "btnMarca"
        Me.BrandButton.Size = New System.Drawing.Size(46, 48)
        Me.BrandButton.TabIndex = 0
        Me.BrandButton.UseVisualStyleBackColor = False
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.TitleLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TitleLabel.Location = New System.Drawing.Point(1059, 18)
        Me.TitleLabel.Name = "lblTitulo"
        Me.TitleLabel.Size = New System.Drawing.Size(216, 29)
        Me.TitleLabel.TabIndex = 6
        Me.TitleLabel.Text = "Importar Campre"
        '
        'SeparatorPanel
        '
        Me.SeparatorPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SeparatorPanel.Location = New System.Drawing.Point(0, 60)
        Me.SeparatorPanel.Name = "fr_SeparacionH1"
        Me.SeparatorPanel.Size = New System.Drawing.Size(1288, 2)
        Me.SeparatorPanel.TabIndex = 1
        '
        'frmImportarCampre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(1314, 747)
        Me.Controls.Add(Me.PanelFondo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportarCampre"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Campre - Actualizar precios desde Excel"
        Me.PanelFondo.ResumeLayout(False)
        Me.PanelFondo.PerformLayout()
        CType(Me.ChangesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCabecera.ResumeLayout(False)
        Me.PanelCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelFondo As Panel
    Friend WithEvents PanelCabecera As Panel
    Friend WithEvents BrandButton As Button
    Friend WithEvents TitleLabel As Label
    Friend WithEvents PathLabel As Label
    Friend WithEvents PathTextBox As TextBox
    Friend WithEvents SelectButton As Button
    Friend WithEvents ReadButton As Button
    Friend WithEvents ChangesGrid As DataGridView
    Friend WithEvents StatusColumn As DataGridViewTextBoxColumn
    Friend WithEvents IsbnColumn As DataGridViewTextBoxColumn
    Friend WithEvents CodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents NameColumn As DataGridViewTextBoxColumn
    Friend WithEvents CurrentPriceColumn As DataGridViewTextBoxColumn
    Friend WithEvents NewPriceColumn As DataGridViewTextBoxColumn
    Friend WithEvents TypeColumn As DataGridViewTextBoxColumn
    Friend WithEvents ResultLabel As Label
    Friend WithEvents SummaryLabel As Label
    Friend WithEvents ApplyButton As Button
    Friend WithEvents CloseButton As Button
    Friend WithEvents SeparatorPanel As Panel
End Class
