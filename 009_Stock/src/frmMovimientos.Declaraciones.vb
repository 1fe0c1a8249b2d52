' Declares the controls of a Windows Forms form as WithEvents fields: panels for filters, details,
' toolbar and footer, two date pickers, search and reference text boxes, two DataGridView grids,
' and their buttons and labels. Because the fields are WithEvents, a method in the partial class
' with a Handles clause on one of them is hooked to that control's events.
Partial Public Class frmMovimientos
#Region "Declaraciones"
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend scope lets other code in the same assembly reach each control directly. Assigning a
    ''' new instance to a WithEvents field detaches handlers from the old object and attaches them
    ''' to the new one.
    ''' </summary>
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents FilterPanel As System.Windows.Forms.Panel
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents PreviousButton As System.Windows.Forms.Button
    Friend WithEvents DetailsPanel As System.Windows.Forms.Panel
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents DetailButton As System.Windows.Forms.Button
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents FromDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents DetailsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ToolbarPanel As System.Windows.Forms.Panel
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchLabel As System.Windows.Forms.Label
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents FooterPanel As System.Windows.Forms.Panel
    Friend WithEvents ProductTextBox As System.Windows.Forms.TextBox
    Friend WithEvents QuantityLabel As System.Windows.Forms.Label
    Friend WithEvents SummaryGrid As System.Windows.Forms.DataGridView
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents ReferenceLabel As System.Windows.Forms.Label
    Friend WithEvents ReferenceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NotesLabel As System.Windows.Forms.Label
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents BackButton As System.Windows.Forms.Button
    ''' <summary>
    ''' These two column fields are declared apart from the grids, so code can refer to the columns
    ''' by field name rather than by index or column name.
    ''' </summary>
    Friend WithEvents DateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityColumn As System.Windows.Forms.DataGridViewTextBoxColumn

#End Region 'Variables Globales


End Class
