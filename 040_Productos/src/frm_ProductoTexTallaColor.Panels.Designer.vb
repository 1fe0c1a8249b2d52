Partial Class frm_ProductoTexTallaColor
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonFirst As Button
    Friend WithEvents LabelFirst As Label
    Friend WithEvents TextBoxFirst As TextBox
    Friend WithEvents LabelSecond As Label
    Friend WithEvents LabelThird As Label
    Friend WithEvents TextBoxSecond As TextBox
    Friend WithEvents LabelFourth As Label
    Friend WithEvents LabelFifth As Label
    Friend WithEvents LabelSixth As Label
    Friend WithEvents LabelSeventh As Label
    Friend WithEvents TextBoxThird As TextBox
    Friend WithEvents LabelEighth As Label
    Friend WithEvents LabelNinth As Label
    Friend WithEvents TextBoxFourth As TextBox
    Friend WithEvents LabelTenth As Label
    Friend WithEvents TextBoxFifth As TextBox
    Friend WithEvents ButtonSecond As Button
    Friend WithEvents ButtonThird As Button
    Friend WithEvents ProductGrid As DataGridView
    Friend WithEvents GridColumnFirst As DataGridViewTextBoxColumn
    Friend WithEvents GridColumnSecond As DataGridViewTextBoxColumn
    Friend WithEvents LabelEleventh As Label
    Friend WithEvents PanelMain As Panel
    Friend WithEvents LabelTwelfth As Label
    Friend WithEvents ButtonFourth As Button
    Friend WithEvents TactilPanelFirst As PanelTactil.PanelTactil
    Friend WithEvents TactilPanelSecond As PanelTactil.PanelTactil
    Friend WithEvents LabelThirteenth As Label
    Friend WithEvents LabelFourteenth As Label
    Friend WithEvents PanelSecondary As Panel
    Friend WithEvents LabelFifteenth As Label
    Friend WithEvents ButtonFifth As Button
    Friend WithEvents TactilPanelThird As PanelTactil.PanelTactil
    Friend WithEvents TactilPanelFourth As PanelTactil.PanelTactil
    Friend WithEvents LabelSixteenth As Label
    Friend WithEvents LabelSeventeenth As Label
    Friend WithEvents ButtonSixth As Button
    Friend WithEvents ButtonSeventh As Button
    Friend WithEvents ButtonEighth As Button
    Friend WithEvents ComboBoxFirst As ComboBox
    Friend WithEvents LabelEighteenth As Label
End Class
