Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainPanel As Panel
    Friend WithEvents FirstButton As Button
    Friend WithEvents SecondButton As Button
    Friend WithEvents FirstLabel As Label
    Friend WithEvents ThirdButton As Button
    Friend WithEvents FourthButton As Button
    Friend WithEvents FifthButton As Button
    Friend WithEvents SixthButton As Button
    Friend WithEvents SeventhButton As Button
    Friend WithEvents EighthButton As Button
    Friend WithEvents NinthButton As Button
    Friend WithEvents TenthButton As Button
    Friend WithEvents EleventhButton As Button
    Friend WithEvents TwelfthButton As Button
    Friend WithEvents ThirteenthButton As Button
    Friend WithEvents FourteenthButton As Button
    Friend WithEvents SecondPanel As Panel
    Friend WithEvents ItemListBox As ListBox
    Friend WithEvents FifteenthButton As Button
    Friend WithEvents SixteenthButton As Button
    Friend WithEvents SeventeenthButton As Button
    Friend WithEvents EighteenthButton As Button
    Friend WithEvents ThirdPanel As Panel
    Friend WithEvents SecondLabel As Label
    Friend WithEvents NineteenthButton As Button
    Friend WithEvents DataGrid As DataGridView
    Friend WithEvents ThirdLabel As Label
    Friend WithEvents FourthLabel As Label
    Friend WithEvents InputTextBox As TextBox
    Friend WithEvents FifthLabel As Label
    Friend WithEvents SixthLabel As Label
    Friend WithEvents FourthPanel As Panel
    Friend WithEvents FifthPanel As Panel
    Friend WithEvents FirstTextColumn As DataGridViewTextBoxColumn
    Friend WithEvents SecondTextColumn As DataGridViewTextBoxColumn
    Friend WithEvents SixthPanel As Panel
    Friend WithEvents TwentiethButton As Button
End Class
