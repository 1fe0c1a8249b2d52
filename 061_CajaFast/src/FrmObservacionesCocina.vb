' Declares the private helpers of a Windows Forms form class marked as designer-generated, along
' with its Friend WithEvents grid columns, labels, price text box and panel.
Imports UtilidadesNet
Imports PanelTactil2017

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmObservacionesCocina
    Inherits System.Windows.Forms.Form
#Region "PROPIEDADES Y VARIABLES"
    ' ========================================================================================
    ' PROPIEDADES Y VARIABLES
    ' ========================================================================================
    Private _colorizer As ColorearNet
    ''' <summary>
    ''' Dim at class level gives private access, so this text box is reachable only inside this
    ''' class, as is the one declared further down.
    ''' </summary>
    Dim _mainTextBox As TextBox
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring each column WithEvents lets methods attach to its events through Handles clauses,
    ''' and Friend exposes it to the rest of the assembly.
    ''' </summary>
    Friend WithEvents Segundo As DataGridViewTextBoxColumn
    Friend WithEvents Postre As DataGridViewTextBoxColumn
    Friend WithEvents codigo_item As DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item As DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura As DataGridViewTextBoxColumn
    Friend WithEvents recargo_item As DataGridViewTextBoxColumn
    ''' <summary>
    ''' These two columns hold check-box values, unlike the surrounding text columns.
    ''' </summary>
    Friend WithEvents ProductoDeMenu As DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item As DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item As DataGridViewTextBoxColumn
    Friend WithEvents servido As DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_item As DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item As DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item As DataGridViewTextBoxColumn
    Friend WithEvents indice_item As DataGridViewTextBoxColumn
    Friend WithEvents CodProducto As DataGridViewTextBoxColumn
    Friend WithEvents orden As DataGridViewTextBoxColumn
    Friend WithEvents ZonaImpresion As DataGridViewTextBoxColumn
    Friend WithEvents IndiceMenu As DataGridViewTextBoxColumn
    Friend WithEvents primerosegundo As DataGridViewTextBoxColumn
    Friend WithEvents Label9 As Label
    Friend WithEvents txtPrecio As TextBox
    Friend WithEvents Label4 As Label

    Dim _inputTextBox As TextBox

    ''' <summary>
    ''' This panel is also declared WithEvents, so its events can be handled through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents objPanel_obs As ObjetoPanel

#End Region
End Class
