' Sets up the checkout form: the constructor creates the color helper, then builds, colors,
' resizes and positions the form through lanzarPrincipal, and translates it. It then loads the
' optional client, decides whether the debt button appears, and fills the total, delivered and
' change boxes. The remaining fields hold state for the payment, change and printing steps.
Imports System.Data.OleDb
Partial Public Class frmCobrar_Estetica
    Inherits System.Windows.Forms.Form

    Private ID_Cliente_Cobrar_Estetica As Long
    Private Nombre_Cliente_Cobrar_Estetica As String

    Private ClienteCtaCte_Cobrar_Estetica As Boolean

    Private ClienteSeleccionado_Cobrar_Estetica As Cliente

    Private FechaVenta_Cobrar_Estetica As Date

    Private coloreador As Utilidades.Colorear
    Private Empleado_Cobrar_Estetica As Empleado

    ''' <summary>
    ''' Evaluated when the object is created, before the constructor body runs; a missing config
    ''' value defaults to "0", so the flag is false.
    ''' </summary>
    Private TieneTactil As Boolean = nz(Buscar("tieneTactil", "config", ConexionTrabajo), "0") <> 0

    Private Cant_Dec As Double

    'Para calculo entrega y vuelto
    Private Moneda_Entregado_Cobrar_Estetica As Long
    Private MonedaCalculo As Long
    Private Cotizador As Double
    Private Entregado_Cobrar_Estetica As Double
    Private Vuelto_Cobrar_Estetica As Double
    Private Kiosco_Cobrar_Estetica As Boolean
    Private Veterinaria_Cobrar_Estetica As Boolean
    Private Estetica_Cobrar_Estetica As Boolean
    Private Hogar_Cobrar_Estetica As Boolean
    Private Crecer_Cobrar_Estetica As Boolean
    Private TotalVenta As Double

    Dim ModoRapido_Cobrar_Estetica As Boolean

    Dim RefVale_D As Double
    Dim RefCheque_D As Double
    Dim RefDevolucion_D As Double

    Dim CostoEnvio_Cobrar_Estetica As Double

    Dim TextoImpresion As String = ""
    Dim MandarSMS_Cobrar_Estetica As String = ""
    Dim TelefonoSMS_Cobrar_Estetica As String = ""


    Dim Imprimir_Ticket_Cobrar_Estetica As Boolean
    Dim ImprimirCambio_Cobrar_Estetica As Boolean

    Dim ImpresorasSelect_Cobrar_Estetica As New List(Of ImpresorasSeleccionar)

    Dim LabelCambiant_Cobrar_Estetica As Boolean
    Dim ActivarInfoEnter_Cobrar_Estetica As Boolean

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal total As Double, ByVal cliente As Object, ByVal ingresoDinDep As Boolean, ByVal fechaVentaCaja As Date, ByVal _empleado As Object)
        ' Must be created before lanzarPrincipal, which calls ColorearFormulario on it.
        coloreador = New Utilidades.Colorear(ConexionTrabajo, IdUsuario, IdTerminal, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "" & Me.GetType().ToString())
        Empleado_Cobrar_Estetica = CType(_empleado, Empleado)
        lanzarPrincipal(tamaño, posicion)
        Traducir()
        ' With no client, the client fields keep their defaults (Id 0), so the debt button stays
        ' in its designer state.
        If cliente Is Nothing Then
        Else
            ClienteSeleccionado_Cobrar_Estetica = CType(cliente, Cliente)
            ID_Cliente_Cobrar_Estetica = ClienteSeleccionado_Cobrar_Estetica.Id
            Nombre_Cliente_Cobrar_Estetica = ClienteSeleccionado_Cobrar_Estetica.Nombre & "" & ClienteSeleccionado_Cobrar_Estetica.Apellido
            ClienteCtaCte_Cobrar_Estetica = ingresoDinDep
            ' The debt button shows only for a real client (Id above zero) when ingresoDinDep is
            ' true. It then takes the finish-sale button's place.
            If ID_Cliente_Cobrar_Estetica > 0 AndAlso ClienteCtaCte_Cobrar_Estetica Then
                cmdDeuda.Visible = True
                cmdDeuda.Location = cmdTerminarVenta.Location
            End If
        End If
        ' Uses CantDecimales with leading digit, no parentheses for negatives, and digit grouping;
        ' e.g. 1234.5 with 2 decimals shows as 1,234.50 in a culture that uses comma grouping.
        txtTotal.Text = FormatNumber(total, CantDecimales, TriState.True, TriState.False, TriState.True)
        txtEntrega.Text = FormatNumber(0, CantDecimales, TriState.True, TriState.False, TriState.True)
        txtCambio.Text = FormatNumber(0, CantDecimales, TriState.True, TriState.False, TriState.True)
        FechaVenta_Cobrar_Estetica = fechaVentaCaja
        cmdDeuda.Location = cmdTerminarVenta.Location
    End Sub

    Private Sub Traducir()
        ' Translation runs only when a current language is set, and after InitializeComponent so
        ' the controls exist.
        If IdiomaActual <> "" Then
            Traductor = New Utilidades.Idiomas()
            Traductor.TraducirFormulario(ConexionTrabajo, Me)
        End If
    End Sub

    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()
        coloreador.ColorearFormulario(Me)
        ' Scales the form from its designer size to the requested size.
        Redimensionador.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, True)
        ' Position is applied after resizing so the given point is the final top-left corner.
        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub

End Class
