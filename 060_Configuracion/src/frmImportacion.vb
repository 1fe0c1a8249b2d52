' Builds an import dialog. It has a list box of source entries and three panels (customers,
' products and services) that hold field buttons, each paired with an OK and a NO picture box. It
' also has a progress panel and a completion label. The constructor stores the OleDb connection,
' source file path and destination key before the designer controls are built. It then colours and
' resizes the finished form and caches the bar colour.
Imports Utilidades
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Source file path taken from the archivoOrigen constructor argument.
    ''' </summary>
    Dim _sourceFilePath As String
    ''' <summary>
    ''' Key taken from the tablaDestino constructor argument.
    ''' </summary>
    Dim DestinationKey As String
    ''' <summary>
    ''' Bar colour read from the Colorear helper as the last step of construction.
    ''' </summary>
    Dim _barsColor As Color

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmdImportar As Button
    Friend WithEvents cmdSalir As Button
    Friend WithEvents lblImportacionFinalizada As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel5 As Panel
    ''' <summary>
    ''' Customer field buttons, each declared after its NO and OK picture boxes.
    ''' </summary>
    Friend WithEvents frClientes As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents picNO_CP As PictureBox
    Friend WithEvents picOK_CP As PictureBox
    Friend WithEvents cmd_Cliente_CP As Button
    Friend WithEvents picNo_Provincia As PictureBox
    Friend WithEvents picOK_Provincia As PictureBox
    Friend WithEvents cmd_Cliente_Provincia As Button
    Friend WithEvents picNo_Poblacion As PictureBox
    Friend WithEvents picOK_Poblacion As PictureBox
    Friend WithEvents cmd_Cliente_Poblacion As Button
    Friend WithEvents picNo_Direccion As PictureBox
    Friend WithEvents picOK_Direccion As PictureBox
    Friend WithEvents cmd_Cliente_Direccion As Button
    Friend WithEvents picNo_Email As PictureBox
    Friend WithEvents picOK_Email As PictureBox
    Friend WithEvents cmd_Cliente_Email As Button
    Friend WithEvents picNo_Movil As PictureBox
    Friend WithEvents picOK_Movil As PictureBox
    Friend WithEvents cmd_Cliente_Movil As Button
    Friend WithEvents picNo_Telefono As PictureBox
    Friend WithEvents picOK_Telefono As PictureBox
    Friend WithEvents cmd_Cliente_Telefono As Button
    Friend WithEvents picNo_Cif As PictureBox
    Friend WithEvents picOK_Cif As PictureBox
    Friend WithEvents cmd_Cliente_Cif As Button
    Friend WithEvents picNo_Comercial As PictureBox
    Friend WithEvents picOK_Comercial As PictureBox
    Friend WithEvents cmd_Cliente_Apellidos As Button
    Friend WithEvents picNo_Nombre As PictureBox
    Friend WithEvents picOK_Nombre As PictureBox
    Friend WithEvents cmd_Cliente_Nombre As Button
    ''' <summary>
    ''' Product fields follow the same NO/OK picture box and button pattern as the customer panel.
    ''' </summary>
    Friend WithEvents frProductos As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents picNO_ProdCBarras As PictureBox
    Friend WithEvents picOk_ProdCBarras As PictureBox
    Friend WithEvents cmdProd_CBarras As Button
    Friend WithEvents picNO_ProdStock As PictureBox
    Friend WithEvents picOk_ProdStock As PictureBox
    Friend WithEvents cmdProd_Stock As Button
    Friend WithEvents picNO_ProdCoste As PictureBox
    Friend WithEvents picOk_ProdCoste As PictureBox
    Friend WithEvents cmdProd_Coste As Button
    Friend WithEvents picNO_ProdImpuesto As PictureBox
    Friend WithEvents picOk_ProdImpuesto As PictureBox
    Friend WithEvents cmdProd_Impuesto As Button
    Friend WithEvents picNO_ProdPrecio As PictureBox
    Friend WithEvents picOk_ProdPrecio As PictureBox
    Friend WithEvents cmdProd_Precio As Button
    Friend WithEvents picNo_ProdNombre As PictureBox
    Friend WithEvents picOk_ProdNombre As PictureBox
    Friend WithEvents cmdProd_Nombre As Button
    ''' <summary>
    ''' These picture boxes carry a cmd prefix even though they are PictureBox controls, not
    ''' buttons.
    ''' </summary>
    Friend WithEvents frServicios As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents cmdNOServ_Impuesto As PictureBox
    Friend WithEvents cmdOKServ_Impuesto As PictureBox
    Friend WithEvents cmdServ_Impuesto As Button
    Friend WithEvents cmdNOServ_Precio As PictureBox
    Friend WithEvents cmdOKServ_Precio As PictureBox
    Friend WithEvents cmdServ_Precio As Button
    Friend WithEvents cmdNOServ_Descripcion As PictureBox
    Friend WithEvents cmdOKServ_Descripcion As PictureBox
    Friend WithEvents cmdServ_Descripcion As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lbOrigen As ListBox
    Friend WithEvents frProgreso As Panel
    Friend WithEvents progreso As ProgressBar
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblTitulo As Label
    ''' <summary>
    ''' Starts as Nothing; the constructor does not assign it.
    ''' </summary>
    Private _activeButton As Button

    ''' <summary>
    ''' The order of the steps matters: store the arguments, build the controls, colour the form,
    ''' resize it, then read the bar colour.
    ''' </summary>
    Public Sub New(con As OleDbConnection, archivoOrigen As String, tablaDestino As String, col As Colorear, tam As Redimensionar)
        MyBase.New()
        ' The three arguments are stored before InitializeComponent, so they are already set while
        ' the designer code runs.
        _connection = con
        _sourceFilePath = archivoOrigen
        DestinationKey = tablaDestino
        InitializeComponent()
        ' Colouring runs only after InitializeComponent, because the controls it walks must exist
        ' by then.
        col.ColorearFormulario(Me)
        Dim ancho As Double, alto As Double
        ' The two locals are handed to ObtenerDimensiones and then passed to CambiarTamaño as the
        ' target size, with the form's current designed size as the source size.
        tam.ObtenerDimensiones(ancho, alto)
        ' The final Boolean argument is True when the integer lookup returns any nonzero value.
        tam.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, Global.Resources.IntLiterals.GetInt(6408) <> 0)
        ancho = Me.Width : alto = Me.Height
        _barsColor = col.ObtenerColor_Barras
    End Sub
End Class
