' Declares the form's buttons, grids, grid columns, labels, text boxes and panels as WithEvents
' fields, and handles the form's load and its exit-button click. On load it creates the database
' connection first, then the Utilidades1 object that receives that connection, and only then calls
' PantallaInicial. The order matters because each step uses what the step before it set. On exit
' it reassigns _defaultInstance to the reference held by ProdElaboradoHolder and then closes the
' form.
Imports Utilidades
Partial Class frm_ProdElaborado
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods in this class attach to these controls through Handles clauses. If a
    ''' different control is assigned to one of these fields, Visual Basic moves the handlers from
    ''' the old instance to the new one.
    ''' </summary>
    Friend WithEvents ConfirmButton As System.Windows.Forms.Button
    Friend WithEvents ProductGrid As System.Windows.Forms.DataGridView
    Friend WithEvents DetailGrid As System.Windows.Forms.DataGridView
    Friend WithEvents CodeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HeaderPanel2 As System.Windows.Forms.Panel
    Friend WithEvents StatusLabel3 As System.Windows.Forms.Label
    Friend WithEvents TotalLabel3 As System.Windows.Forms.Label
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents UnitLabel3 As System.Windows.Forms.Label
    Friend WithEvents PriceLabel2 As System.Windows.Forms.Label
    Friend WithEvents StockLabel As System.Windows.Forms.Label
    Friend WithEvents FooterPanel2 As System.Windows.Forms.Panel
    Friend WithEvents CategoryLabel2 As System.Windows.Forms.Label
    Friend WithEvents MaterialsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents SubtotalLabel As System.Windows.Forms.Label
    Friend WithEvents UnitCostColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents QuantityLabel As System.Windows.Forms.Label
    Friend WithEvents WasteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YieldColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LotColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProcessColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProcessLabel As System.Windows.Forms.Label
    Friend WithEvents ProductLabel3 As System.Windows.Forms.Label
    Friend WithEvents ProductCodeLabel As System.Windows.Forms.Label
    Friend WithEvents CostLabel As System.Windows.Forms.Label
    Friend WithEvents MarginLabel As System.Windows.Forms.Label
    Friend WithEvents WeightLabel As System.Windows.Forms.Label
    Friend WithEvents VolumeLabel As System.Windows.Forms.Label
    Friend WithEvents NotesLabel As System.Windows.Forms.Label
    Friend WithEvents AuthorLabel As System.Windows.Forms.Label
    Friend WithEvents NotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReferenceLabel As System.Windows.Forms.Label
    Friend WithEvents SupplierTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SupplierLabel2 As System.Windows.Forms.Label

    ''' <summary>
    ''' Runs when ExitButton is clicked. It swaps the shared instance reference before closing the
    ''' form.
    ''' </summary>
    Private Sub HandleExitClick(sender As Object, e As EventArgs) Handles ExitButton.Click
        ' _defaultInstance takes the reference kept in ProdElaboradoHolder before Close runs. Code
        ' that reads _defaultInstance afterwards gets that stored reference and not a field still
        ' pointing at this form while it closes.
        _defaultInstance = App.Core.ProdElaboradoHolder.ProdElaboradoRef
        Close()
    End Sub

    ''' <summary>
    ''' Runs once when the form loads. It sets up the two fields that PantallaInicial may rely on.
    ''' </summary>
    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' _manualConnection is passed straight to ConexionBD. The result is kept in _dbConnection
        ' so the next line can hand it to Utilidades1.
        _dbConnection = New ConexionBD(_manualConnection)
        ' Utilidades1 receives the connection built on the line above. Swapping these two lines
        ' would pass whatever _dbConnection held before the form loaded.
        _utilities = New Utilidades1(_dbConnection, _diskSerial, _processorId, _databaseName, Application.StartupPath)
        ' PantallaInicial is called only after _dbConnection and _utilities are both assigned, so
        ' either one is already set if it uses them.
        PantallaInicial()
    End Sub

End Class
