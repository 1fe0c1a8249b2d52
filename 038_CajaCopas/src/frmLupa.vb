' Holds a form's state: private text boxes, a panel, a grid row, a ColorearNet helper and an
' index, plus WithEvents labels, check boxes and buttons.
Imports UtilidadesNet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLupa
    Inherits System.Windows.Forms.Form

    Private SearchTextBox As TextBox
    Private _colorizer As ColorearNet
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Private _lastIndex As Integer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning another control to a
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkTodasPrecio As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkTodasDesc As System.Windows.Forms.CheckBox
    Friend WithEvents btnMasUdsDesc As System.Windows.Forms.Button
    Friend WithEvents btnMenosUdsDesc As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level makes these fields Private.
    ''' </summary>
    Dim _activeTextBox As TextBox
    Dim _textBox2 As TextBox
    Dim _panel3 As Panel
    Dim SelectedRow As DataGridViewRow
    Dim _tag As Object

End Class
