' Declares the per-instance state of a Windows Forms form (a record, an opening time, an employee
' item, a payment list and four Double amounts) plus two public string constants that name
' document types.
Imports App.CashDeskHelpers

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

    Dim _saleTicket As RecordInfo
    Dim _openedAt As DateTime
    Dim _colorizer As UtilidadesNet.ColorearNet
    Dim _employee As ItemDetails
    Dim _components As System.ComponentModel.IContainer

#End Region

#Region "Controles"

#End Region

#Region "Variables Publicas"

    Dim _amountTextBox As TextBox
    Dim _paymentItems As List(Of Object)
    Dim _lastPaymentName As String
    Dim _transactionId As Long

#End Region

    ''' <summary>
    ''' Public and uninitialized, so it holds Nothing until a caller assigns it.
    ''' </summary>
    Public codMesaCobrar As String

#Region "Constantes"
    ''' <summary>
    ''' Const members are shared, so callers can read these values without a form instance.
    ''' </summary>
    Public Const tipo_Factura As String = "FACTURA"
    Public Const tipo_Boleta As String = "BOLETA"
#End Region

#Region "Variables Propiedades"

    ''' <summary>
    ''' These Doubles start at 0 for every new form.
    ''' </summary>
    Private _discountAmount As Double
    Private _tipAmount As Double
    Private _ivaIncludedAmount As Double
    Private _bonoDendaAmount As Double

#End Region

End Class
