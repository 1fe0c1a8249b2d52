Partial Class frm_ProductoTexTallaColor
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents OptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents ImagePictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ActionLabel As System.Windows.Forms.Label
    Friend WithEvents SecondImagePictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ClickableTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents FooterPanel As System.Windows.Forms.Panel
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents TouchPanel As PanelTactil.PanelTactil
    Friend WithEvents SecondTouchPanel As PanelTactil.PanelTactil
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents ProductGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents GridLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel As System.Windows.Forms.Label
    Friend WithEvents PriceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PriceLabel As System.Windows.Forms.Label
    Friend WithEvents SizeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SizePanel As System.Windows.Forms.Panel
    Friend WithEvents SizeLabel As System.Windows.Forms.Label
    Friend WithEvents ColorLabel As System.Windows.Forms.Label
    Friend WithEvents ReferenceLabel As System.Windows.Forms.Label
    Friend WithEvents CodeLabel As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents BrandLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel As System.Windows.Forms.Label
    Friend WithEvents ValueHintLabel As System.Windows.Forms.Label
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents TaxLabel As System.Windows.Forms.Label
    Friend WithEvents DiscountLabel As System.Windows.Forms.Label
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Friend Shadows WithEvents AcceptButton As System.Windows.Forms.Button
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents ButtonTouchPanel As PanelTactil.PanelTactil
    Friend WithEvents ToolPanel As System.Windows.Forms.Panel
    Friend WithEvents ToolTouchPanel As PanelTactil.PanelTactil
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents WarningLabel As System.Windows.Forms.Label
    Friend WithEvents ErrorLabel As System.Windows.Forms.Label
    Friend WithEvents HelpLabel As System.Windows.Forms.Label
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents SummaryLabel As System.Windows.Forms.Label
End Class
