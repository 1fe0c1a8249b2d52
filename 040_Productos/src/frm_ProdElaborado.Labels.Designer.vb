Partial Class frm_ProdElaborado
    Inherits System.Windows.Forms.Form

    Friend WithEvents ProductTitleLabel As Label
    Friend WithEvents MainPanel As Panel
    Friend WithEvents DescriptionLabel As Label
    Friend WithEvents NameTextBox2 As TextBox
    Friend WithEvents QuantityLabel2 As Label
    Friend WithEvents PriceLabel3 As Label
    Friend WithEvents QuantityTextBox As TextBox
    Friend WithEvents UnitLabel As Label
    Friend WithEvents CostTextBox As TextBox
    Friend WithEvents TotalLabel2 As Label
    Friend WithEvents TotalTextBox As TextBox
    Friend WithEvents CodeLabel3 As Label
    Friend WithEvents CodeTextBox As TextBox
    Friend WithEvents ObservationsLabel As Label
    Friend WithEvents ActiveCheckBox As CheckBox
    Friend WithEvents OptionsPanel As Panel
    Friend WithEvents FirstOptionRadioButton As RadioButton
    Friend WithEvents SecondOptionRadioButton As RadioButton
    Friend WithEvents StatusLabel2 As Label
    Friend WithEvents ButtonsPanel2 As Panel
    Friend WithEvents ResultLabel As Label
    Friend WithEvents SaveButton As Button
    Friend WithEvents CancelButton As Button
    Friend WithEvents ProductLabel2 As Label
    Friend WithEvents DetailsPanel2 As Panel
    Friend WithEvents HelpLabel As Label
    Friend WithEvents ProductImagePictureBox As PictureBox
    Friend WithEvents CategoryComboBox As ComboBox
    Friend WithEvents UnitTextBox As TextBox
    Friend WithEvents NoteLabel As Label
    Friend WithEvents DateLabel2 As Label
    Friend WithEvents HeaderPanel As Panel
    Friend WithEvents FooterPanel3 As Panel
    Friend WithEvents PrintButton2 As Button
    Friend WithEvents SupplierTextBox2 As TextBox
    Friend WithEvents SupplierLabel As Label
    Friend WithEvents BatchLabel As Label
    Friend WithEvents ExpiryLabel As Label
    Friend WithEvents WeightLabel2 As Label
    Friend WithEvents ReferenceLabel2 As Label
End Class
