Partial Class frm_ProductoLibro
    Inherits System.Windows.Forms.Form

    Friend WithEvents ActionButtonOne As Button
    Friend WithEvents ActionButtonTwo As Button
    Friend WithEvents ActionButtonThree As Button
    Friend WithEvents ActionButtonFour As Button
    Friend WithEvents ActionButtonFive As Button
    Friend WithEvents ActionButtonSix As Button
    Friend WithEvents ImageBoxOne As PictureBox
    Friend WithEvents LabelOne As Label
    Friend WithEvents PanelOne As Panel
    Friend WithEvents ComboBoxOne As ComboBox
    Friend WithEvents LabelTwo As Label
    Friend WithEvents TextBoxOne As TextBox
    Friend WithEvents LabelThree As Label
    Friend WithEvents LabelFour As Label
    Friend WithEvents TextBoxTwo As TextBox
    Friend WithEvents LabelFive As Label
    Friend WithEvents TextBoxThree As TextBox
    Friend WithEvents LabelSix As Label
    Friend WithEvents TextBoxFour As TextBox
    Friend WithEvents LabelSeven As Label
    Friend WithEvents TextBoxFive As TextBox
    Friend WithEvents LabelEight As Label
    Friend WithEvents TextBoxSix As TextBox
    Friend WithEvents LabelNine As Label
    Friend WithEvents LabelTen As Label
    Friend WithEvents LabelEleven As Label
    Friend WithEvents CheckBoxOne As CheckBox
    Friend WithEvents TextBoxSeven As TextBox
    Friend WithEvents PanelTwo As Panel
    Friend WithEvents ImageBoxTwo As PictureBox
    Friend WithEvents LabelTwelve As Label
    Friend WithEvents ImageBoxThree As PictureBox
    Friend WithEvents TextBoxEight As TextBox
    Friend WithEvents ComboBoxTwo As ComboBox
    Friend WithEvents LabelThirteen As Label
End Class
