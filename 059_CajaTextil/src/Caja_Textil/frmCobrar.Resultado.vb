' Reports the outcome of the payment dialog through read-only properties that return private
' fields of the class, and closes the dialog when either exit button is clicked. The properties
' only read that state and compute nothing.
Namespace Caja_Textil
Partial Public Class frmCobrar
    Inherits System.Windows.Forms.Form


    Public ReadOnly Property NroTicketCajon As String
        Get
            Return _paymentReference
        End Get
    End Property

    Public ReadOnly Property FueAbono As Boolean
        Get
            Return IsPaidInFull
        End Get
    End Property

    Public ReadOnly Property FueDeuda As Boolean
        Get
            Return ConfirmOnClose
        End Get
    End Property

    Public ReadOnly Property FueBoleta As Boolean
        Get
            Return _isSaved
        End Get
    End Property

    Public ReadOnly Property NumFacturaReal As Long
        Get
            Return _voucherCount
        End Get
    End Property

    Public ReadOnly Property FormaPago As String
        Get
            Return _notes
        End Get
    End Property


    ''' <summary>
    ''' Entrega, Total and Devolucion return _subtotal, _changeDue and _grandTotal respectively, so
    ''' callers get those fields' values under these names.
    ''' </summary>
    Public ReadOnly Property Entrega As Double
        Get
            Return _subtotal
        End Get
    End Property

    Public ReadOnly Property Total As Double
        Get
            Return _changeDue
        End Get
    End Property

    Public ReadOnly Property Devolucion As Double
        Get
            Return _grandTotal
        End Get
    End Property


#Region "Botonos Salir"

    Private Sub CloseWithResult(sender As System.Object, e As System.EventArgs) Handles cmdSalirCobrar.Click, cmdVolverAlbaran.Click
        ' The result is read from Billing.NumberTable and cast with CType. Both buttons share this
        ' handler, so the caller cannot tell them apart by DialogResult.
        Me.DialogResult = CType(Billing.NumberTable.GetValue(16024), DialogResult)
        Me.Close()
    End Sub

#End Region

End Class
End Namespace
