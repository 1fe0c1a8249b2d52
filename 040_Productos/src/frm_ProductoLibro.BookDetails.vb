' Declares the controls of a product form for books as fields: labels and text boxes for a book's
' details, two grids with their text columns, panels, save and cancel buttons, and two
' PanelTactil.PanelTactil panels. Each field is Friend WithEvents, so code in the same assembly
' can reach it, and methods of the class can handle its events through Handles clauses, which
' follow whatever control is assigned to the field.
Partial Public Class frm_ProductoLibro
    Inherits System.Windows.Forms.Form

    Friend WithEvents ProductComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents TitleTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CodeTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CodeLabel2 As System.Windows.Forms.Label
    Friend WithEvents TitleLabel2 As System.Windows.Forms.Label
    Friend WithEvents AuthorLabel As System.Windows.Forms.Label
    Friend WithEvents AuthorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PublisherLabel As System.Windows.Forms.Label
    Friend WithEvents PublisherTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DetailsPanel As System.Windows.Forms.Panel
    Friend WithEvents PriceLabel2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Both panels use a control type from outside System.Windows.Forms; WithEvents lets their
    ''' events be handled like those of the standard controls.
    ''' </summary>
    Friend WithEvents TouchPanel As PanelTactil.PanelTactil
    Friend WithEvents TouchPanelFooter As PanelTactil.PanelTactil
    Friend WithEvents StockLabel As System.Windows.Forms.Label
    Friend WithEvents BooksGrid As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Each grid column is kept as its own field, so code can reach a column directly instead of
    ''' looking it up by index or name.
    ''' </summary>
    Friend WithEvents TitleColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AuthorColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YearLabel As System.Windows.Forms.Label
    Friend WithEvents EditionLabel As System.Windows.Forms.Label
    Friend WithEvents LanguageLabel As System.Windows.Forms.Label
    Friend WithEvents LanguageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PagesLabel As System.Windows.Forms.Label
    Friend WithEvents PagesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ButtonsPanel As System.Windows.Forms.Panel
    Friend WithEvents IsbnLabel As System.Windows.Forms.Label
    Friend WithEvents GenreLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel2 As System.Windows.Forms.Label
    Friend WithEvents NotesLabel As System.Windows.Forms.Label
    Friend WithEvents SupplierLabel As System.Windows.Forms.Label
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents QuantityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MinStockLabel As System.Windows.Forms.Label
    Friend WithEvents MaxStockLabel As System.Windows.Forms.Label
    Friend WithEvents LocationLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Shadows is needed because Form already has a CancelButton property; through this class the
    ''' name reaches this Button field, but code holding the object as a plain Form still reaches
    ''' the base property, and setting one does not set the other.
    ''' </summary>
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents SuppliersGrid As System.Windows.Forms.DataGridView
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
End Class
