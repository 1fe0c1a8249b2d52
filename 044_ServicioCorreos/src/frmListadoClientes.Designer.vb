Imports Helpers.Generated

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmListadoClientes
    Inherits System.Windows.Forms.Form

    Friend MainConnection As System.Data.OleDb.OleDbConnection
    Friend SecondaryConnection As System.Data.OleDb.OleDbConnection
    Friend Resizer As Utilidades.Redimensionar
    Friend Colorizer As Utilidades.Colorear
    Friend InitialVariables As New Utilidades.VariablesIniciales
    Friend Disk As String
    Friend Processor As String
    Friend BaseWidth As Double
    Friend BaseHeight As Double
    Friend TranslationLanguage As String
    Friend ExtraText As String
    Friend DefaultText As String
    Friend Translator As Utilidades.Idiomas
    Friend ButtonBorderColor As System.Drawing.Color
    Friend LetterColor As System.Drawing.Color
    Friend ModeFlag As Integer = IntResources.GetValue(13860)
    Friend HeaderText As String
    Private _components As System.ComponentModel.IContainer
    Friend WithEvents txtEmailsSeleccionados As System.Windows.Forms.TextBox
    Friend WithEvents frListaCorreos As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSeleccionados As System.Windows.Forms.TextBox
    Friend WithEvents cmdCopiarEmails As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grid_Clientes As System.Windows.Forms.DataGridView
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents botones As System.Windows.Forms.Panel
    Friend WithEvents cmdMostrarTodos As System.Windows.Forms.Button
    Friend WithEvents cmdEnviarEmail As System.Windows.Forms.Button
    Friend WithEvents cmdMostrarSeleccionados As System.Windows.Forms.Button
    Friend WithEvents cmdSoloValidos As System.Windows.Forms.Button
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents cmdAyudaHtml As System.Windows.Forms.Button
    Friend WithEvents chkMarcarTodos As System.Windows.Forms.CheckBox
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents cabecera As System.Windows.Forms.Panel
    Friend WithEvents frEspera As System.Windows.Forms.Panel
    Friend WithEvents lblCuentaEnvios As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents progreso As System.Windows.Forms.ProgressBar
    Friend WithEvents tmrEspera As System.Windows.Forms.Timer
    Friend WithEvents tmrEnvios As System.Windows.Forms.Timer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblEnviados As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblDisponibles As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Apellidos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoCliente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ultimavisita As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Importe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Visitas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Enviar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents frCumple As System.Windows.Forms.Panel
    Friend WithEvents dpCumpleaños As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Private _databaseHelper As Utilidades.ConexionBD
    Private _currentFilter As String
    Private _lastSearch As String
    Private _selectedEmails As New List(Of String)
    Private _templateName As String
    Private _sqlText As String = ""
    Private _visibleFlag As String = CStr(IntResources.GetValue(13864) <> 0)
    Private _baseSql As String
    Private _clientsDataSet As System.Data.DataSet
    Private _importLimit As Integer = IntResources.GetValue(13868)
    Private _visitLimit As Integer = IntResources.GetValue(13872)
    Private _appTitle As String = StringLiterals.GetValue(505)
    Private _mailSender As EnviarCorreo
    Friend WithEvents mThreadCarga As System.Threading.Thread

    Public Sub New(conexion As System.Data.OleDb.OleDbConnection, disco As String, proc As String, idiomaTrad As String, _sql As String, importevisible As Boolean, visitasvisible As Boolean, titulo As String, _nombre_plantilla As String, Optional _esCumple As Boolean = False)
        InitializeComponent()
        MainConnection = conexion
        _databaseHelper = New Utilidades.ConexionBD(MainConnection)
        Disk = disco
        Processor = proc
        TranslationLanguage = idiomaTrad
        Colorizer = New Utilidades.Colorear(MainConnection, Disk, Processor, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & StringLiterals.GetValue(505) & Me.GetType().ToString())
        Colorizer.ColorearFormulario(Me)
        Resizer = New Utilidades.Redimensionar(MainConnection, Disk, Processor)
        Resizer.ObtenerDimensiones(BaseWidth, BaseHeight)
        Resizer.CambiarTamaño(Me, Me.Width, Me.Height, BaseWidth, BaseHeight, IntResources.GetValue(13876) <> 0)
        BaseWidth = Me.Width
        BaseHeight = Me.Height
        ApplyTranslation()
        LetterColor = Colorizer.Obtenercolorletra
        ButtonBorderColor = cmd_Salir.FlatAppearance.BorderColor
        _baseSql = _sql
        grid_Clientes.Columns(StringLiterals.GetValue(23291)).Visible = importevisible
        grid_Clientes.Columns(StringLiterals.GetValue(21426)).Visible = visitasvisible
        lblTitulo.Text = titulo
        _templateName = _nombre_plantilla
        frCumple.Visible = _esCumple
    End Sub

    Private Sub ApplyTranslation()
        Dim comparison As Integer = StrComp(TranslationLanguage, StringLiterals.GetValue(6348), If(IntResources.GetValue(11524) <> 0, CompareMethod.Text, CompareMethod.Binary))
        If CUInt(comparison And &HFFFFFFFFL) > CUInt(IntResources.GetValue(11528) And &HFFFFFFFFL) Then
            Translator = New Utilidades.Idiomas()
            Translator.TraducirFormulario(MainConnection, Me)
        End If
    End Sub
End Class
