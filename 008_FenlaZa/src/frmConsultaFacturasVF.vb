' Sets up an invoice consultation form: the constructor publishes the given connection wrapper and
' its raw connection on Principal, then lanzarPrincipal colors the form, creates a ColorearNet
' tied to that connection and to the assembly and form type names, keeps it in oColorDUX, and
' resizes the form against the primary screen's working area.
Partial Public Class frmConsultaFacturasVF

    Private cbaColor As ColorearNet

    Dim totalSellado As Double
    Dim totalImpuesto As Double

    Dim listadoNumFacturas As New List(Of String)
    Dim NombreServer As String
    Dim PathFirma As String = ""

    'Variables para consulta
    Dim filtroEstado As String = False
    Dim filtroFacturasTickets As String
    Dim MiDS As DataSet
    Dim CurrentIndex As Integer = 0
    Dim NumPage As Integer = 15
    Dim FiltroFechas As String = ".."
    Dim WithEvents mThreadCarga As Threading.Thread

    Dim bHayValorSeleccionadoCliente As Boolean = False
    Friend cadenaSQLOtros As String = ""
    Dim bsFacturas As New BindingSource

    Friend conexionPG As Npgsql.NpgsqlConnection

    Dim bCargarDatosCliente As Boolean = False
    Dim cValorMaximo As String = ""
    Dim cDatosAEUAOtrosEstados As String = ""
    Dim cMotivo As String = ""
    Dim CodPais As String = ""
    Dim emisor As EmisorPV
    Dim desactivartmr As Boolean
    Dim XMLASELLAR As String
    Dim XMLFIRMADO_PATH As String
    Dim xDocEnviado As System.Xml.XmlDocument = Nothing


    Public Sub New(bd As ConexionNet)

        InitializeComponent()
        '------------------------------------
        Principal.con = bd._conexion
        Principal.bd = bd
        '------------------------------------

        lanzarPrincipal()
    End Sub

    Public Sub lanzarPrincipal()

        colorearForm()
        cbaColor = New ColorearNet(Principal.con, Principal.disco_num, Principal.procesador, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & "" & "." & Me.GetType.ToString)
        cbaColor.ColorearFormulario(Me)
        oColorDUX = cbaColor
        ' Passes the form's current size and the screen's working area, which excludes the
        ' taskbar, so the resize is relative to the usable screen space.
        Principal.tam.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height, True)

    End Sub
End Class
