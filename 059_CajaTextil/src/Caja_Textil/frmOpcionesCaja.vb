' Builds a window for cash-register options, placed and sized by its caller, with its controls
' declared below. The constructor drives setup in a fixed order: it creates the colorizer, builds
' and colors the controls, resizes and positions the window, translates the text, and then stores
' the session object. Several numeric settings come from NumberTable when the fields are
' initialized, before the constructor body runs. Translation and the shared language object go
' through GlobalState.
Imports Billing

Namespace Caja_Textil
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmOpcionesCaja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the caller's emp argument, stored only after translation has finished.
    ''' </summary>
    Private _cajaSesion As GlobalState.PanelItem

    Private _colorizer As Utilidades.Colorear
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents cmdDevolucion As System.Windows.Forms.Button
    Friend WithEvents cmdModificacion As System.Windows.Forms.Button
    Friend WithEvents cmdCambioCliente As System.Windows.Forms.Button
    Friend WithEvents cmdCajaInicial As System.Windows.Forms.Button
    Friend WithEvents cmdBorrar As System.Windows.Forms.Button
    Friend WithEvents cmdObservaciones As System.Windows.Forms.Button
    Friend WithEvents cmdGastos As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optPosicion As System.Windows.Forms.RadioButton
    Friend WithEvents optNombre As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents slDiasCad As System.Windows.Forms.TrackBar
    Friend WithEvents lbldiasCad As System.Windows.Forms.Label
    Friend WithEvents chkLineaXProducto As System.Windows.Forms.CheckBox
    Friend WithEvents chkPideCantidad As System.Windows.Forms.CheckBox
    Friend WithEvents lblDiasTarjetaRegalo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents slCadTarjetaRegalo As System.Windows.Forms.TrackBar
    Friend WithEvents cmdConteoCierre As System.Windows.Forms.Button
    Friend WithEvents cmdArreglosPendientes As System.Windows.Forms.Button
    Friend WithEvents lblDiasDevolucion As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents slDiasDevolucion As System.Windows.Forms.TrackBar
    Friend WithEvents LocucionVozMini5 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini4 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini3 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini2 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini1 As LocucionVoz.LocucionVozMini
    Friend WithEvents cmdValeDescuento As System.Windows.Forms.Button
    Friend WithEvents cmdPresupuesto As System.Windows.Forms.Button
    Friend WithEvents cmdTarjetasRegalo As System.Windows.Forms.Button
    Friend WithEvents LocucionVozMini6 As LocucionVoz.LocucionVozMini
    Friend WithEvents chkPwdCambioEmpleado As System.Windows.Forms.CheckBox

    Private _cashierNumber As Integer
    Private _shopNumber As Integer
    Private _pointOfSaleNumber As Integer

    Private _utilities As Utilidades.Utilidades1

    Private _isInitialized As Boolean

    Private _currentText As String = ""
    ''' <summary>
    ''' These three limits are read once from NumberTable during field initialization, which VB runs
    ''' after MyBase.New and before the rest of the constructor.
    ''' </summary>
    Private _maxCashAmount As Long = NumberTable.GetNumber(34464)
    Private _minCashAmount As Long = NumberTable.GetNumber(34468)
    Private _cashDifferenceLimit As Long = NumberTable.GetNumber(34472)

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal emp As Object)
        MyBase.New()

        ' esBoleta is set before any control exists, so code run during InitializeComponent or
        ' translation can already read it.
        esBoleta = NumberTable.GetNumber(34460) <> 0

        ' The colorizer must exist before lanzarPrincipal, which calls ColorearFormulario. Its
        ' last argument is a key built from the assembly name, a table string and the form's full
        ' type name.
        _colorizer = New Utilidades.Colorear(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & StringTable.GetString(7922) & Me.GetType.ToString)

        '' REALIZAMOS EL CAMBIO DE TAMAÑO
        lanzarPrincipal(tamaño, posicion)

        ' Translation runs after lanzarPrincipal because TraducirFormulario needs the controls
        ' that InitializeComponent creates.
        ApplyTranslation()

        _cajaSesion = emp
        'Inicializamos las cadios de los controles
        Me.Text = lblTitulo.Text

    End Sub

    ''' <summary>
    ''' Leaves the designer text in place when ReceiptType is exactly "castellano".
    ''' </summary>
    Private Sub ApplyTranslation()

        'TRADUCIMOS EL FORMULARIO AL IDIOMA DEL USUARIO
        If GlobalState.ReceiptType <> "castellano" Then
            ' Each call replaces the shared GlobalState.Language with a new Idiomas instance, so
            ' any other form reading it afterwards sees this one.
            GlobalState.Language = New Utilidades.Idiomas
            GlobalState.Language.TraducirFormulario(GlobalState.Connection, Me)
        End If

    End Sub

    ''' <summary>
    ''' Lanzar pantalla principal
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)

        InitializeComponent()

        'COLOREAMOS EL FORMULARIO
        _colorizer.ColorearFormulario(Me)

        ' Scales from the designed Width and Height to the requested size. The final flag comes
        ' from NumberTable and is passed on unchanged.
        GlobalState.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, NumberTable.GetNumber(31992) <> 0)

        ' Position is set after resizing, so the caller's point becomes the top-left corner of the
        ' final window.
        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub

End Class
End Namespace
