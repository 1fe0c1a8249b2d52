' Shows a summary of the last sale. The constructor builds the form at a given screen position,
' colours and translates it, fills in the total, the amount handed over and the change, and keeps
' the invoice number and the gift-ticket window's size and position. Pressing a key or losing
' focus closes the form, but only while one shared flag is set. The gift-ticket button clears that
' flag while its dialog is open.
Imports System.Data.OleDb
Imports Ticket
Imports Utilidades
Imports Billing
Namespace Caja_Textil
Public Class frmUltimaVenta
    Private Colores As Colorear
    Private _numFactura As Long
    Private _tamTRegalo As Size
    Private _posTRegalo As Point

    Sub New(ByVal posicion As Point, ByVal total As Double, ByVal entrega As Double, ByVal devolucion As Double, ByVal fpago As String, ByVal _numFactura As Long, ByVal _posTRegalo As Point, ByVal _tamTRegalo As Size)
        ' Colores must exist before lanzarPrincipal runs, because that method calls
        ' ColorearFormulario on it.
        Colores = New Colorear(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber, Reflection.Assembly.GetExecutingAssembly().GetName().Name + "-" + Me.GetType().ToString)
        ' InitializeComponent runs inside this call, so the controls filled in below exist only
        ' after it.
        lanzarPrincipal(posicion)

        'Aplicamos si se diera el caso el idioma correspondiente
        AplicarIdioma()
        Me.txtTotal.Text = FormatNumber(total, GlobalState.DecimalPlaces)
        Me.txtCambio.Text = FormatNumber(devolucion, GlobalState.DecimalPlaces)
        Me.txtEntrega.Text = FormatNumber(entrega, GlobalState.DecimalPlaces)

        ' This runs after AplicarIdioma, so the payment method is appended to the caption as it
        ' stands after any translation.
        Me.lblFormaPago.Text = Me.lblFormaPago.Text + fpago


        Me._numFactura = _numFactura
        Me._posTRegalo = _posTRegalo
        Me._tamTRegalo = _tamTRegalo
    End Sub

    Private Sub AplicarIdioma()
        ' Translation happens only when ReceiptType is non-empty, and each time it replaces the
        ' shared GlobalState.Language.
        If GlobalState.ReceiptType <> "" Then
            GlobalState.Language = New Idiomas()
            GlobalState.Language.TraducirFormulario(GlobalState.Connection, Me)
        End If
    End Sub

    Public Sub lanzarPrincipal(ByVal posicion As Point)
        InitializeComponent()
        Me.Colores.ColorearFormulario(Me)
        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub


#Region "Declaraciones y constantes"
    ''' <summary>
    ''' While True, a key press or losing focus closes the form.
    ''' </summary>
    Dim cerrarPorDeactivate As Boolean = True
#End Region

#Region "Eventos del formulario"
    Private Sub Me_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        If cerrarPorDeactivate = True Then
            Me.Close()
        End If


    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' KeyPreview lets the form receive key presses before the focused control does.
        Me.KeyPreview = True
        AddHandler Me.KeyDown, AddressOf Me_KeyDown
    End Sub

    Private Sub Me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim PonerFoco As Boolean

        PonerFoco = Me.Focus

    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        e.SuppressKeyPress = True

        If cerrarPorDeactivate = True Then
            Me.Close()
        End If

        e.SuppressKeyPress = False

    End Sub

    Private Sub cmdImpTicketRegalo_Click(sender As Object, e As EventArgs) Handles cmdImpTicketRegalo.Click
        ' The flag is cleared first because the modal dialog takes focus and raises Deactivate on
        ' this form.
        cerrarPorDeactivate = False
        Dim FormTR As New frmTicketRegalo(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber,
                                          Me._tamTRegalo, Me._posTRegalo, GlobalState.ReceiptType, Me._numFactura, True, False)
        FormTR.ShowDialog()
        FormTR.Dispose()
        'el ticket de regalo te puede mandar al deactivate
        cerrarPorDeactivate = True
    End Sub
#End Region

End Class
End Namespace
