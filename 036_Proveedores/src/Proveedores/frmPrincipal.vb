' Declares the fields of a Windows Forms form: two OleDb connections, helper objects from the
' UtilidadesNet library, string state for a selected record, a search text and a language, nine
' public colors, and many WithEvents controls. The class is Partial, so every declaration of
' frmPrincipal compiles into one class and all of them share these fields. A WithEvents field
' rebinds its Handles-clause event handlers whenever a new object is assigned to it, and Nothing
' detaches them.
Imports System.Data.OleDb
Namespace Proveedores
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handlers for this touch-panel object fire only while this field holds an instance, and they
    ''' follow it if it is reassigned.
    ''' </summary>
    Friend WithEvents objPanel_proveedor As PanelTactil2017.ObjetoPanel


    ''' <summary>
    ''' A Dim at class level is Private, so these helpers and the string state below can only be
    ''' reached from inside frmPrincipal.
    ''' </summary>
    Dim ConnectionHelper As UtilidadesNet.ConexionNet
    Dim Utilities As UtilidadesNet.Utilidades1Net
    Dim _selectedSupplierCode As String
    Dim _selectedSupplierName As String
    Dim _searchText As String
    Dim _languageCode As String
    Dim _inputBuffer As TextBox
    ''' <summary>
    ''' These two connections are held at form level, so one can stay alive between calls instead of
    ''' being rebuilt in each method.
    ''' </summary>
    Dim _accessConnection As OleDbConnection
    Dim _secondaryConnection As OleDbConnection
    Dim _resizer As UtilidadesNet.RedimensionarNet
    Dim _colorizer As UtilidadesNet.ColorearNet
    Dim _currentLanguage As String
    Dim _pendingMessage As String
    ''' <summary>
    ''' Both stay 0.0 until assigned, and dividing a Double by 0.0 yields Infinity or NaN instead of
    ''' throwing. A scale factor computed before they are set would therefore go wrong without
    ''' raising an error.
    ''' </summary>
    Dim _originalWidth As Double
    Dim _originalHeight As Double
    Dim _supplierFilter As String
    Dim _lastQuery As String
    Dim _lastKeyPressed As String
    Dim _languages As UtilidadesNet.IdiomasNet
    ''' <summary>
    ''' Color is a structure, so these start as Color.Empty, and assigning one copies the value
    ''' rather than sharing a reference.
    ''' </summary>
    Dim _savedBaseColor As Color
    Dim _savedHoverColor As Color
    ''' <summary>
    ''' These public colors can be read or overwritten by any code holding the form, and each one is
    ''' Color.Empty until something assigns it.
    ''' </summary>
    Public color_padre As Color
    Public color_resalto As Color
    Public color_boton As Color
    Public color_marcoboton As Color
    Public color_hijo As Color
    Public color_letra As Color
    Public color_cajatexto As Color
    Public color_foco As Color
    Public color_barra As Color
    ''' <summary>
    ''' Shared gives one slot for the whole class, not one per form. Opening a second frmPrincipal
    ''' does not give it a separate value, and the last assignment wins.
    ''' </summary>
    Protected Shared _currentInstance As frmPrincipal
    ''' <summary>
    ''' Disposing an IContainer disposes every component that was added to it.
    ''' </summary>
    Private _componentContainer As System.ComponentModel.IContainer
    Friend WithEvents PanelFondo As Panel
    Friend WithEvents SeparacionSuperior As Panel
    Friend WithEvents tmrIdiomas As Timer
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents lb_proveedores As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents cmdnuevo As Button
    Friend WithEvents cmdmodificar As Button
    Friend WithEvents cmdeliminar As Button
    Friend WithEvents bt_cancelar As Button
    Friend WithEvents bt_aceptar As Button
    Friend WithEvents cmdsalir As Button
    Friend WithEvents lb_datonombre As Label
    Friend WithEvents lb_titulogrid As Label
    ''' <summary>
    ''' Only the declared type is fixed here; the grid's columns and data source are set wherever it
    ''' is filled.
    ''' </summary>
    Friend WithEvents grid_productosproveedor As DataGridView
    Friend WithEvents txt_diavisita As TextBox
    Friend WithEvents lb_diavisita As Label
    Friend WithEvents txt_cuenta As TextBox
    Friend WithEvents lb_cuenta As Label
    Friend WithEvents txt_banco As TextBox
    Friend WithEvents lb_banco As Label
    Friend WithEvents txt_diapago As TextBox
    Friend WithEvents lb_diapago As Label
    Friend WithEvents txt_formapago As TextBox
    Friend WithEvents lb_formapago As Label
    Friend WithEvents txt_observaciones As TextBox
    Friend WithEvents lb_observaciones As Label
    Friend WithEvents txt_mail As TextBox
    Friend WithEvents lb_mail As Label
    Friend WithEvents txt_movil As TextBox
    Friend WithEvents lb_movil As Label
    Friend WithEvents txt_telefono As TextBox
    Friend WithEvents lb_telefono As Label
    Friend WithEvents txt_direccion As TextBox
    Friend WithEvents lb_direccion As Label
    Friend WithEvents txt_poblacion As TextBox
    Friend WithEvents lb_poblacion As Label
    Friend WithEvents txt_cp As TextBox
    Friend WithEvents lb_cp As Label
    Friend WithEvents txt_provincia As TextBox
    Friend WithEvents lb_provincia As Label
    Friend WithEvents txt_pais As TextBox
    Friend WithEvents lb_pais As Label
    Friend WithEvents txt_nif As TextBox
    Friend WithEvents lb_nif As Label
    Friend WithEvents txt_contacto As TextBox
    Friend WithEvents lb_contacto As Label
    Friend WithEvents txt_nombre As TextBox
    Friend WithEvents lb_nombre As Label
    ''' <summary>
    ''' Events from the touch panel reach this form through the WithEvents binding, just like the
    ''' standard controls.
    ''' </summary>
    Friend WithEvents PanelTactil_proveedores As PanelTactil2017.PanelTactil
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PanelTeclado As Panel
    ''' <summary>
    ''' The digit keys are named bt_0 to bt_9 and bt_ce, while the other keypad buttons have
    ''' numbered names that are neither contiguous nor in order. Go by each control's own
    ''' declaration rather than its number.
    ''' </summary>
    Friend WithEvents bt_8 As Button
    Friend WithEvents Button24 As Button
    Friend WithEvents bt_9 As Button
    Friend WithEvents Button25 As Button
    Friend WithEvents bt_6 As Button
    Friend WithEvents Button26 As Button
    Friend WithEvents bt_5 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents bt_4 As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents bt_1 As Button
    Friend WithEvents bt_2 As Button
    Friend WithEvents bt_3 As Button
    Friend WithEvents bt_7 As Button
    Friend WithEvents Button32 As Button
    Friend WithEvents bt_0 As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents bt_ce As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button34 As Button
    Friend WithEvents Button35 As Button
    Friend WithEvents Button36 As Button
    Friend WithEvents Button23 As Button
    Friend WithEvents Button29 As Button
    Friend WithEvents Button30 As Button
    Friend WithEvents Button31 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents cmdBuscar As Button
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
End Class
End Namespace
