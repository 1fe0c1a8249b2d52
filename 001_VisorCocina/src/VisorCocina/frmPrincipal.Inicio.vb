' Sets up the main form's database wrapper, colour and resize helpers and translation language,
' either from a connection the caller supplies or from one opened for the running program. Both
' constructors open the report connection and call lanzarPrincipal. They then switch the date
' format text when the connection string names one of the acceso24 files. The Load handler
' rebuilds the wrapper, shows the data folder, resets the zone selection and calls
' PantallaInicial. PantallaInicial fills the call-count grid from llamar_comenta and loads the
' other panels, and only then enables the timers. Several public properties expose plain fields
' whose defaults are -1.
Imports System.Data.OleDb
Imports PanelTactil2017.PanelTactil
Imports PanelTactil2017.Colecciones

Namespace VisorCocina
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private _isInitialized As Boolean = True

    Dim _colorNormal As Color = Color.Yellow

    ''' <summary>
    ''' Primary colour for buttons, labels and separators painted in PantallaInicial.
    ''' </summary>
    Dim _colorPrimarioDefecto As Color = Color.FromArgb(93, 173, 226)
    ''' <summary>
    ''' Only Button2 receives this colour in the code here.
    ''' </summary>
    Dim _colorHover As Color = Color.FromArgb(174, 214, 241)

    Private _defaultLevel As Integer = 4

    ''' <summary>
    ''' Shown as-is in lblSegActualizacion when the initial screen is painted.
    ''' </summary>
    Private _activeCount As Integer = 20
    ''' <summary>
    ''' Backing field for ValorZona, starting at -1.
    ''' </summary>
    Private _lastTicks As Long = -1
    Private _currentValue As Long = -1
    Private _sendValue As Long = -1

    Public numCaracteres_ImpCocina As Integer = 35
    Dim _appTitle As String = Localization.StringResources.ReadString(13154)
    Dim _fontSizeLarge As Single = 9.2F
    Dim _fontSizeSmall As Single = 7.2F

    ''' <summary>
    ''' Starts as a month/day/year pattern and becomes "DS_Cobol" when either acceso24 database is
    ''' detected, the same rule CargarGridPlatos applies to its own local format.
    ''' </summary>
    Dim _statusText As String = "MM/dd/yyyy"
    Private _isAccessDatabase As Boolean = False

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, idiomaTrad As String)

        'conexion
        _accessConnection = conexion
        ' The wrapper is built on the caller's connection, so both share that connection object.
        _conexion = New UtilidadesNet.ConexionNet(_accessConnection)
        Me._diskName = disco
        Me._configPath = proc


        ' The helper is identified by the assembly name plus "." plus this form's full type name.
        _colorizer = New UtilidadesNet.ColorearNet(_accessConnection, Me._diskName, Me._configPath, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + "." + Me.GetType.ToString) 'habra que coger el nombre del Formulario si el programa es ejecutable
        _resizer = New UtilidadesNet.RedimensionarNet(_accessConnection, Me._diskName, Me._configPath)
        Me._translationLanguage = idiomaTrad
        ' Disk and processor are joined with no separator, the same joined value
        ' ObtenerDatosOpciones_Terminal matches against terminales.disco.
        _diskProcessorKey = _diskName + _configPath
        AbroConexionInformes()
        _databaseName = obtenerNombreBD()
        lanzarPrincipal()

        ' The connection string is lower-cased first, so the file-name match ignores case.
        If LCase(_conexion._conexion.ConnectionString).Contains("acceso24.accdb") Or LCase(_conexion._conexion.ConnectionString).Contains("acceso24mdb.mdb") Then
            _isAccessDatabase = True
            _statusText = "DS_Cobol"
        End If


    End Sub

    Public Sub New()

        'Monto las conexiones
        _databaseName = ObtenerNombrePrograma()
        ObtenerDisco_Procesador(_diskName, _configPath)
        _conexion = UtilidadesNet.ConexionNet.AbrirConexionXTipoPrograma(_databaseName)
        _accessConnection = _conexion._conexion
        ReconnectMainDatabase()
        ' When the flag is set after reconnecting, the wrapper is rebuilt around _accessConnection
        ' so both refer to the same connection.
        If _isConfigChanged Then
            _conexion = New UtilidadesNet.ConexionNet(_accessConnection)
        End If

        _resizer = New UtilidadesNet.RedimensionarNet(_accessConnection, _diskName, _configPath)
        _colorizer = New UtilidadesNet.ColorearNet(_accessConnection, _diskName, _configPath, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + "." + Me.GetType.ToString) 'habra que coger el nombre del Formulario si el programa es ejecutable
        _diskProcessorKey = _diskName + _configPath
        AbroConexionInformes()
        ' "ESP" stays the language when CONFIGURACION has no codIdTr row or its Config value is
        ' null.
        _translationLanguage = "ESP" 'por defecto uso español
        Dim idiomaAux As OleDb.OleDbDataReader = _conexion.ConsultaBD("SELECT * FROM CONFIGURACION where ID_Config ='codIdTr'")
        If idiomaAux.Read Then
            _translationLanguage = IIf(IsDBNull(idiomaAux.Item("Config")), "ESP", idiomaAux.Item("Config"))
        End If
        ' The reader is closed before lanzarPrincipal runs and issues further queries on the same
        ' wrapper.
        idiomaAux.Close()
        lanzarPrincipal()
        If LCase(_conexion._conexion.ConnectionString).Contains("acceso24.accdb") Or LCase(_conexion._conexion.ConnectionString).Contains("acceso24mdb.mdb") Then
            _isAccessDatabase = True
            _statusText = "DS_Cobol"
        End If
    End Sub

    Public Property Valor As Long
        Get
            Return _currentValue
        End Get
        Set(value As Long)
            _currentValue = value
        End Set
    End Property

    Public Property valorEnvio As Long
        Get
            Return _sendValue
        End Get
        Set(value As Long)
            _sendValue = value
        End Set
    End Property

    Public Property ValorZona As Long
        Get
            Return _lastTicks
        End Get
        Set(value As Long)
            _lastTicks = value
        End Set
    End Property

    Public Property CodigoSalon As Long
        Get
            Return _salonCode
        End Get
        Set(value As Long)
            _salonCode = value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds _conexion on every load, replacing whichever wrapper the constructor left, before
    ''' any query runs.
    ''' </summary>
    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles Me.Load

        _conexion = New UtilidadesNet.ConexionNet(_accessConnection)

        ' Unlike the acceso24 checks, this Contains is case-sensitive.
        If _accessConnection.ConnectionString.Contains("Archivos.mdb") Then
            lblCarpeta.Text = _conexion._conexion.DataSource
        Else
            ' Every "\VisorCocina" segment is removed, so a startup path of C:\App\VisorCocina
            ' shows as C:\App.
            lblCarpeta.Text = Application.StartupPath.Replace("\VisorCocina", "")

        End If

        ' Set together with the "Todas las zonas" (all zones) caption before the salons are
        ' loaded.
        CodigoSalon = -2
        lblNomZona.Text = "Todas las zonas"
        cargarsalones(False)
        PantallaInicial()

    End Sub

    Public Sub CargarGridPlatos()
        Dim formatoFecha As String = "MM/dd/yyyy"
        Dim pruebas As Boolean = False
        ' Mirrors the constructors' acceso24 test, choosing the text passed to Format for every
        ' date literal below.
        If LCase(_accessConnection.ConnectionString).Contains("acceso24.accdb") Or LCase(_accessConnection.ConnectionString).Contains("acceso24mdb.mdb") Then
            pruebas = True
            formatoFecha = "DS_Cobol"
        End If
        Dim mediaApertura As Double = 0
        Dim mediaCierre As Double = 0
        Dim totalApertura As Double = 0
        Dim totalActual As Double = 0
        ' Fecha_grabacion is rebuilt from day/month/two-digit-year text into month/day/20yy plus
        ' time, so "23/10/17 14:05:00" becomes "10/23/2017 14:05:00" before CONVERT(Date) compares
        ' it with today.
        Dim sql As String = "SELECT sum(ContadorLlamadas) as total from llamar_comenta where falsi<30" _
            & " and CONVERT(Date,(SUBSTRING(Fecha_grabacion, 4, 2) + '/' + SUBSTRING (Fecha_grabacion, 1, 2) + '/20' + SUBSTRING (Fecha_grabacion, 7, 2) + ' ' + SUBSTRING(Fecha_grabacion, 10, 8))) = CONVERT(Date,'" & Format(Date.Now, formatoFecha) & "')"
        Dim Data As OleDbDataReader = _conexion.ConsultaBD(sql)
        If Data.Read Then
            mediaApertura = IIf(IsDBNull(Data.Item("total")), 0, Data.Item("total"))
        End If
        Data.Close()
        ' There is no SUM here, so only the first matching row's ContadorLlamadas is read.
        sql = "SELECT ContadorLlamadas as total from llamar_comenta where CONVERT(Date,(SUBSTRING(Fecha_grabacion, 4, 2) + '/' + SUBSTRING (Fecha_grabacion, 1, 2) + '/20' + SUBSTRING (Fecha_grabacion, 7, 2) + ' ' + SUBSTRING(Fecha_grabacion, 10, 8))) = CONVERT(Date,'" & Format(Date.Now, formatoFecha) & "')"
        Data = _conexion.ConsultaBD(sql)
        If Data.Read Then
            totalApertura = IIf(IsDBNull(Data.Item("total")), 0, Data.Item("total"))
        End If
        Data.Close()

        ' The window runs from 30 days ago through today, both ends inclusive.
        sql = "SELECT sum(ContadorLlamadas) as total from llamar_comenta where falsi<30 AND CONVERT(Date,(SUBSTRING(Fecha_grabacion, 4, 2) + '/' + SUBSTRING (Fecha_grabacion, 1, 2) + '/20' + SUBSTRING (Fecha_grabacion, 7, 2) + ' ' + SUBSTRING(Fecha_grabacion, 10, 8))) >= CONVERT(Date,'" & Format(Date.Now.AddDays(-30), formatoFecha) _
            & "') AND CONVERT(Date,(SUBSTRING(Fecha_grabacion, 4, 2) + '/' + SUBSTRING (Fecha_grabacion, 1, 2) + '/20' + SUBSTRING (Fecha_grabacion, 7, 2) + ' ' + SUBSTRING(Fecha_grabacion, 10, 8))) <= CONVERT(Date,'" & Format(Date.Now, formatoFecha) & "')"
        Data = _conexion.ConsultaBD(sql)
        If Data.Read Then
            ' The division by 30 happens only when a row is read, so a sum of 450 gives 15, and no
            ' row leaves 0.
            mediaCierre = IIf(IsDBNull(Data.Item("total")), 0, Data.Item("total")) / 30
        End If
        Data.Close()

        ' Again only the first row is read, and its value is divided by 30.
        sql = "SELECT ContadorLlamadas as total from llamar_comenta where CONVERT(Date,(SUBSTRING(Fecha_grabacion, 4, 2) + '/' + SUBSTRING (Fecha_grabacion, 1, 2) + '/20' + SUBSTRING (Fecha_grabacion, 7, 2) + ' ' + SUBSTRING(Fecha_grabacion, 10, 8))) >= CONVERT(Date,'" & Format(Date.Now.AddDays(-30), formatoFecha) _
            & "') AND CONVERT(Date,(SUBSTRING(Fecha_grabacion, 4, 2) + '/' + SUBSTRING (Fecha_grabacion, 1, 2) + '/20' + SUBSTRING (Fecha_grabacion, 7, 2) + ' ' + SUBSTRING(Fecha_grabacion, 10, 8))) <= CONVERT(Date,'" & Format(Date.Now, formatoFecha) & "')"
        Data = _conexion.ConsultaBD(sql)
        If Data.Read Then
            totalActual = IIf(IsDBNull(Data.Item("total")), 0, Data.Item("total")) / 30
        End If

        Data.Close()

        ' The grid is emptied so that the single row added next always sits at index 0.
        If gridPlatos.Rows.Count > 0 Then gridPlatos.Rows.Clear()

        Dim id As Int32 = gridPlatos.Rows.Add()
        gridPlatos.Rows(0).Cells("colApertura").Value = mediaApertura
        gridPlatos.Rows(0).Cells("colapertura_total").Value = totalApertura
        ' FormatNumber rounds to two decimals using the current culture, so 15 displays as 15.00
        ' in an English culture.
        gridPlatos.Rows(0).Cells("colCierre").Value = FormatNumber(mediaCierre, 2)
        gridPlatos.Rows(0).Cells("colCierre_total").Value = FormatNumber(totalActual, 2)
        gridPlatos.ClearSelection()

    End Sub

    ''' <summary>
    ''' Data panels are loaded before the timers start, so the first timer tick never runs ahead of
    ''' the initial fill.
    ''' </summary>
    Public Sub PantallaInicial()
        lblNumPedido.Text = ""

        CargarGridPlatos()
        LoadTerminalSettings()
        LoadActiveSales()
        CargarPedidosSalon()
        tmrHora.Enabled = True
        tmrActualizar.Enabled = True
        ' Stamps the time of this initial refresh.
        lblHora.Text = String.Format("Ultima actualización: {0}", Date.Now)
        lblSegActualizacion.Text = _activeCount
        Button1.BackColor = _colorPrimarioDefecto
        Button2.BackColor = _colorHover
        Label5.Left = 80
        Label6.Left = 80
        Label7.Left = 80
        PictureBox1.Left = 40
        PictureBox2.Left = 40
        PictureBox3.Left = 40
        PictureBox4.Left = 40
        btnMostrarSinServir.BackColor = _colorPrimarioDefecto

        '20171023 Inicializamos los paneles - Ini
        panel_salones.BackColor = Color.FromArgb(247, 247, 247)
        panelVentasActivas.ColorFondoPanel = Color.FromArgb(247, 247, 247)
        PanelSinVentas.ColorFondoPanel = Color.FromArgb(247, 247, 247)
        PanelConfig.BackColor = Color.FromArgb(247, 247, 247)
        PanelGrid.BackColor = Color.FromArgb(247, 247, 247)
        bt_salir_salones.BackColor = _colorPrimarioDefecto
        btnConfiguracion.BackColor = _colorPrimarioDefecto
        btnSalirConfig.BackColor = _colorPrimarioDefecto
        Button3.BackColor = _colorPrimarioDefecto
        btnPedidosServidos.BackColor = Color.White
        PanelSinVentas.Visible = False

        Label11.BackColor = _colorPrimarioDefecto
        Label4.BackColor = _colorPrimarioDefecto
        fr_Separacion_V1.BackColor = _colorPrimarioDefecto
        fr_Separacion_V2.BackColor = _colorPrimarioDefecto
        Label12.BackColor = _colorPrimarioDefecto
        lblNomZona.BackColor = _colorPrimarioDefecto
        fr_Separacion_H1.BackColor = _colorPrimarioDefecto
        '20171023 Inicializamos los paneles - Fin
    End Sub


    ''' <summary>
    ''' Doubling single quotes keeps a disk or processor name containing an apostrophe from ending
    ''' the SQL literal.
    ''' </summary>
    Public Sub ObtenerDatosOpciones_Terminal()
        Dim data As OleDbDataReader = _conexion.ConsultaBD("select * from terminales where disco='" & Replace(_diskName & _configPath, "'", "''") & "'")
        If data.Read Then
            ' A null Caracteres gives 1, while a missing terminal row leaves _currentFilePath
            ' unchanged.
            _currentFilePath = IIf(IsDBNull(data.Item("Caracteres")), 1, data.Item("Caracteres"))
        End If
        data.Close()
    End Sub

End Class
End Namespace
