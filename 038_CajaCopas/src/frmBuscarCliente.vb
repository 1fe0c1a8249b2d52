' Declares the controls of a Windows Forms window: text boxes and labels for phone, identity,
' name, e-mail and address fields, action buttons, a panel, and a DataGridView with thirteen text
' columns. The fields hold only references. Controls reach the window once they are created,
' configured and added to its Controls collection.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBuscarCliente
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The private helper fields start as Nothing until assigned. Calling a member on one before
    ''' that throws NullReferenceException.
    ''' </summary>
    Private _colorizer As UtilidadesNet.ColorearNet
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each WithEvents field is backed by a property. Assigning a new control detaches the
    ''' Handles-clause handlers from the old control and attaches them to the new one. Setting a
    ''' field to Nothing leaves those handlers unbound.
    ''' </summary>
    Friend WithEvents Button20 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button34 As Button
    Friend WithEvents Button35 As Button
    Friend WithEvents Button36 As Button
    Friend WithEvents btnLimpiar As Button
    Friend WithEvents btnBuscar As Button
    Friend WithEvents btnSalir As Button
    Friend WithEvents txtTelefono As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtDni As TextBox
    Friend WithEvents txtNombre As TextBox
    Friend WithEvents txtApellidos As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtDir As TextBox
    Friend WithEvents txtCPostal As TextBox
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents btnNuevo As Button
    Friend WithEvents btnModificar As Button
    Friend WithEvents txtDireccion As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtNumero As TextBox
    Friend WithEvents txtPiso As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtPuerta As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtPoblacion As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtProvincia As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents lblInfoTelefono As Label
    ''' <summary>
    ''' The grid's columns are listed below as separate fields, so code can reach a column by field
    ''' reference as well as by its index or name in the grid's Columns collection.
    ''' </summary>
    Friend WithEvents grid_Clientes As DataGridView
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label16 As Label
    ''' <summary>
    ''' DataGridViewTextBoxColumn cells show their values as text. Numbers stored in the codigo or
    ''' Numero cells need converting before any arithmetic.
    ''' </summary>
    Friend WithEvents codigo As DataGridViewTextBoxColumn
    Friend WithEvents Telefono As DataGridViewTextBoxColumn
    Friend WithEvents Movil As DataGridViewTextBoxColumn
    Friend WithEvents nomCli As DataGridViewTextBoxColumn
    Friend WithEvents Codigo_Postal As DataGridViewTextBoxColumn
    Friend WithEvents Cif As DataGridViewTextBoxColumn
    Friend WithEvents E_mail As DataGridViewTextBoxColumn
    Friend WithEvents Numero As DataGridViewTextBoxColumn
    Friend WithEvents Piso As DataGridViewTextBoxColumn
    Friend WithEvents Puerta As DataGridViewTextBoxColumn
    Friend WithEvents Direccion As DataGridViewTextBoxColumn
    Friend WithEvents Poblacion As DataGridViewTextBoxColumn
    Friend WithEvents Provincia As DataGridViewTextBoxColumn
    ''' <summary>
    ''' This field is declared without WithEvents, so Handles clauses cannot bind to its events. Any
    ''' handler for it must be attached with AddHandler.
    ''' </summary>
    Private _auxiliaryTextBox As TextBox

End Class
