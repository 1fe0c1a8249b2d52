Partial Class frm_ProductoTexGenerico
    Inherits System.Windows.Forms.Form

    Friend WithEvents TopPanel As Panel
    Friend WithEvents ButtonPanel As Panel
    Friend WithEvents DetailPanel As Panel
    Friend WithEvents TitleLabel3 As Label
    Friend WithEvents SaveButton As Button
    Friend WithEvents ProductGrid As DataGridView
    Friend WithEvents NameColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents CodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents CodeLabel As Label
    Friend WithEvents NameLabel3 As Label
    Friend WithEvents SearchTextBox2 As TextBox
    Friend WithEvents SearchLabel As Label
    Friend WithEvents StatusLabel As Label
    Friend WithEvents FilterPanel As Panel
    Friend WithEvents ResultsListBox As ListBox
    Friend WithEvents AddButton As Button
    Friend WithEvents EditButton As Button
    Friend WithEvents DeleteButton As Button
    Friend WithEvents CancelButton2 As Button
    Friend WithEvents PrintButton As Button
    Friend WithEvents ToolbarPanel As Panel
    Friend WithEvents StatusPanel As Panel
    Friend WithEvents ClearButton As Button
    Friend WithEvents RefreshButton As Button
    Friend WithEvents DescriptionLabel As Label
    Friend WithEvents ExportButton As Button
    Friend WithEvents ImportButton As Button
    Friend WithEvents BackButton As Button
    Friend WithEvents NextButton As Button
    Friend WithEvents PreviousButton As Button
    Friend WithEvents SearchButton As Button
    Friend WithEvents SortButton As Button
    Friend WithEvents CloseButton As Button
    Friend WithEvents HelpButton As Button
    Friend WithEvents ReportButton As Button
    Friend WithEvents SettingsButton As Button
    Friend WithEvents LogoPictureBox3 As PictureBox
End Class
