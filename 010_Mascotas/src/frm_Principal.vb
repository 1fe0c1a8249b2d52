' Holds the main form's state: flags, display colors, record identifiers, text values, helper
' objects of the Utilidades types, an OleDb connection and the WithEvents controls that make up
' its layout. No field is read or written here, so every one keeps its language default until
' other code assigns it.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Boolean fields start as False, so until set the form counts as neither loaded, editing nor
    ''' able to modify.
    ''' </summary>
    Private _isLoaded As Boolean
    Private _savedValue As String
    ''' <summary>
    ''' Color is a structure, so these start as Color.Empty rather than Nothing.
    ''' </summary>
    Private _activeColor As Color
    Private _inactiveColor As Color
    ''' <summary>
    ''' Long identifiers and the record count start at 0 until assigned.
    ''' </summary>
    Private _lastRecordId As Long
    Private _petId As Long
    ''' <summary>
    ''' String fields like this start as Nothing, not as an empty string.
    ''' </summary>
    Private _pendingAction As String
    Private _ownerId As Long

    ''' <summary>
    ''' WithEvents lets methods declared with Handles on these fields receive their events, and
    ''' assigning a new object to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents objpanel_Mascota As PanelTactil.ObjetoPanel
    Friend WithEvents objpanel_Fotos As PanelTactil.ObjetoPanel

    Private _isEditing As Boolean
    Private _canModify As Boolean

    Private _utilities As Utilidades.Utilidades1
    Private _dbConnection As OleDbConnection

    Private _connectionHelper As Utilidades.ConexionBD
    Private _resizer As Utilidades.Redimensionar
    Private _accessRules As Utilidades.Colorear
    Private _initialValues As Utilidades.VariablesIniciales

    Private _currentPetCode As String
    Private _previousCode As String
    Private _scaleX As Double
    Private _scaleY As Double
    Private _filterText As String
    Private _sortKey As String
    Private _statusText As String

    Private _languages As Utilidades.Idiomas
    Private _recordCount As Long
    ''' <summary>
    ''' Shared, so a single reference is held for the whole class rather than one per form instance.
    ''' </summary>
    Private Shared _instance As frm_Principal

    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend gives any code in the same assembly access to these controls.
    ''' </summary>
    Friend WithEvents fr_cabecera As Panel
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents lblTitulo As Label
    Friend WithEvents frHijo As Panel
    Friend WithEvents fr_SeparacionH1 As Panel
    Friend WithEvents txtcodigo As TextBox
    Friend WithEvents lblCodigo As Label
    Friend WithEvents fr_botones As Panel
    Friend WithEvents ImagenTitulo As Button
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents picFoto As PictureBox
    Friend WithEvents dpFechaAlta As DateTimePicker
    Friend WithEvents cbSexo As ComboBox
    Friend WithEvents dpNacimiento As DateTimePicker
    Friend WithEvents txtUltimaVisita As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txtAtendidoPor As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txtnombre As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cmdEliminar As Button
    Friend WithEvents cmdNuevo As Button
    Friend WithEvents fm_boton As Panel
    Friend WithEvents lblMensajeEliminar As Label
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents frDatosDueno As GroupBox
    Friend WithEvents txtCliente_DNI As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents txtCliente_Fijo As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtCliente_CP As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtCliente_Provincia As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtCliente_Poblacion As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtCliente_Direccion As TextBox
    Friend WithEvents Label10 As Label
End Class
