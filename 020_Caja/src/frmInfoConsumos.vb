' Shows a client's consumption details in one of two panels, chosen by the tipo the caller passes
' in. The constructor prepares the colour helper, builds the form, fills in the titles and client
' name, then shows either the bonos panel or the pack panel and calls that panel's fill routine.
' It also keeps references to a grid and a total text box that belong to the caller. Last, it
' switches on the base-number mode when the shared connection string matches certain text.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInfoConsumos
    Inherits System.Windows.Forms.Form

#Region "VARIABLES GLOBALES"

    ''' <summary>
    ''' Built in the constructor from the three shared colours and a key made of the assembly name,
    ''' a backslash and this form's full type name.
    ''' </summary>
    Dim colores As Utilidades.Colorear

    ''' <summary>
    ''' Stays "1" unless the constructor's connection-string check sets it to "SI".
    ''' </summary>
    Private numBase As String = "1"

    ''' <summary>
    ''' Becomes True only when the connection string contains "demo" or "icg", in any letter case.
    ''' </summary>
    Private esNumeroBase As Boolean = False

    Private components As System.ComponentModel.IContainer
    Friend WithEvents consumido As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents lblnomCliente As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents cmdAceptar As Button
    Friend WithEvents cmdCancelar As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblTitulo As Label
    Friend WithEvents lblSubTitulo As Label
    Friend WithEvents frBonos As Panel
    Friend WithEvents Label10 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents frSesiones As Panel
    Friend WithEvents lblDisponibles As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents lblUtilizadas As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents lblSesiones As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblBonoSeleccionado As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents gridBonosFam As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents nompackservicio As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents sesionesF As DataGridViewTextBoxColumn
    Friend WithEvents codpackservicio As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents utilizadasf As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents gridBonosServ As DataGridView
    Friend WithEvents numero As DataGridViewTextBoxColumn
    Friend WithEvents Fecha_Desde As DataGridViewTextBoxColumn
    Friend WithEvents Fecha_Hasta As DataGridViewTextBoxColumn
    Friend WithEvents nombrecliente As DataGridViewTextBoxColumn
    Friend WithEvents nombreservicio As DataGridViewTextBoxColumn
    Friend WithEvents fecha As DataGridViewTextBoxColumn
    Friend WithEvents nombreempleado As DataGridViewTextBoxColumn
    Friend WithEvents sesiones As DataGridViewTextBoxColumn
    Friend WithEvents codservicio As DataGridViewTextBoxColumn
    Friend WithEvents codfpago As DataGridViewTextBoxColumn
    Friend WithEvents utilizadas As DataGridViewTextBoxColumn
    Friend WithEvents precio As DataGridViewTextBoxColumn
    Friend WithEvents fpago As DataGridViewTextBoxColumn
    Friend WithEvents frPack As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents gridPack As DataGridView
    Friend WithEvents codPack As DataGridViewTextBoxColumn
    Friend WithEvents numfactura As DataGridViewTextBoxColumn
    Friend WithEvents Pack As DataGridViewTextBoxColumn
    Friend WithEvents Dia As DataGridViewTextBoxColumn
    Friend WithEvents Servicio As DataGridViewTextBoxColumn
    Friend WithEvents Empleado As DataGridViewTextBoxColumn
    Friend WithEvents ConsumidoPack As DataGridViewTextBoxColumn
    Friend WithEvents codServicioPack As DataGridViewTextBoxColumn
    Friend WithEvents codempleado As DataGridViewTextBoxColumn
    Friend WithEvents ServicioConsumido As DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Panel

    ''' <summary>
    ''' Set once from codigoCliente in the constructor.
    ''' </summary>
    Private codCliente As Long
    ''' <summary>
    ''' Holds the exact tipo text that picked which panel is shown.
    ''' </summary>
    Private tipo As String
    ''' <summary>
    ''' Holds the caller's DataGridView and TextBox objects by reference, so any change made through
    ''' these fields shows up on the caller's controls.
    ''' </summary>
    Private myGrid As DataGridView
    Private txtTotal As TextBox
    Private buscarPor As String
    Private vieneDeServicio As Long

#End Region

#Region "INICIADORES"

#Region "CONSTRUCTORES"
    Sub New(posicion As Point, tamaño As Size, ByVal titulo As String, ByVal codigoCliente As Long, ByVal nomcliente As String, _
            ByVal tipo As String, ByVal grid As DataGridView, ByVal cajatotal As TextBox)

        ' Created before InitializeComponent, so the helper exists before any control is built.
        colores = New Utilidades.Colorear(colorClaro, colorOscuro, colorGris, Reflection.Assembly.GetExecutingAssembly.GetName.Name + "\" + Me.GetType.ToString)

        ' Llamada necesaria para el diseñador.
        Me.lanzarPrincipal(tamaño, posicion)
        InitializeComponent()

        Me.codCliente = codigoCliente
        Me.lblTitulo.Text = titulo
        Me.lblSubTitulo.Text = titulo
        ' Must run after InitializeComponent, because the labels only exist from then on. It
        ' places the subtitle right after Label9's right edge: Left 10 and Width 80 on Label9 give
        ' a subtitle Left of 90.
        Me.lblSubTitulo.Left = Me.Label9.Left + Me.Label9.Width
        Me.lblnomCliente.Text = nomcliente

        Me.tipo = tipo

        ' The match is exact and case-sensitive. Any other tipo, such as "bonos", leaves both
        ' panels as the designer set them and calls neither fill routine.
        If tipo = "BONOS" Then
            Me.frBonos.Visible = True
            rellenarGridBonos()
        ElseIf tipo = "PAQUETE" Or tipo = "SERVICIO" Then
            ' Moves the pack panel onto the bonos panel's spot, so whichever panel is visible
            ' appears in the same place.
            Me.frPack.Location = Me.frBonos.Location
            Me.frPack.Visible = True
            rellenarGridPack()
        End If

        ' These are assigned only after the fill calls above, so during those calls both fields
        ' are still Nothing.
        myGrid = grid
        txtTotal = cajatotal

        ' LCase makes the check ignore case, so "DEMO" or "ICG" also match. The VB Or here checks
        ' both conditions every time.
        If LCase(Class1._conexion.ConnectionString).Contains("demo") Or LCase(Class1._conexion.ConnectionString).Contains("icg") Then
            esNumeroBase = True
            numBase = "SI"
        End If

    End Sub

#End Region

#End Region

End Class
