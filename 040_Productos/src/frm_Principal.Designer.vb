Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents TitleLabel2 As Label
    Friend WithEvents SubtitleLabel2 As Label
    Friend WithEvents CategoryComboBox As ComboBox
    Friend WithEvents ItemComboBox As ComboBox
    Friend WithEvents SecondaryComboBox As ComboBox
    Friend WithEvents SearchTextBox As TextBox
    Friend WithEvents ValueLabel2 As Label
    Friend WithEvents NameTextBox2 As TextBox
    Friend WithEvents CaptionLabel2 As Label
    Friend WithEvents DescriptionLabel As Label
    Friend WithEvents FooterLabel2 As Label
    Friend WithEvents ReferenceTextBox As TextBox
    Friend WithEvents PriceLabel As Label
    Friend WithEvents PriceTextBox As TextBox
    Friend WithEvents TotalLabel As Label
    Friend WithEvents TotalTextBox As TextBox
    Friend WithEvents HintLabel As Label
    Friend WithEvents CodeTextBox2 As TextBox
    Friend WithEvents CodeLabel As Label
    Friend WithEvents DiscountTextBox As TextBox
    Friend WithEvents DiscountLabel As Label
    Friend WithEvents StockLabel As Label
    Friend WithEvents UnitLabel As Label
    Friend WithEvents ContentPanel2 As Panel
    Friend WithEvents SummaryLabel As Label
    Friend WithEvents TouchPanel As PanelTactil.PanelTactil
    Friend WithEvents SecondaryTouchPanel As PanelTactil.PanelTactil
    Friend WithEvents ErrorLabel As Label
    Friend WithEvents ProductsGrid As DataGridView
    Friend WithEvents GridTitleLabel As Label
    Friend WithEvents GridCountLabel As Label
    Friend WithEvents QuantityTextBox As TextBox
    Friend WithEvents QuantityLabel As Label
    Friend WithEvents NotesTextBox As TextBox
    Friend WithEvents FooterPanel As Panel
    Friend WithEvents TotalCaptionLabel As Label
    Friend WithEvents SubtotalLabel As Label
    Friend WithEvents ProductImage As PictureBox
    Friend WithEvents ImagePanel As Panel
End Class
