' Declares part of the main form: the reservation grid's columns, its buttons, date label, delete
' picture box and two timers, plus a nested Salon type holding one room's values. Because the
' controls are declared WithEvents, Handles clauses elsewhere in the form can attach to them. A
' Salon is filled entirely by its constructor and then only read through properties.
Imports System.Threading
Imports Clientes
Imports UtilidadesNet

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields moves any Handles-bound
    ''' event handlers to that new control.
    ''' </summary>
    Friend WithEvents nummesa As DataGridViewTextBoxColumn
    Friend WithEvents FechaReserva As DataGridViewTextBoxColumn
    Friend WithEvents horaReserva As DataGridViewTextBoxColumn
    Friend WithEvents nomSalonReserva As DataGridViewTextBoxColumn
    Friend WithEvents clientenombre As DataGridViewTextBoxColumn
    Friend WithEvents numComensales As DataGridViewTextBoxColumn
    Friend WithEvents TelefonoReserva As DataGridViewTextBoxColumn
    Friend WithEvents correo As DataGridViewTextBoxColumn
    ''' <summary>
    ''' These three columns show images rather than text.
    ''' </summary>
    Friend WithEvents MandarWa As DataGridViewImageColumn
    Friend WithEvents MandarSms As DataGridViewImageColumn
    Friend WithEvents MandarEmail As DataGridViewImageColumn
    Friend WithEvents btnModificarReserva As Button
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn2 As DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn3 As DataGridViewImageColumn
    Friend WithEvents cmdPlantilla As Button
    Friend WithEvents btnDiaMenos As Button
    Friend WithEvents btnDiaMas As Button
    Friend WithEvents lblFechaLista As Label
    Friend WithEvents cmdEliminar As PictureBox
    ''' <summary>
    ''' These are Windows Forms timers, so their Tick events run on the UI thread and can touch the
    ''' form's controls directly.
    ''' </summary>
    Friend WithEvents tmrEsperaBorrar As System.Windows.Forms.Timer
    Friend WithEvents tmrMovimiento As System.Windows.Forms.Timer

    ''' <summary>
    ''' Salon has no setters, so its values are fixed at construction; changing a room means
    ''' creating a new Salon.
    ''' </summary>
    Public Class Salon
        Private _codigoValue As String
        Private _numSalonValue As String
        Private _imagenValue As String
        Private _recargoValue As Integer
        Private _colorValue As String
        Private _nombreValue As String
        Private _barraValue As Boolean
        ''' <summary>
        ''' The constructor does no validation: Nothing or empty strings and any Integer recargo are
        ''' stored exactly as passed.
        ''' </summary>
        Public Sub New(ByVal codigo As String, ByVal numSalon As String, ByVal imagen As String, ByVal recargo As Integer, ByVal color As String, ByVal nombre As String, ByVal barra As Boolean)
            _codigoValue = codigo
            _numSalonValue = numSalon
            _imagenValue = imagen
            _colorValue = color
            _nombreValue = nombre
            _recargoValue = recargo
            _barraValue = barra
        End Sub

        ''' <summary>
        ''' Each read-only property returns its stored field unchanged.
        ''' </summary>
        Public ReadOnly Property codigo() As String
            Get
                Return _codigoValue
            End Get
        End Property
        Public ReadOnly Property nombre() As String
            Get
                Return _nombreValue
            End Get
        End Property
        Public ReadOnly Property imagen() As String
            Get
                Return _imagenValue
            End Get
        End Property
        Public ReadOnly Property color() As String
            Get
                Return _colorValue
            End Get
        End Property
        Public ReadOnly Property recargo() As Integer
            Get
                Return _recargoValue
            End Get
        End Property
        Public ReadOnly Property barra() As Boolean
            Get
                Return _barraValue
            End Get
        End Property
    End Class

End Class
