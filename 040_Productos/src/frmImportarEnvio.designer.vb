<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportarEnvio
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportarEnvio))
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.PathLabel = New System.Windows.Forms.Label()
        Me.PathTextBox = New System.Windows.Forms.TextBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.ReadButton = New System.Windows.Forms.Button()
        Me.ResultLabel = New System.Windows.Forms.Label()
        Me.ShipmentGrid = New System.Windows.Forms.DataGridView()
        Me.StatusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsbnColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QuantityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StockColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryLabel = New System.Windows.Forms.Label()
        Me.ImportButton = New System.Windows.Forms.Button()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.FooterPanel = New System.Windows.Forms.Panel()
        Me.FooterButton = New System.Windows.Forms.Button()
        Me.FooterLabel = New System.Windows.Forms.Label()
        Me.SeparatorPanel = New System.Windows.Forms.Panel()
        Me.MainPanel.SuspendLayout()
        CType(Me.ShipmentGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.MainPanel.Controls.Add(Me.PathLabel)
        Me.MainPanel.Controls.Add(Me.PathTextBox)
        Me.MainPanel.Controls.Add(Me.BrowseButton)
        Me.MainPanel.Controls.Add(Me.ReadButton)
        Me.MainPanel.Controls.Add(Me.ResultLabel)
        Me.MainPanel.Controls.Add(Me.ShipmentGrid)
        Me.MainPanel.Controls.Add(Me.SummaryLabel)
        Me.MainPanel.Controls.Add(Me.ImportButton)
        Me.MainPanel.Controls.Add(Me.CloseButton)
        Me.MainPanel.Controls.Add(Me.FooterPanel)
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "pnlFondo"
        Me.MainPanel.Size = New System.Drawing.Size(968, 381)
        Me.MainPanel.TabIndex = 6
        '
        'PathLabel
        '
        Me.PathLabel.AutoSize = True
        Me.PathLabel.Font = New System.Drawing.Font("Calibri", 14.0!)
        Me.PathLabel.Location = New System.Drawing.Point(65, 68)
        Me.PathLabel.Name = "lblRuta"
        Me.PathLabel.Size = New System.Drawing.Size(62, 23)
        Me.PathLabel.TabIndex = 1
        Me.PathLabel.Text = "Archivo"
        '
        'PathTextBox
        '
        Me.PathTextBox.Font = New System.Drawing.Font("Calibri", 14.0!)
        Me.PathTextBox.Location = New System.Drawing.Point(133, 65)
        Me.PathTextBox.Name = "txtRuta"
        Me.PathTextBox.Size = New System.Drawing.Size(704, 29)
        Me.PathTextBox.TabIndex = 2
        '
        'BrowseButton
        '
        Me.BrowseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(34, Byte), Integer))
        Me.BrowseButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BrowseButton.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.BrowseButton.Location = New System.Drawing.Point(843, 65)
        Me.BrowseButton.Name = "btnSeleccionar"
        Me.BrowseButton.Size = New System.Drawing.Size(110, 29)
        Me.BrowseButton.TabIndex = 3
        Me.BrowseButton.Text = "Seleccionar"
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'ReadButton
        '
        Me.ReadButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(34, Byte), Integer))
        Me.ReadButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ReadButton.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.ReadButton.Location = New System.Drawing.Point(968, 65)
        Me.ReadButton.Name = "btnLeer"
        Me.ReadButton.Size = New System.Drawing.Size(110, 29)
        Me.ReadButton.TabIndex = 4
        Me.ReadButton.Text = "Leer"
        Me.ReadButton.UseVisualStyleBackColor = False
        '
        'ResultLabel
        '
        Me.ResultLabel.Font = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Bold)
        Me.ResultLabel.Location = New System.Drawing.Point(730, 306)
        Me.ResultLabel.Name = "lblResultado"
        Me.ResultLabel.Size = New System.Drawing.Size(228, 27)
        Me.ResultLabel.TabIndex = 8
        Me.ResultLabel.Text = "Resultado"
        Me.ResultLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ShipmentGrid
        '
        Me.ShipmentGrid.AllowUserToAddRows = False
        Me.ShipmentGrid.AllowUserToDeleteRows = False
        Me.ShipmentGrid.AllowUserToResizeColumns = False
        Me.ShipmentGrid.AllowUserToResizeRows = False
        Me.ShipmentGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ShipmentGrid.BackgroundColor = System.Drawing.Color.White
        Me.ShipmentGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Calibri", 12.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ShipmentGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.ShipmentGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ShipmentGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StatusColumn, Me.IsbnColumn, Me.CodeColumn, Me.NameColumn, Me.QuantityColumn, Me.StockColumn, Me.TypeColumn})
        Me.ShipmentGrid.EnableHeadersVisualStyles = False
        Me.ShipmentGrid.GridColor = System.Drawing.Color.WhiteSmoke
        Me.ShipmentGrid.Location = New System.Drawing.Point(11, 107)
        Me.ShipmentGrid.Name = "dgvEnvio"
        Me.ShipmentGrid.ReadOnly = True
        Me.ShipmentGrid.RowHeadersVisible = False
        Me.ShipmentGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ShipmentGrid.Size = New System.Drawing.Size(947, 194)
        Me.ShipmentGrid.TabIndex = 5
        '
        'StatusColumn
        '
        Me.StatusColumn.FillWeight = 70.0!
        Me.StatusColumn.HeaderText = "Estado"
        Me.StatusColumn.Name = "colEstado"
        Me.StatusColumn.ReadOnly = True
        '
        'IsbnColumn
        '
        Me.IsbnColumn.HeaderText = "Isbn"
        Me.IsbnColumn.Name = "colIsbn"
        Me.IsbnColumn.ReadOnly = True
        '
        'CodeColumn
        '
        Me.CodeColumn.FillWeight = 33.0!
        Me.CodeColumn.HeaderText = "Codigo"
        Me.CodeColumn.Name = "colCodigo"
        Me.CodeColumn.ReadOnly = True
        '
        'NameColumn
        '
        Me.NameColumn.FillWeight = 420.0!
        Me.NameColumn.HeaderText = "Nombre"
        Me.NameColumn.Name = "colNombre"
        Me.NameColumn.ReadOnly = True
        '
        'QuantityColumn
        '
        Me.QuantityColumn.FillWeight = 44.0!
        Me.QuantityColumn.HeaderText = "Cant."
        Me.QuantityColumn.Name = "colCantidad"
        Me.QuantityColumn.ReadOnly = True
        '
        'StockColumn
        '
        Me.StockColumn.FillWeight = 44.0!
        Me.StockColumn.HeaderText = "Stock"
        Me.StockColumn.Name = "colStock"
        Me.StockColumn.ReadOnly = True
        '
        'TypeColumn
        '
        Me.TypeColumn.FillWeight = 43.0!
        Me.TypeColumn.HeaderText = "Tipo"
        Me.TypeColumn.Name = "colTipo"
        Me.TypeColumn.ReadOnly = True
        '
        'SummaryLabel
        '
        Me.SummaryLabel.Font = New System.Drawing.Font("Calibri", 14.0!)
        Me.SummaryLabel.Location = New System.Drawing.Point(12, 306)
        Me.SummaryLabel.Name = "lblResumen"
        Me.SummaryLabel.Size = New System.Drawing.Size(712, 27)
        Me.SummaryLabel.TabIndex = 7
        Me.SummaryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImportButton
        '
        Me.ImportButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(34, Byte), Integer))
        Me.ImportButton.Enabled = False
        Me.ImportButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ImportButton.Font = New System.Drawing.Font("Calibri", 14.0!)
        Me.ImportButton.Image = CType(resources.GetObject("btnImportar.Image"), System.Drawing.Image)
        Me.ImportButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ImportButton.Location = New System.Drawing.Point(581, 337)
        Me.ImportButton.Name = "btnImportar"
        Me.ImportButton.Size = New System.Drawing.Size(168, 34)
        Me.ImportButton.TabIndex = 6
        Me.ImportButton.Text = "Importar"
        Me.ImportButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ImportButton.UseVisualStyleBackColor = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(34, Byte), Integer))
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CloseButton.Font = New System.Drawing.Font("Calibri", 14.0!)
        Me.CloseButton.Image = CType(resources.GetObject("btnCerrar.Image"), System.Drawing.Image)
        Me.CloseButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CloseButton.Location = New System.Drawing.Point(755, 337)
        Me.CloseButton.Name = "btnCerrar"
        Me.CloseButton.Size = New System.Drawing.Size(203, 34)
        Me.CloseButton.TabIndex = 2
        Me.CloseButton.Text = "Cerrar"
        Me.CloseButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'FooterPanel
        '
        Me.FooterPanel.BackColor = System.Drawing.SystemColors.ControlText
        Me.FooterPanel.Controls.Add(Me.SeparatorPanel)
        Me.FooterPanel.Controls.Add(Me.FooterButton)
        Me.FooterPanel.Controls.Add(Me.FooterLabel)
        Me.FooterPanel.Location = New System.Drawing.Point(3, 3)
        Me.FooterPanel.Name = "pnlCabecera"
        Me.FooterPanel.Size = New System.Drawing.Size(962, 28)
        Me.FooterPanel.TabIndex = 1
        '
        'FooterButton
        '
        Me.FooterButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FooterButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.FooterButton.Location = New System.Drawing.Point(0, 0)
        Me.FooterButton.Name = "btnMarca"
        Me.FooterButton.Size = New System.Drawing.Size(185, 28)
        Me.FooterButton.TabIndex = 0
        Me.FooterButton.UseVisualStyleBackColor = False
        '
        'FooterLabel
        '
        Me.FooterLabel.AutoSize = True
        Me.FooterLabel.Font = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Bold)
        Me.FooterLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.FooterLabel.Location = New System.Drawing.Point(191, 3)
        Me.FooterLabel.Name = "lblTitulo"
        Me.FooterLabel.Size = New System.Drawing.Size(163, 24)
        Me.FooterLabel.TabIndex = 0
        Me.FooterLabel.Text = "Importar envío"
        '
        'SeparatorPanel
        '
        Me.SeparatorPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SeparatorPanel.Location = New System.Drawing.Point(188, 0)
        Me.SeparatorPanel.Name = "fr_SeparacionH1"
        Me.SeparatorPanel.Size = New System.Drawing.Size(6, 28)
        Me.SeparatorPanel.TabIndex = 8
        '
        'frmImportarEnvio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(963, 373)
        Me.Controls.Add(Me.MainPanel)
        Me.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportarEnvio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Albaran"
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.ShipmentGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MainPanel As Panel
    Friend WithEvents FooterPanel As Panel
    Friend WithEvents FooterButton As Button
    Friend WithEvents FooterLabel As Label
    Friend WithEvents PathLabel As Label
    Friend WithEvents PathTextBox As TextBox
    Friend WithEvents BrowseButton As Button
    Friend WithEvents ReadButton As Button
    Friend WithEvents ShipmentGrid As DataGridView
    Friend WithEvents StatusColumn As DataGridViewTextBoxColumn
    Friend WithEvents IsbnColumn As DataGridViewTextBoxColumn
    Friend WithEvents CodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents NameColumn As DataGridViewTextBoxColumn
    Friend WithEvents QuantityColumn As DataGridViewTextBoxColumn
    Friend WithEvents StockColumn As DataGridViewTextBoxColumn
    Friend WithEvents TypeColumn As DataGridViewTextBoxColumn
    Friend WithEvents ResultLabel As Label
    Friend WithEvents SummaryLabel As Label
    Friend WithEvents ImportButton As Button
    Friend WithEvents CloseButton As Button
    Friend WithEvents SeparatorPanel As Panel
End Class
