' Declares the state of a Windows Forms form as fields: grid columns, labels, a price text box,
' two objects from a touch-panel library, a timer, and private values for an active text box, a
' list of objects, a start point and a moving flag. Members marked WithEvents can be wired to
' handlers through Handles clauses. Fields declared with Dim at class level are Private.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmObservacionesCocina
    Inherits System.Windows.Forms.Form

#Region "Delaracion de Variables"

    ''' <summary>
    ''' Holds no instance until one is assigned, so any call through it needs an object created
    ''' first.
    ''' </summary>
    Dim admitirsoloNumero As UtilidadesNet.ColorearNet
    ''' <summary>
    ''' Reference to a TextBox that is Nothing until assigned, so code reading it must check for
    ''' Nothing.
    ''' </summary>
    Dim cajaTextoActiva As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on each column lets Handles clauses attach to it, and the handlers move with the
    ''' field when it is reassigned.
    ''' </summary>
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalConDescuento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Primero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Segundo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Postre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nomempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Num_Factura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents recargo_item As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These two columns show check boxes in their cells instead of text.
    ''' </summary>
    Friend WithEvents ProductoDeMenu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Menu_item As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CodMenu_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents servido As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoimpuesto_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codempleado_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codfamilia_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents indice_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IndiceMenu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodProducto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents orden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ZonaImpresion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents PanelTactil1_orden As PanelTactil2017.PanelTactil
    Friend WithEvents lblNomProducto2 As System.Windows.Forms.Label
    Friend WithEvents lblInicio As System.Windows.Forms.Label
    Friend WithEvents lblMov As System.Windows.Forms.Label
    Friend WithEvents lblFin As System.Windows.Forms.Label
    ''' <summary>
    ''' Raises Tick only while Enabled is True.
    ''' </summary>
    Friend WithEvents tmrMov As System.Windows.Forms.Timer
    Friend WithEvents lblInicioObs As System.Windows.Forms.Label

    ' INDICADORES DE ESTADO DE LA PANTALLA
    Dim estadoPantalla As Boolean
    ''' <summary>
    ''' Typed as Object, so items need a cast when read, and the list is Nothing until created with
    ''' New.
    ''' </summary>
    Dim listaObjetos As List(Of Object)
    Dim textoSeleccionado As TextBox
    '**************************************

    Dim comprobaciones As UtilidadesNet.ComprobacionesNet

    Friend WithEvents objPanel_obs As PanelTactil2017.ObjetoPanel

#End Region

#Region " MOVER PANEL - CONTROL DE EVENTOS "
    ''' <summary>
    ''' Point is a structure, so this starts at (0, 0) and is copied on each assignment.
    ''' </summary>
    Dim puntoInicial As Point
    ''' <summary>
    ''' Starts as False when the form is created.
    ''' </summary>
    Dim moviendoPanel As Boolean

#End Region

End Class
