' Code-behind for the main configuration form: a single shared instance is created through
' Instance, and lanzarPrincipal must then be called to build, colour, scale and translate it.
' Click handlers either open other forms, start external programs and close this one, or write the
' chosen button to the database through _connectionHelper. _dataConnection is the database
' connection shared by these handlers. It can be swapped by ChooseDatabaseFile and is read by
' obtenerNombreBD. Report data is read through separate connections on DtoReal.mdb in the startup
' folder.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.IO
Imports UtilidadesNet
Imports Host
Imports Host.StringTable


Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Variables y propiedades"


    'Required by the Windows Form Designer

    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
        Get
            ' Only the first call builds the form; later calls ignore their arguments, bring the
            ' existing form to the front and return it.
            If _currentInstance Is Nothing Then
                _currentInstance = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else : _currentInstance.Activate()
            End If

            Return _currentInstance
        End Get
    End Property

    Public Sub lanzarPrincipal()
        InitializeComponent()
        ' InitializeComponent has to run first, because colouring and scaling walk the controls it
        ' creates.
        _colorHelper.ColorearFormulario(Me)


        _resizeHelper.ObtenerDimensiones(_formWidthBase, _formHeightBase)
        _resizeHelper.CambiarTamaño(Me, Me.Width, Me.Height, _formWidthBase, _formHeightBase, True)
        ' After scaling, the base size is replaced by the form's actual size, so any later scaling
        ' is measured from the size just applied.
        _formWidthBase = Me.Width
        _formHeightBase = Me.Height

        ApplyTranslation()
        _accentColor = _colorHelper.Obtenercolorletra

    End Sub

    Private Sub ApplyTranslation()
        ' Forms in cv_Castellano are left untranslated; every other language gets a new IdiomasNet
        ' that translates the controls using the data connection.
        If _idioma <> cv_Castellano Then
            _languageHelper = New IdiomasNet

            _languageHelper.TraducirFormulario(_dataConnection, Me)
        End If


    End Sub


    Public Sub AbroConexionInformes()
        Dim cadenaConexion As String = cs_conex_access & Application.StartupPath & "\DtoReal.mdb"
        ' The connection is only created here, not opened, so callers must open it before use.
        _reportsConnection = New OleDbConnection(cadenaConexion)
    End Sub

#End Region

    Private Sub OpenHelpFile(sender As Object, e As EventArgs) Handles lblOtros.Click, btnOtros.Click
        ' If the file is missing nothing happens and the form stays open; otherwise the file is
        ' started and the form closes with OK.
        If File.Exists(Application.StartupPath & StringTable.GetString(16013)) Then
            Dim procesoAyuda As Process = Process.Start(Application.StartupPath & StringTable.GetString(16013))
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub ShowDeleteDataDialog(sender As Object, e As EventArgs) Handles lbleliminardatosprueba.Click, btneliminardatosprueba.Click
        Dim frmEliminar As New DatosdelaEmpresa.FrmEliminarDatos(_dataConnection, _diskName, _proc, _idioma)
        ' ShowDialog is modal, so this handler returns only after the delete dialog closes.
        Dim resultado As DialogResult = frmEliminar.ShowDialog()
    End Sub

    Private Sub ShowPermissionsForm(sender As Object, e As EventArgs) Handles lblCash.Click, btnCash.Click
        ' The permissions form comes from its own Instance property and is shown modeless, so both
        ' forms stay usable.
        Dim frmPermisos As Permisos.frmPermisosAutocobro = Permisos.frmPermisosAutocobro.Instance(_dataConnection, _diskName, _proc, _idioma)
        frmPermisos.Show()
    End Sub

    Private Sub ApplyButtonColors(sender As Object, e As EventArgs) Handles btnCocina3.Click, btnCocina2.Click, btnCocina1.Click
        ' All three buttons are reset to the normal background first, so only the clicked one is
        ' left in the focus colour.
        btnCocina1.BackColor = _colorHelper.ObtenercolorFondoBoton
        btnCocina2.BackColor = _colorHelper.ObtenercolorFondoBoton
        btnCocina3.BackColor = _colorHelper.ObtenercolorFondoBoton
        ' Late binding through CallByName sets and later reads a property of the sender by name,
        ' so any of the three buttons can be handled the same way.
        CallByName(sender, StringTable.GetString(16034), CallType.Let, _colorHelper.ObtenerColor_Foco)
        _connectionHelper.GrabacionBD(StringTable.GetString(16053))
        Dim resultado As Integer = _connectionHelper.GrabacionBD(StringTable.GetString(16172) & CallByName(sender, StringTable.GetString(16314), CallType.Get) & StringTable.GetString(16321))
    End Sub

    Private Sub LaunchFileAndExit(sender As Object, e As EventArgs) Handles btnCierreAño.Click, lblCierreAño.Click
        If File.Exists(Application.StartupPath & StringTable.GetString(16324)) Then
            Dim procesoCierre As New Process()
            procesoCierre.StartInfo.FileName = Application.StartupPath & StringTable.GetString(16324)
            Dim iniciado As Boolean = procesoCierre.Start()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The rest of this handler runs only when the program file exists in the startup folder.
    ''' </summary>
    Private Sub KillAndRelaunch(sender As Object, e As EventArgs) Handles cmdAsistenteIA.Click
        Dim rutaPrograma As String = Application.StartupPath & StringTable.GetString(16351)
        If File.Exists(rutaPrograma) Then
            Dim nombreProceso As String = StringTable.GetString(16408)
            Dim procesos As Process() = Process.GetProcessesByName(nombreProceso)
            Dim argumentos As String
            Dim nuevoProceso As Process
            For Each proceso As Process In procesos
                ' A failure killing one process is swallowed so the loop still tries the remaining
                ' ones.
                Try
                    proceso.Kill()
                    proceso.WaitForExit()
                Catch ex As Exception
                End Try
            Next
            ' The one-second pause gives the killed processes time to be released before the
            ' program is started again, with an empty argument string.
            System.Threading.Thread.Sleep(1000)
            argumentos = ""
            nuevoProceso = New Process()
            nuevoProceso.StartInfo.FileName = rutaPrograma
            nuevoProceso.StartInfo.Arguments = argumentos
            Dim iniciado As Boolean = nuevoProceso.Start()
        End If
    End Sub


    Private Sub ChooseDatabaseFile()
        Dim FiltroBasedatos As New OpenFileDialog()
        FiltroBasedatos.Title = cs_Seleccionar_Configuracion_o_Copia

        FiltroBasedatos.InitialDirectory = cs_Carpeta_Raiz_Config_Accsss
        FiltroBasedatos.Filter = cs_Filtro_Config
        FiltroBasedatos.FilterIndex = 2
        FiltroBasedatos.RestoreDirectory = True

        If FiltroBasedatos.ShowDialog() = DialogResult.OK Then 'Se ha presionado Aceptar
            Try
                Dim Database As String = FiltroBasedatos.FileName()
                If Database.Length > 0 Then 'Si se ha seleccionado una Base de Datos
                    Dim NuevaConexionCadena As String = cs_conex_access & Database
                    ' The new connection replaces the previous one only once it has opened; a
                    ' failure is reported and the previous connection is kept.
                    Dim nuevaConexion As New OleDb.OleDbConnection(NuevaConexionCadena)

                    Try
                        nuevaConexion.Open()
                        _dataConnection = nuevaConexion
                    Catch ex As Exception
                        nuevaConexion.Dispose()
                        MessageBox.Show(cs_Error_carga_Configuracion_bd & ex.Message)
                    End Try
                End If

            Catch ex As Exception
                MessageBox.Show(cs_Error_carga_Configuracion_bd & ex.Message)
            End Try
        Else

        End If
    End Sub

    Public Function obtenerNombreBD() As String
        Dim NombreBBDD As String = ""
        ' Example: a DataSource of C:\Datos\conf.mdb gives conf.mdb from GetFileName, and the
        ' split keeps it whole, so CONF.MDB is returned unless a provider matches.
        NombreBBDD = Split(System.IO.Path.GetFileName(_dataConnection.DataSource), "\")(0)
        ' When either provider text appears in the lower-cased connection string, the Database
        ' property is used instead; this method only ever sets _databaseIsAccess to True.
        If LCase(_dataConnection.ConnectionString).Contains(cs_provider_microsoft_JET) Or LCase(_dataConnection.ConnectionString).Contains(cs_provider_dataOleDB) Then
            NombreBBDD = _dataConnection.Database
            _databaseIsAccess = True
        End If

        Return UCase(NombreBBDD)

    End Function

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Both outputs are cleared first, so the caller receives empty strings when the query
        ' returns no row.
        disco = ""
        procesador = ""

        Dim cadenaConexion As String = cs_conex_access & Application.StartupPath & "\DtoReal.mdb"
        Dim conexionInforme As New OleDbConnection(cadenaConexion)
        ' Open is outside the Try, so a failure to open propagates without reaching Close; once it
        ' is open, Finally always closes it.
        conexionInforme.Open()
        Try
            Dim ConexionNW As New ConexionNet(conexionInforme)
            Dim tmpResul As System.Data.DataTableReader = ConexionNW.ConsultaBD_DataTableReader(cs_Select_Eliminar_Empresa)

            ' Only the first row returned is read.
            If tmpResul.Read Then
                disco = tmpResul.Item(cv_Campo_Disco)
                procesador = tmpResul.Item(cv_Campo_procesador)

            End If
        Finally
            conexionInforme.Close()
        End Try
    End Sub

    Private Sub HandleUnusedEventA(sender As Object, e As EventArgs) Handles Me.ResizeBegin
    End Sub

    Private Sub HandleUnusedEventB(sender As Object, e As EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub HandleUnusedEventC(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub

    Private Sub OnLanguageTimerTick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        ' Disabling the timer on its first tick makes it fire once.
        tmrIdiomas.Enabled = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _componentContainer IsNot Nothing Then
                _componentContainer.Dispose()
            End If
        Finally
            ' The base Dispose sits in Finally so it still runs if disposing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
