' Shows a client's debt in a dialog whose position and size the caller chooses, and reports which
' button was pressed through DialogResult. The constructor builds, colors, resizes and translates
' the form, then fills in the debt text.
Imports Billing

Namespace Caja_Textil
Public Class frmInfoDeuda
    Dim lngCodCliente As Long
    Dim strNomCliente As String
    ''' <summary>
    ''' This is a field initializer, so it runs before the constructor body and is ready when
    ''' lanzarPrincipal colors the form.
    ''' </summary>
    Dim objColores As Utilidades.Colorear = New Utilidades.Colorear(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber,
                                                         System.Reflection.Assembly.GetExecutingAssembly().GetName().Name &
                                                         usu.TraerTextoLCID("MSGERRORPREG", GlobalState.ReceiptType) &
                                                         Me.GetType.ToString)

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal codCliente As Long, ByVal nomCliente As String, ByVal importeDeuda As Double)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Add cualquier inicialización después de la llamada a InitializeComponent().

        lanzarPrincipal(tamaño, posicion)

        trObjetos()

        lngCodCliente = codCliente
        strNomCliente = nomCliente
        lblInfoDeuda.Text = strNomCliente & " " & usu.TraerTextoLCID("130") & " " & Module1.ImporteFormateado(importeDeuda)
        ' Panel6 follows the accept button's visibility unless the check below finds a debt, in
        ' which case the panel is hidden.
        Me.Panel6.Visible = cmdAceptarDeuda.Visible

        Dim deu As Double = 0

        ' When TieneDeuda returns True, the amount it leaves in deu is what lblDeudaCliente shows.
        If GlobalState.CurrentSale.TieneDeuda(GlobalState.Connection2, codCliente, deu) Then
            lblDeudaCliente.Text = Module1.ImporteFormateado(deu)
            Me.Panel6.Visible = False
        End If

    End Sub

    Private Sub trObjetos()
        If GlobalState.ReceiptType <> "ES" Then
            GlobalState.Language = New Utilidades.Idiomas
            GlobalState.Language.TraducirFormulario(GlobalState.Connection, Me)
        End If
    End Sub

    ''' <summary>
    ''' Llama a función que carga controles de pantalla
    ''' </summary>
    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)

        inicializarComponentes() 'Incializa componentes base del formulario

        objColores.ColorearFormulario(Me)

        ' The form is scaled from its designed Width and Height to the requested size, then moved
        ' to posicion.
        GlobalState.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, redimensionableVariosMonitores)

        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub

    Private Sub cmdCancelarDeuda_Click(sender As Object, e As EventArgs) Handles cmdCancelarDeuda.Click
        ' Cancel closes with Yes and accept closes with No, so the caller must check these values
        ' rather than OK or Cancel.
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub cmdAceptarDeuda_Click(sender As Object, e As EventArgs) Handles cmdAceptarDeuda.Click
        Me.DialogResult = DialogResult.No
        Me.Close()
    End Sub


End Class
End Namespace
