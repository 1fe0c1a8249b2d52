Partial Class frmStockBase
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainPanel As Panel
    Friend WithEvents SidePanel As Panel
    Friend WithEvents ItemList As ListBox
    Friend WithEvents SaveButton As Button
    Friend WithEvents CancelButton2 As Button
    Friend WithEvents DeleteButton2 As Button
    Friend WithEvents EditButton2 As Button
    Friend WithEvents RefreshButton2 As Button
    Friend WithEvents FooterPanel As Panel
    Friend WithEvents PrintButton As Button
    Friend WithEvents ExportButton As Button
    Friend WithEvents LogoImage As PictureBox
    Friend WithEvents TitleLabel As Label
    Friend WithEvents HeaderPanel As Panel
    Friend WithEvents ToolbarPanel2 As Panel
    Friend WithEvents StockGrid As DataGridView
    Friend WithEvents StatusLabel2 As Label
    Friend WithEvents QuantityTextBox As TextBox
    Friend WithEvents FilterPanel As Panel
    Friend WithEvents NameLabel2 As Label
    Friend WithEvents CodeLabel As Label
    Friend WithEvents PriceLabel2 As Label
    Friend WithEvents QuantityLabel As Label
    Friend WithEvents TotalLabel As Label
    Friend WithEvents DetailsPanel As Panel
    Friend WithEvents SearchButton As Button
    Friend WithEvents ResetButton As Button
    Friend WithEvents WarningLabel As Label
    Friend WithEvents ButtonPanel As Panel
    Friend WithEvents DescriptionLabel As Label
    Friend WithEvents SearchTextBox As TextBox
    Friend WithEvents NotesTextBox As TextBox
    Friend WithEvents CountLabel As Label
    Friend WithEvents CodeTextBox As TextBox
    Friend WithEvents LocationLabel As Label
    Friend WithEvents SupplierLabel2 As Label
    Friend WithEvents NameTextBox2 As TextBox
    Friend WithEvents PriceTextBox2 As TextBox
End Class
