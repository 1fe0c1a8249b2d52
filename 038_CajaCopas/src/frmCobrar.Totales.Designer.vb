Partial Class frmCobrar
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnCancelarDescuento As System.Windows.Forms.Button
    Friend WithEvents btnGuardarDescuento As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents optFactura10 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFactura As System.Windows.Forms.RadioButton
    Friend WithEvents optBoleta As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTotalVenta As System.Windows.Forms.TextBox
    Friend WithEvents chkTicketEmail As CheckBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents frBoletaFactura As Panel
    Friend WithEvents Label17 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblDisponibles As Label
    Friend WithEvents cmbRepDom As System.Windows.Forms.ComboBox
    Friend WithEvents lblTextoRecargo As Label
    Friend WithEvents btnVerTicket As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents txtCambio As TextBox
    Friend WithEvents txtEntrega As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtDescuentoValor As TextBox
    Friend WithEvents txtRecargoValor As TextBox
    Friend WithEvents txtSubTotal As TextBox
    Friend WithEvents lblImpuesto As Label
    Friend WithEvents lblSubtotal As Label
    Friend WithEvents txtImpuesto As TextBox
    Friend WithEvents txtTotalIvaIncluido As TextBox
    Friend WithEvents lblTotalIvaincluido As Label
    Friend WithEvents chkImprimirFactura As CheckBox
    Friend WithEvents frImprimirFactura As Panel
    Friend WithEvents cmdOtro As Button
    Friend WithEvents cmdDolar As Button
    Friend WithEvents cmdEuro As Button
    Friend WithEvents PicEspera As PictureBox
    Friend WithEvents fr_teclado As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents cmdQuitarPropina As Button
    Friend WithEvents frEnviandoTicketBai As Panel
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Label21 As Label
    Friend WithEvents frAbonoInfo As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents btnHistorico As Button
    Friend WithEvents cmdBonoDenda As Button
    Friend WithEvents objFPago As PanelTactil2017.ObjetoPanel

    Public ReadOnly Property NumFacturaReal() As Long
        Get
            Return _transactionId
        End Get
    End Property

    Public ReadOnly Property FormaPago() As String
        Get
            Return _lastPaymentName
        End Get
    End Property

    Public ReadOnly Property Entrega() As Double
        Get
            Return _discountAmount
        End Get
    End Property

    Public ReadOnly Property Total() As Double
        Get
            Return _tipAmount
        End Get
    End Property

    Public ReadOnly Property Devolucion() As Double
        Get
            Return _ivaIncludedAmount
        End Get
    End Property
End Class
