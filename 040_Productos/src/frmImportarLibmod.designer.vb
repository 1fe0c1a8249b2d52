<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportarLibmod
    Inherits System.Windows.Forms.Form

    'Descartar invalidar en el formulario para limpiar la lista de componentes.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportarLibmod))
        Me.BackgroundPanel = New System.Windows.Forms.Panel()
        Me.PathLabel = New System.Windows.Forms.Label()
        Me.PathTextBox = New System.Windows.Forms.TextBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.ReadButton = New System.Windows.Forms.Button()
        Me.ResultLabel = New System.Windows.Forms.Label()
        Me.NoticesGrid = New System.Windows.Forms.DataGridView()
        Me.StatusColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsbnColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SummaryLabel = New System.Windows.Forms.Label()
        Me.CloseButton = New System.Windows.Forms.Button()
        Me.HeaderPanel = New System.Windows.Forms.Panel()
        Me.BrandButton = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.BackgroundPanel.SuspendLayout()
        CType(Me.NoticesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackgroundPanel
        '
        Me.BackgroundPanel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BackgroundPanel.Controls.Add(Me.PathLabel)
        Me.BackgroundPanel.Controls.Add(Me.PathTextBox)
        Me.BackgroundPanel.Controls.Add(Me.BrowseButton)
        Me.BackgroundPanel.Controls.Add(Me.ReadButton)
        Me.BackgroundPanel.Controls.Add(Me.ResultLabel)
        Me.BackgroundPanel.Controls.Add(Me.NoticesGrid)
        Me.BackgroundPanel.Controls.Add(Me.SummaryLabel)
        Me.BackgroundPanel.Controls.Add(Me.CloseButton)
        Me.BackgroundPanel.Controls.Add(Me.HeaderPanel)
        Me.BackgroundPanel.Location = New System.Drawing.Point(6, 5)
        Me.BackgroundPanel.Name = "pnlFondo"
        Me.BackgroundPanel.Size = New System.Drawing.Size(780, 586)
        Me.BackgroundPanel.TabIndex = 1
        '
        'PathLabel
        '
        Me.PathLabel.AutoSize = True
        Me.PathLabel.Font = New System.Drawing.Font("ARIAL NARROW", 13.0!)
        Me.PathLabel.Location = New System.Drawing.Point(22, 92)
        Me.PathLabel.Name = "lblRuta"
        Me.PathLabel.Size = New System.Drawing.Size(39, 23)
        Me.PathLabel.TabIndex = 1
        Me.PathLabel.Text = "Fichero"
        '
        'PathTextBox
        '
        Me.PathTextBox.Font = New System.Drawing.Font("ARIAL NARROW", 13.0!)
        Me.PathTextBox.Location = New System.Drawing.Point(24, 117)
        Me.PathTextBox.Name = "txtRuta"
        Me.PathTextBox.Size = New System.Drawing.Size(626, 30)
        Me.PathTextBox.TabIndex = 2
        '
        'BrowseButton
        '
        Me.BrowseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BrowseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BrowseButton.Font = New System.Drawing.Font("ARIAL NARROW", 13.0!)
        Me.BrowseButton.Location = New System.Drawing.Point(656, 117)
        Me.BrowseButton.Name = "btnSeleccionar"
        Me.BrowseButton.Size = New System.Drawing.Size(85, 30)
        Me.BrowseButton.TabIndex = 3
        Me.BrowseButton.Text = "Ver"
        Me.BrowseButton.UseVisualStyleBackColor = False
        '
        'ReadButton
        '
        Me.ReadButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ReadButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ReadButton.Font = New System.Drawing.Font("ARIAL NARROW", 13.0!)
        Me.ReadButton.Location = New System.Drawing.Point(585, 526)
        Me.ReadButton.Name = "btnLeer"
        Me.ReadButton.Size = New System.Drawing.Size(156, 51)
        Me.ReadButton.TabIndex = 7
        Me.ReadButton.Text = "Leer"
        Me.ReadButton.UseVisualStyleBackColor = False
        '
        'ResultLabel
        '
        Me.ResultLabel.Font = New System.Drawing.Font("ARIAL NARROW", 13.0!, System.Drawing.FontStyle.Bold)
        Me.ResultLabel.Location = New System.Drawing.Point(584, 489)
        Me.ResultLabel.Name = "lblResultado"
        Me.ResultLabel.Size = New System.Drawing.Size(156, 24)
        Me.ResultLabel.TabIndex = 5
        Me.ResultLabel.Text = "Resultado"
        Me.ResultLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NoticesGrid
        '
        Me.NoticesGrid.AllowUserToAddRows = False
        Me.NoticesGrid.AllowUserToDeleteRows = False
        Me.NoticesGrid.AllowUserToResizeColumns = False
        Me.NoticesGrid.AllowUserToResizeRows = False
        Me.NoticesGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.NoticesGrid.BackgroundColor = System.Drawing.Color.White
        Me.NoticesGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ARIAL NARROW", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NoticesGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.NoticesGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.NoticesGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StatusColumn, Me.IsbnColumn, Me.DateColumn, Me.CodeColumn, Me.NameColumn})
        Me.NoticesGrid.EnableHeadersVisualStyles = False
        Me.NoticesGrid.GridColor = System.Drawing.Color.WhiteSmoke
        Me.NoticesGrid.Location = New System.Drawing.Point(24, 152)
        Me.NoticesGrid.Name = "dgvAvisos"
        Me.NoticesGrid.ReadOnly = True
        Me.NoticesGrid.RowHeadersVisible = False
        Me.NoticesGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.NoticesGrid.Size = New System.Drawing.Size(717, 330)
        Me.NoticesGrid.TabIndex = 6
        '
        'StatusColumn
        '
        Me.StatusColumn.FillWeight = 181.0!
        Me.StatusColumn.HeaderText = "ESTADO"
        Me.StatusColumn.Name = "colEstado"
        Me.StatusColumn.ReadOnly = True
        '
        'IsbnColumn
        '
        Me.IsbnColumn.FillWeight = 130.0!
        Me.IsbnColumn.HeaderText = "ISBN"
        Me.IsbnColumn.Name = "colIsbn"
        Me.IsbnColumn.ReadOnly = True
        '
        'DateColumn
        '
        Me.DateColumn.FillWeight = 116.0!
        Me.DateColumn.HeaderText = "FECHA"
        Me.DateColumn.Name = "colFecha"
        Me.DateColumn.ReadOnly = True
        '
        'CodeColumn
        '
        Me.CodeColumn.FillWeight = 117.0!
        Me.CodeColumn.HeaderText = "CÓDIGO"
        Me.CodeColumn.Name = "colCodigo"
        Me.CodeColumn.ReadOnly = True
        '
        'NameColumn
        '
        Me.NameColumn.FillWeight = 119.0!
        Me.NameColumn.HeaderText = "NOMBRE"
        Me.NameColumn.Name = "colNombre"
        Me.NameColumn.ReadOnly = True
        '
        'SummaryLabel
        '
        Me.SummaryLabel.Font = New System.Drawing.Font("ARIAL NARROW", 9.0!)
        Me.SummaryLabel.Location = New System.Drawing.Point(22, 489)
        Me.SummaryLabel.Name = "lblResumen"
        Me.SummaryLabel.Size = New System.Drawing.Size(554, 88)
        Me.SummaryLabel.TabIndex = 4
        Me.SummaryLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(101, Byte), Integer))
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CloseButton.Font = New System.Drawing.Font("ARIAL NARROW", 13.0!)
        Me.CloseButton.Image = CType(resources.GetObject("btnCerrar.Image"), System.Drawing.Image)
        Me.CloseButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CloseButton.Location = New System.Drawing.Point(592, 10)
        Me.CloseButton.Name = "btnCerrar"
        Me.CloseButton.Size = New System.Drawing.Size(149, 50)
        Me.CloseButton.TabIndex = 3
        Me.CloseButton.Text = "    Cerrar"
        Me.CloseButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CloseButton.UseVisualStyleBackColor = False
        '
        'HeaderPanel
        '
        Me.HeaderPanel.BackColor = System.Drawing.SystemColors.ControlText
        Me.HeaderPanel.Controls.Add(Me.BrandButton)
        Me.HeaderPanel.Controls.Add(Me.TitleLabel)
        Me.HeaderPanel.Location = New System.Drawing.Point(4, 19)
        Me.HeaderPanel.Name = "pnlCabecera"
        Me.HeaderPanel.Size = New System.Drawing.Size(769, 64)
        Me.HeaderPanel.TabIndex = 2
        '
        'BrandButton
        '
        Me.BrandButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BrandButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BrandButton.Font = New System.Drawing.Font("ARIAL NARROW", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BrandButton.Location = New System.Drawing.Point(18, 17)
        Me.BrandButton.Name = "btnMarca"
        Me.BrandButton.Size = New System.Drawing.Size(97, 29)
        Me.BrandButton.TabIndex = 3
        Me.BrandButton.UseVisualStyleBackColor = False
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("ARIAL NARROW", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TitleLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TitleLabel.Location = New System.Drawing.Point(131, 21)
        Me.TitleLabel.Name = "lblTitulo"
        Me.TitleLabel.Size = New System.Drawing.Size(98, 22)
        Me.TitleLabel.TabIndex = 2
        Me.TitleLabel.Text = "Importar Libmod"
        '
        'frmImportarLibmod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(792, 595)
        Me.Controls.Add(Me.BackgroundPanel)
        Me.Font = New System.Drawing.Font("ARIAL NARROW", 13.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportarLibmod"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar Libmod"
        Me.BackgroundPanel.ResumeLayout(False)
        Me.BackgroundPanel.PerformLayout()
        CType(Me.NoticesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PathLabel As Label
    Friend WithEvents PathTextBox As TextBox
    Friend WithEvents BrowseButton As Button
    Friend WithEvents ReadButton As Button
    Friend WithEvents NoticesGrid As DataGridView
    Friend WithEvents StatusColumn As DataGridViewTextBoxColumn
    Friend WithEvents IsbnColumn As DataGridViewTextBoxColumn
    Friend WithEvents DateColumn As DataGridViewTextBoxColumn
    Friend WithEvents CodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents NameColumn As DataGridViewTextBoxColumn
    Friend WithEvents ResultLabel As Label
    Friend WithEvents SummaryLabel As Label
    Friend WithEvents CloseButton As Button
    Friend WithEvents BackgroundPanel As Panel
    Friend WithEvents HeaderPanel As Panel
    Friend WithEvents BrandButton As Button
    Friend WithEvents TitleLabel As Label
End Class
