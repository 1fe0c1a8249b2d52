' Startup and support code for the main form. The Instance properties keep one shared form;
' lanzarPrincipal then builds the controls, colours them, scales them, translates them when needed
' and caches the palette in fields. Further helpers pick a database file, derive its name and read
' the default disk and process from a configuration table. Focus and resize events keep text box
' colours and control scaling in step with the user.
Imports System.Data
Imports System.Data.OleDb
Imports UtilidadesNet
Imports System.IO

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ' Conexiones
    'Controlar el tamaño y las fuentes

    'Control de idiomas

    'Colores de Formulario
    'Instancia automática (admite solo una instancia de la clase)

    Private Sub OnTextBoxEnter(ByVal sender As Object, ByVal e As EventArgs) Handles txt_nombre.GotFocus
        ' Remembers which text box has focus, then uses late binding to set the property named by
        ' the pooled string to the focus colour.
        _focusedTextBox = CType(sender, TextBox)
        CallByName(sender, Lookup.StringPool.ReadString(1505), CallType.Let, _colorHelper.ObtenerColor_Foco)
        Dim g As Object = CallByName(sender, Lookup.StringPool.ReadString(1524), CallType.Method)
    End Sub

    ''' <summary>
    ''' Only txt_nombre is wired, so no other text box gets the focus colour or has it restored when
    ''' focus leaves.
    ''' </summary>
    Private Sub ApplyTextBoxColor(ByVal sender As Object, ByVal e As EventArgs) Handles txt_nombre.LostFocus
        CallByName(sender, Lookup.StringPool.ReadString(1505), CallType.Let, _colorHelper.ObtenercolorTextBox)
    End Sub

    ''' <summary>
    ''' The first call builds the form from these arguments. Later calls ignore their arguments and
    ''' only bring the existing form to the front.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmPrincipal
        Get
            If _defaultInstance Is Nothing Then
                _defaultInstance = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else
                _defaultInstance.Activate()
            End If
            Return _defaultInstance
        End Get
    End Property

    ' Forma en que lo abre 014_Mantenimiento; el idioma es el predeterminado, como en New().
    Public Shared ReadOnly Property Instance(ByVal bd As Utilidades.ConexionBD.ConexionBD, ByVal ut As Utilidades.Utilidades1) As frmPrincipal
        Get
            ' Passes the connection, disk and process held by the two utility objects, plus a
            ' pooled language string, to the first overload.
            Return Instance(bd.conexion, ut.disco_num, ut.proc, Lookup.StringPool.ReadString(1543))
        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent must run first, because the colouring, scaling and translation steps all
    ''' work on the controls it creates.
    ''' </summary>
    Public Sub lanzarPrincipal()
        'Propiedades del formulario

        InitializeComponent()
        _colorHelper.ColorearFormulario(Me)
        'Propiedades del formulario
        _formResizer.ObtenerDimensiones(_baseWidth, _baseHeight)

        ' Scales the form from its designed size to the dimensions the resizer reported. The
        ' result becomes the base that HandleFormResize later scales from.
        _formResizer.CambiarTamaño(Me, Me.Width, Me.Height, _baseWidth, _baseHeight, True)
        _baseWidth = Me.Width
        _baseHeight = Me.Height
        TranslateForm()
        ' color_padre and color_hijo both take their value from ObtenercolorHijo.
        _savedForeColor = _colorHelper.Obtenercolorletra
        color_padre = _colorHelper.ObtenercolorHijo
        color_resalto = _colorHelper.ObtenerColor_Resalto
        color_boton = _colorHelper.ObtenercolorFondoBoton
        color_marcoboton = _colorHelper.ObtenerColor_MarcoBoton
        color_hijo = _colorHelper.ObtenercolorHijo
        color_letra = _colorHelper.Obtenercolorletra
        color_cajatexto = _colorHelper.ObtenercolorTextBox
        color_foco = _colorHelper.ObtenerColor_Foco
        color_barra = _colorHelper.ObtenerColor_Barras
    End Sub

    ''' <summary>
    ''' Translation is skipped for "CAS". Any other language creates the manager and translates the
    ''' form through the current database connection.
    ''' </summary>
    Private Sub TranslateForm()
        '--------------------------------------------------------------------
        ' Traducción de Literales del Formulario
        '--------------------------------------------------------------------
        'Traducir formulario si procede
        If _translationLanguage <> "CAS" Then
            _languageManager = New UtilidadesNet.IdiomasNet
            _languageManager.TraducirFormulario(_databaseConnection, Me)
        End If
    End Sub

    Public Sub AbroConexionInformes()
        'abrir una segunda conexión para informes sin bloquear selects
        Dim strCadConexion As String = Lookup.StringPool.ReadString(1564)
        ' The report connection is only created here, not opened.
        _reportConnection = New OleDbConnection(strCadConexion)
    End Sub

    ''' <summary>
    ''' FilterIndex is 1-based, so 2 preselects the "*.dbc" filter. The stored connection is
    ''' replaced only after the new one opens; on failure the new one is disposed and the old one
    ''' stays in use.
    ''' </summary>
    Private Sub SelectDatabaseFile()
        Dim fileDialog As OpenFileDialog = New OpenFileDialog
        fileDialog.Title = "Selecciona fichero"
        fileDialog.InitialDirectory = Lookup.StringPool.ReadString(1877)
        fileDialog.Filter = "Ficheros campaña|cam_*.dbc|DBC files (*.dbc)|*.dbc"
        fileDialog.FilterIndex = 2
        fileDialog.RestoreDirectory = True
        If (fileDialog.ShowDialog() = DialogResult.OK) Then
            Try
                Dim path As String = fileDialog.FileName
                If (path.Length > 0) Then
                    Dim connectionString As String = "Provider=vfpoledb;Data Source=" & path
                    Dim nuevaConexion As OleDbConnection = New OleDbConnection(connectionString)
                    Try
                        nuevaConexion.Open()
                        _databaseConnection = nuevaConexion
                    Catch ex As System.Exception
                        nuevaConexion.Dispose()
                        MessageBox.Show("No se puede abrir la base de datos  " & ex.Message)
                    End Try
                End If
            Catch ex As System.Exception
                Dim result As DialogResult = MessageBox.Show("No se puede leer el Directorio  " & ex.Message)
            End Try
        Else
        End If
    End Sub

    Public Function obtenerNombreBD() As String
        Dim result As String = ""
        ' Takes the file name before the first dot and upper-cases it, so "C:\datos\ventas.dbc"
        ' gives "VENTAS". Connection strings built in SelectDatabaseFile contain "Data Source=",
        ' so for those the Database property wins instead.
        result = Split(Path.GetFileName(_databaseConnection.DataSource), ".")(0)
        If LCase(_databaseConnection.ConnectionString).Contains("databasename=") Or LCase(_databaseConnection.ConnectionString).Contains("data source=") Then
            result = _databaseConnection.Database
        End If

        Return UCase(result)
    End Function

    ''' <summary>
    ''' Both outputs are cleared first, so they stay empty when the table has no rows. The relative
    ''' path resolves against the working directory, and only the first row is read.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        ' leemos ficherio de configuracion
        Dim myConnectionString As String
        myConnectionString = "Provider=vfpoledb;Data Source=..\datos\configusu.dbf;"
        ' y creamos el primer objects objConnection
        Dim objConnection As OleDbConnection = New OleDbConnection(myConnectionString)
        Dim dtrConfUsu As DataTableReader = Nothing
        Try
            'abrimos la conexion
            objConnection.Open()
            ' miramos el dsco y procesador defectos
            Dim conex As ConexionNet = New ConexionNet(objConnection)
            dtrConfUsu = conex.ConsultaBD_DataTableReader("SELECT * FROM configusu")
            If dtrConfUsu.Read Then
                disco = CStr(dtrConfUsu.Item("DISCOSELEC"))
                procesador = CStr(dtrConfUsu.Item("PROCESO"))
            End If
        Finally
            ' Cleanup runs in Finally with no Catch, so errors reach the caller only after the
            ' reader and connection are closed.
            If dtrConfUsu IsNot Nothing Then dtrConfUsu.Dispose()
            objConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Records the size before the drag, so ResizeEnd knows where scaling starts.
    ''' </summary>
    Private Sub SaveFormSize(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        _baseWidth = Me.Width
        _baseHeight = Me.Height
    End Sub

    Private Sub HandleFormResize(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        'Mientras se redimensiona el formulario muestra con lineas punteadas el nuevo tamaño y 
        'cuando se deja de redimensionar lo ejecuta
        Dim an_ac As Double = Width
        Dim al_ac As Double = Height
        ' Puts the old size back, then scales in one step to the dragged size. For example,
        ' 800x600 dragged to 1000x750 is reset to 800x600 and then scaled to 1000x750.
        Width = CInt(_baseWidth)
        Height = CInt(_baseHeight)
        _formResizer.CambiarTamaño(Me, _baseWidth, _baseHeight, an_ac, al_ac, True)
        _baseWidth = Width
        _baseHeight = Height
    End Sub

    ''' <summary>
    ''' Handles Resize, not Load. Its empty body leaves all scaling to ResizeEnd.
    ''' </summary>
    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub

    Private Sub OnTimerTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick
        ' The timer switches itself off, so each enabling gives only one tick.
        tmrIdiomas.Enabled = False
    End Sub

    'Esta instrucción de disposicion se usa para vaciar todos los objetos 
    ' utilizados por Windows Form, que pueda tener una forma de disposición..
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose runs even if disposing the components throws.
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
