<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmLupa
    Inherits System.Windows.Forms.Form

    Private _searchTextBox As TextBox
    Private _colorHelper As UtilidadesNet.ColorearNet
    Private _lookupIndex As Integer
    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer
    Friend WithEvents ClearEntryButton As System.Windows.Forms.Button
    Friend WithEvents ZeroButton As System.Windows.Forms.Button
    Friend WithEvents SevenButton As System.Windows.Forms.Button
    Friend WithEvents ThreeButton As System.Windows.Forms.Button
    Friend WithEvents TwoButton As System.Windows.Forms.Button
    Friend WithEvents OneButton As System.Windows.Forms.Button
    Friend WithEvents FourButton As System.Windows.Forms.Button
    Friend WithEvents FiveButton As System.Windows.Forms.Button
    Friend WithEvents SixButton As System.Windows.Forms.Button
    Friend WithEvents NineButton As System.Windows.Forms.Button
    Friend WithEvents EightButton As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents PanelTeclado As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents imgCambiarPrecio As System.Windows.Forms.Button
    Friend WithEvents btnCambiarPrecio As System.Windows.Forms.Button
    Friend WithEvents imgCambiarDescuento As System.Windows.Forms.Button
    Friend WithEvents btnCambiarDescuento As System.Windows.Forms.Button
    Friend WithEvents imgCambiarTexto As System.Windows.Forms.Button
    Friend WithEvents btnCambiarTexto As System.Windows.Forms.Button
    Friend WithEvents imgCambiarCantidad As System.Windows.Forms.Button
    Friend WithEvents btnCambiarCantidad As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtNomProducto As System.Windows.Forms.TextBox
    Friend WithEvents txtDescuento As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnBorrar As System.Windows.Forms.Button
    Friend WithEvents bt_salir_lupa As System.Windows.Forms.Button
    Friend WithEvents PanelTexto As System.Windows.Forms.Panel
    Friend WithEvents PanelCantidad As System.Windows.Forms.Panel
    Friend WithEvents PanelPrecio As System.Windows.Forms.Panel
    Friend WithEvents btnAceptarCambios As System.Windows.Forms.Button
    Friend WithEvents PanelDescuento As System.Windows.Forms.Panel
    Friend WithEvents lblNomProducto As System.Windows.Forms.Label
    Friend WithEvents lblDescuento As System.Windows.Forms.Label
    Friend WithEvents lblPrecioUnit As System.Windows.Forms.Label
    Friend WithEvents lblCantidad As System.Windows.Forms.Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Private _tempTextBox As TextBox
    Friend WithEvents Label8 As Label
    Private _auxTextBox As TextBox
    Friend WithEvents imgborrar As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Private _auxPanel As Panel
    Friend WithEvents btnMitad2 As Button
    Friend WithEvents btnMitad1 As Button
    Friend WithEvents txtCantPrecio As TextBox
    Friend WithEvents txtCantDesc As TextBox
    Friend WithEvents lblMitadMarcada As Label
    Friend WithEvents btnMasUdsPrecio As Button
    Friend WithEvents btnMenosudsPrecio As Button
    Friend WithEvents chkTodasPrecio As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents chkTodasDesc As System.Windows.Forms.CheckBox
    Friend WithEvents btnMasUdsDesc As Button
    Friend WithEvents btnMenosUdsDesc As Button
    Friend WithEvents Label11 As Label

    Private _selectedRow As DataGridViewRow
    Private _lastTag As Object
End Class
