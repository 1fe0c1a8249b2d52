' Declares the fields of a designer-generated Windows Forms partial class, including grid columns,
' text boxes, a colorizer, a component container and an ObjetoPanel, with no logic of its own.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports UtilidadesNet
Imports PanelTactil2017
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmObservacionesCocina
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Private text box field, so only code inside this class can reach it.
    ''' </summary>
    Private _cashTotalsBox As System.Windows.Forms.TextBox
    Private _colorizer As UtilidadesNet.ColorearNet
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods in this partial class handle these columns' events through Handles
    ''' clauses, and Friend exposes them to the rest of the assembly.
    ''' </summary>
    Friend WithEvents descuento_item As DataGridViewTextBoxColumn
    Friend WithEvents impuesto_item As DataGridViewTextBoxColumn
    Friend WithEvents Precio As DataGridViewTextBoxColumn
    Friend WithEvents TotalConDescuento As DataGridViewTextBoxColumn
    Friend WithEvents Primero As DataGridViewTextBoxColumn
    Friend WithEvents Segundo As DataGridViewTextBoxColumn
    Friend WithEvents Postre As DataGridViewTextBoxColumn
    Friend WithEvents codigo_item As DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item As DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura As DataGridViewTextBoxColumn
    Friend WithEvents recargo_item As DataGridViewTextBoxColumn
    ''' <summary>
    ''' These two are check-box columns among text columns, so their cells hold Boolean values
    ''' rather than text.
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
    ''' <summary>
    ''' No initializer, so this stays Nothing until some code in the class assigns a text box to it.
    ''' </summary>
    Private _focusedTextBox As TextBox
    Friend WithEvents objPanel_obs As ObjetoPanel
End Class
