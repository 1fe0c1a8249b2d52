<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportarSinli
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportarSinli))
        Me.FondoPanel = New System.Windows.Forms.Panel()
        Me.RutaLabel = New System.Windows.Forms.Label()
        Me.RutaTextBox = New System.Windows.Forms.TextBox()
        Me.SeleccionarButton = New System.Windows.Forms.Button()
        Me.LeerButton = New System.Windows.Forms.Button()
        Me.ProveedorLabel = New System.Windows.Forms.Label()
        Me.ProveedorComboBox = New System.Windows.Forms.ComboBox()
        Me.SeccionLabel = New System.Windows.Forms.Label()
        Me.SeccionComboBox = New System.Windows.Forms.ComboBox()
        Me.ResultadoLabel = New System.Windows.Forms.Label()
        Me.LibrosGrid = New System.Windows.Forms.DataGridView()
        Me.EstadoColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsbnColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EanColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TituloColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AutoresColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EditorialColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PvpColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IvaColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResumenLabel = New System.Windows.Forms.Label()
        Me.ImportarButton = New System.Windows.Forms.Button()
        Me.CerrarButton = New System.Windows.Forms.Button()
        Me.CabeceraPanel = New System.Windows.Forms.Panel()
        Me.MarcaButton = New System.Windows.Forms.Button()
        Me.TituloLabel = New System.Windows.Forms.Label()
        Me.SeparacionPanel = New System.Windows.Forms.Panel()
        Me.FondoPanel.SuspendLayout()
        CType(Me.LibrosGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CabeceraPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FondoPanel
        '
        Me.FondoPanel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.FondoPanel.Controls.Add(Me.RutaLabel)
        Me.FondoPanel.Controls.Add(Me.RutaTextBox)
        Me.FondoPanel.Controls.Add(Me.SeleccionarButton)
        Me.FondoPanel.Controls.Add(Me.LeerButton)
        Me.FondoPanel.Controls.Add(Me.ProveedorLabel)
        Me.FondoPanel.Controls.Add(Me.ProveedorComboBox)
        Me.FondoPanel.Controls.Add(Me.SeccionLabel)
        Me.FondoPanel.Controls.Add(Me.SeccionComboBox)
        Me.FondoPanel.Controls.Add(Me.ResultadoLabel)
        Me.FondoPanel.Controls.Add(Me.LibrosGrid)
        Me.FondoPanel.Controls.Add(Me.ResumenLabel)
        Me.FondoPanel.Controls.Add(Me.ImportarButton)
        Me.FondoPanel.Controls.Add(Me.CerrarButton)
        Me.FondoPanel.Controls.Add(Me.CabeceraPanel)
        Me.FondoPanel.Location = New System.Drawing.Point(414, 208)
        Me.FondoPanel.Name = "pnlFondo"
        Me.FondoPanel.Size = New System.Drawing.Size(1090, 671)
        Me.FondoPanel.TabIndex = 0
        '
        'RutaLabel
        '
        Me.RutaLabel.AutoSize = True
        Me.RutaLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.RutaLabel.Location = New System.Drawing.Point(22, 123)
        Me.RutaLabel.Name = "lblRuta"
        Me.RutaLabel.Size = New System.Drawing.Size(227, 20)
        Me.RutaLabel.TabIndex = 17
        Me.RutaLabel.Text = "Fichero ObraRex (txt/xml):"
        '
        'RutaTextBox
        '
        Me.RutaTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.RutaTextBox.Location = New System.Drawing.Point(255, 118)
        Me.RutaTextBox.Name = "txtRuta"
        Me.RutaTextBox.Size = New System.Drawing.Size(532, 26)
        Me.RutaTextBox.TabIndex = 18
        '
        'SeleccionarButton
        '
        Me.SeleccionarButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.SeleccionarButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SeleccionarButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.SeleccionarButton.Location = New System.Drawing.Point(795, 115)
        Me.SeleccionarButton.Name = "btnSeleccionar"
        Me.SeleccionarButton.Size = New System.Drawing.Size(186, 33)
        Me.SeleccionarButton.TabIndex = 16
        Me.SeleccionarButton.Text = "Seleccionar"
        Me.SeleccionarButton.UseVisualStyleBackColor = False
        '
        'LeerButton
        '
        Me.LeerButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.LeerButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LeerButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LeerButton.Location = New System.Drawing.Point(359, 165)
        Me.LeerButton.Name = "btnLeer"
        Me.LeerButton.Size = New System.Drawing.Size(186, 33)
        Me.LeerButton.TabIndex = 15
        Me.LeerButton.Text = "Leer catálogo"
        Me.LeerButton.UseVisualStyleBackColor = False
        '
        'ProveedorLabel
        '
        Me.ProveedorLabel.AutoSize = True
        Me.ProveedorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ProveedorLabel.Location = New System.Drawing.Point(99, 64)
        Me.ProveedorLabel.Name = "lblProveedor"
        Me.ProveedorLabel.Size = New System.Drawing.Size(150, 20)
        Me.ProveedorLabel.TabIndex = 11
        Me.ProveedorLabel.Text = "Asignar proveedor:"
        '
        'ProveedorComboBox
        '
        Me.ProveedorComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ProveedorComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ProveedorComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ProveedorComboBox.FormattingEnabled = True
        Me.ProveedorComboBox.Location = New System.Drawing.Point(255, 59)
        Me.ProveedorComboBox.Name = "cboProveedor"
        Me.ProveedorComboBox.Size = New System.Drawing.Size(529, 28)
        Me.ProveedorComboBox.TabIndex = 12
        '
        'SeccionLabel
        '
        Me.SeccionLabel.AutoSize = True
        Me.SeccionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.SeccionLabel.Location = New System.Drawing.Point(112, 92)
        Me.SeccionLabel.Name = "lblSeccion"
        Me.SeccionLabel.Size = New System.Drawing.Size(137, 20)
        Me.SeccionLabel.TabIndex = 13
        Me.SeccionLabel.Text = "Asignar sección:"
        '
        'SeccionComboBox
        '
        Me.SeccionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SeccionComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SeccionComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.SeccionComboBox.FormattingEnabled = True
        Me.SeccionComboBox.Location = New System.Drawing.Point(255, 87)
        Me.SeccionComboBox.Name = "cboSeccion"
        Me.SeccionComboBox.Size = New System.Drawing.Size(529, 28)
        Me.SeccionComboBox.TabIndex = 14
        '
        'ResultadoLabel
        '
        Me.ResultadoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ResultadoLabel.Location = New System.Drawing.Point(681, 465)
        Me.ResultadoLabel.Name = "lblResultado"
        Me.ResultadoLabel.Size = New System.Drawing.Size(371, 17)
        Me.ResultadoLabel.TabIndex = 2
        Me.ResultadoLabel.Text = "Resumen"
        Me.ResultadoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LibrosGrid
        '
        Me.LibrosGrid.AllowUserToAddRows = False
        Me.LibrosGrid.AllowUserToDeleteRows = False
        Me.LibrosGrid.AllowUserToResizeColumns = False
        Me.LibrosGrid.AllowUserToResizeRows = False
        Me.LibrosGrid.BackgroundColor = System.Drawing.Color.White
        Me.LibrosGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LibrosGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.LibrosGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LibrosGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EstadoColumn, Me.IsbnColumn, Me.EanColumn, Me.TituloColumn, Me.AutoresColumn, Me.EditorialColumn, Me.PvpColumn, Me.IvaColumn})
        Me.LibrosGrid.EnableHeadersVisualStyles = False
        Me.LibrosGrid.GridColor = System.Drawing.Color.WhiteSmoke
        Me.LibrosGrid.Location = New System.Drawing.Point(24, 192)
        Me.LibrosGrid.MultiSelect = False
        Me.LibrosGrid.Name = "dgvLibros"
        Me.LibrosGrid.ReadOnly = True
        Me.LibrosGrid.RowHeadersVisible = False
        Me.LibrosGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LibrosGrid.Size = New System.Drawing.Size(1025, 267)
        Me.LibrosGrid.TabIndex = 1
        '
        'EstadoColumn
        '
        Me.EstadoColumn.HeaderText = "Estado"
        Me.EstadoColumn.Name = "colEstado"
        Me.EstadoColumn.ReadOnly = True
        Me.EstadoColumn.Width = 280
        '
        'IsbnColumn
        '
        Me.IsbnColumn.HeaderText = "ISBN"
        Me.IsbnColumn.Name = "colIsbn"
        Me.IsbnColumn.ReadOnly = True
        '
        'EanColumn
        '
        Me.EanColumn.HeaderText = "EAN"
        Me.EanColumn.Name = "colEan"
        Me.EanColumn.ReadOnly = True
        '
        'TituloColumn
        '
        Me.TituloColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.TituloColumn.HeaderText = "Título"
        Me.TituloColumn.Name = "colTitulo"
        Me.TituloColumn.ReadOnly = True
        '
        'AutoresColumn
        '
        Me.AutoresColumn.HeaderText = "Autor(es)"
        Me.AutoresColumn.Name = "colAutores"
        Me.AutoresColumn.ReadOnly = True
        Me.AutoresColumn.Width = 200
        '
        'EditorialColumn
        '
        Me.EditorialColumn.HeaderText = "Editorial"
        Me.EditorialColumn.Name = "colEditorial"
        Me.EditorialColumn.ReadOnly = True
        Me.EditorialColumn.Width = 150
        '
        'PvpColumn
        '
        Me.PvpColumn.HeaderText = "PVP"
        Me.PvpColumn.Name = "colPvp"
        Me.PvpColumn.ReadOnly = True
        Me.PvpColumn.Width = 70
        '
        'IvaColumn
        '
        Me.IvaColumn.HeaderText = "IVA"
        Me.IvaColumn.Name = "colIva"
        Me.IvaColumn.ReadOnly = True
        Me.IvaColumn.Width = 40
        '
        'ResumenLabel
        '
        Me.ResumenLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.ResumenLabel.Location = New System.Drawing.Point(217, 544)
        Me.ResumenLabel.Name = "lblResumen"
        Me.ResumenLabel.Size = New System.Drawing.Size(835, 72)
        Me.ResumenLabel.TabIndex = 10
        Me.ResumenLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImportarButton
        '
        Me.ImportarButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ImportarButton.Enabled = False
        Me.ImportarButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImportarButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ImportarButton.Image = CType(resources.GetObject("btnImportar.Image"), System.Drawing.Image)
        Me.ImportarButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ImportarButton.Location = New System.Drawing.Point(680, 633)
        Me.ImportarButton.Name = "btnImportar"
        Me.ImportarButton.Size = New System.Drawing.Size(186, 33)
        Me.ImportarButton.TabIndex = 8
        Me.ImportarButton.Text = "Importar"
        Me.ImportarButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ImportarButton.UseVisualStyleBackColor = False
        '
        'CerrarButton
        '
        Me.CerrarButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.CerrarButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CerrarButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CerrarButton.Image = CType(resources.GetObject("btnCerrar.Image"), System.Drawing.Image)
        Me.CerrarButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CerrarButton.Location = New System.Drawing.Point(884, 633)
        Me.CerrarButton.Name = "btnCerrar"
        Me.CerrarButton.Size = New System.Drawing.Size(186, 33)
        Me.CerrarButton.TabIndex = 9
        Me.CerrarButton.Text = "Cerrar"
        Me.CerrarButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CerrarButton.UseVisualStyleBackColor = False
        '
        'CabeceraPanel
        '
        Me.CabeceraPanel.BackColor = System.Drawing.SystemColors.ControlText
        Me.CabeceraPanel.Controls.Add(Me.SeparacionPanel)
        Me.CabeceraPanel.Controls.Add(Me.MarcaButton)
        Me.CabeceraPanel.Controls.Add(Me.TituloLabel)
        Me.CabeceraPanel.Location = New System.Drawing.Point(0, 0)
        Me.CabeceraPanel.Name = "pnlCabecera"
        Me.CabeceraPanel.Size = New System.Drawing.Size(1090, 56)
        Me.CabeceraPanel.TabIndex = 3
        '
        'MarcaButton
        '
        Me.MarcaButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MarcaButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MarcaButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular)
        Me.MarcaButton.Location = New System.Drawing.Point(24, 11)
        Me.MarcaButton.Name = "btnMarca"
        Me.MarcaButton.Size = New System.Drawing.Size(222, 34)
        Me.MarcaButton.TabIndex = 2
        Me.MarcaButton.UseVisualStyleBackColor = True
        '
        'TituloLabel
        '
        Me.TituloLabel.AutoSize = True
        Me.TituloLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold)
        Me.TituloLabel.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TituloLabel.Location = New System.Drawing.Point(21, 14)
        Me.TituloLabel.Name = "lblTitulo"
        Me.TituloLabel.Size = New System.Drawing.Size(374, 25)
        Me.TituloLabel.TabIndex = 0
        Me.TituloLabel.Text = "Cysafen Importar libros Sinli"
        '
        'SeparacionPanel
        '
        Me.SeparacionPanel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SeparacionPanel.Location = New System.Drawing.Point(0, 55)
        Me.SeparacionPanel.Name = "fr_SeparacionH1"
        Me.SeparacionPanel.Size = New System.Drawing.Size(1090, 1)
        Me.SeparacionPanel.TabIndex = 3
        '
        'frmImportarSinli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1924, 1152)
        Me.Controls.Add(Me.FondoPanel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportarSinli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importar libros Sinli"
        Me.FondoPanel.ResumeLayout(False)
        Me.FondoPanel.PerformLayout()
        CType(Me.LibrosGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CabeceraPanel.ResumeLayout(False)
        Me.CabeceraPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RutaLabel As Label
    Friend WithEvents RutaTextBox As TextBox
    Friend WithEvents SeleccionarButton As Button
    Friend WithEvents LeerButton As Button
    Friend WithEvents ProveedorLabel As Label
    Friend WithEvents ProveedorComboBox As ComboBox
    Friend WithEvents SeccionLabel As Label
    Friend WithEvents SeccionComboBox As ComboBox
    Friend WithEvents LibrosGrid As DataGridView
    Friend WithEvents EstadoColumn As DataGridViewTextBoxColumn
    Friend WithEvents IsbnColumn As DataGridViewTextBoxColumn
    Friend WithEvents EanColumn As DataGridViewTextBoxColumn
    Friend WithEvents TituloColumn As DataGridViewTextBoxColumn
    Friend WithEvents AutoresColumn As DataGridViewTextBoxColumn
    Friend WithEvents EditorialColumn As DataGridViewTextBoxColumn
    Friend WithEvents PvpColumn As DataGridViewTextBoxColumn
    Friend WithEvents IvaColumn As DataGridViewTextBoxColumn
    Friend WithEvents ResultadoLabel As Label
    Friend WithEvents ResumenLabel As Label
    Friend WithEvents ImportarButton As Button
    Friend WithEvents CerrarButton As Button
    Friend WithEvents FondoPanel As Panel
    Friend WithEvents CabeceraPanel As Panel
    Friend WithEvents MarcaButton As Button
    Friend WithEvents TituloLabel As Label
    Friend WithEvents SeparacionPanel As Panel
End Class
