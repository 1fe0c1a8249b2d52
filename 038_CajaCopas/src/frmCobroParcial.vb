' Declares the state of a Windows Forms form as a partial class: three private values, a note
' string, a component container and a set of data grid column fields. It holds no methods, so it
' only fixes what the form keeps between calls and which grid columns it can refer to.
Imports System.Data.SqlClient
Imports UtilidadesNet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCobroParcial
    Inherits System.Windows.Forms.Form

    Private _colorizer As UtilidadesNet.ColorearNet
    Private _cobroIndex As Integer
    Private _cobroOrderIndex As Integer
    Private _cobroNote As String
    ''' <summary>
    ''' Windows Forms designers use this container to hold non-visual components created for the
    ''' form.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declaring the columns WithEvents lets methods with a Handles clause attach to them, and
    ''' assigning a new column object to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents nombre_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents precio_unit_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents descuento_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents precio_2 As DataGridViewTextBoxColumn
    Friend WithEvents TotalConDescuento_2 As DataGridViewTextBoxColumn
    Friend WithEvents num_factura_2 As DataGridViewTextBoxColumn
    Friend WithEvents recargo_item_2 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' This column and the ones declared at servido_2 and Menu_item_2 are checkbox columns, so
    ''' their cells show check boxes and hold true/false values rather than text.
    ''' </summary>
    Friend WithEvents productodemenu_2 As DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item_2 As DataGridViewCheckBoxColumn
    Friend WithEvents IndiceMenu_2 As DataGridViewTextBoxColumn
    Friend WithEvents codmenu_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents servido_2 As DataGridViewCheckBoxColumn
    Friend WithEvents tipoimpuesto_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_2 As DataGridViewTextBoxColumn
    Friend WithEvents indice_item_2 As DataGridViewTextBoxColumn
    Friend WithEvents orden_2 As DataGridViewTextBoxColumn
    Friend WithEvents ZonaImpresion_2 As DataGridViewTextBoxColumn
End Class
