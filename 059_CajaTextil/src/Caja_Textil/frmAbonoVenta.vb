' Declares the fields of a Windows Forms window that works with a sale: a coloring helper, a panel
' item, the data grid columns describing each sale line, a speech component, the current sale and
' a selected sale identifier. The controls are Friend WithEvents, so any code in the assembly can
' reach them and methods of this class can handle their events through Handles clauses.
Namespace Caja_Textil
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAbonoVenta
    Inherits System.Windows.Forms.Form

#Region "Variables"
    ''' <summary>
    ''' A class-level Dim is Private, and this reference stays Nothing until something assigns it.
    ''' </summary>
    Dim _colorer As Utilidades.Colorear

    ''' <summary>
    ''' Private like the field above, and Nothing until assigned.
    ''' </summary>
    Dim _advanceSaleService As Billing.GlobalState.PanelItem

#End Region

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Text box columns here and below show a cell value as text, while the check box columns show
    ''' a checked or unchecked state for each row.
    ''' </summary>
    Friend WithEvents recargo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents borrar_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ProductoDeMenu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servido As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tipoimpuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipo_venta_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tienda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents impuesto_2_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_2_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents presupuesto_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents indice_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumFacturaPack_Consumo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProducto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tallacolor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Coste_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MargenComercial_Item As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Declared WithEvents like the grid columns, so this class can handle its events with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents LocucionVoz1 As LocucionVoz.LocucionVoz

    ''' <summary>
    ''' Public, so any code in the program can replace the sale; it is Nothing until something
    ''' assigns it.
    ''' </summary>
    Public obj_Venta As Venta
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Private _selectedSaleId As Long

End Class
End Namespace
