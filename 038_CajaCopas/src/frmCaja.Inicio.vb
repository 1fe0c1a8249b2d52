' Sets up the cash-desk form: each constructor fills the shared CashDeskHelpers fields
' (connection, its ConexionNet wrapper, branch code, license serial, resizer) and the colorizer,
' then calls lanzarPrincipal to build the controls, read the user role, and apply resizing,
' colours and translation. The parameterless constructor reads branch code and serial from the
' _clave table of Temporal.mdb and opens its own connection; the other receives them as arguments.
' Both derive the database name and prepare ReportsConnection. Order matters: the colorizer and
' resizer need the connection and codes, and lanzarPrincipal needs the colorizer and _cashierName
' already set.
Imports UtilidadesNet
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.CompilerServices
Imports App

Partial Public Class frmCaja
    Inherits Form

    ''' <summary>
    ''' Default title; lanzarPrincipal replaces it when the connection string points into a
    ''' cajacopas folder.
    ''' </summary>
    Private _pageTitle As String = StringTable.GetText(55206)

    'Requerido por el Diseñador de Windows Forms

    Private _printCopies As Integer = 1
    Private _isActive As Boolean = True
    'Si abres caja lo marco como true y borra los articulos al cerrar la caja
    Public abreCaja As Boolean = False
    Private _allowClose As Boolean = True
    Private _isProcessing As Boolean = False
    Private _elapsedTicks2 As Long = 0
    Private _firebasePath As String = ""
    Private _counter As Integer = 0

    '------------------Constructores---------------------------------

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)

        'CONEXIONES 

        CashDeskHelpers.Connection = conexion
        ' Wrapping the caller's connection lets queries such as the one in LoadSettings run over
        ' that same connection.
        CashDeskHelpers.Connection2 = New ConexionNet(CashDeskHelpers.Connection)

        CashDeskHelpers.BranchCode = disco
        CashDeskHelpers.LicenseSerial = proc
        ' The colorizer key is the assembly name, a dot, then the form's full type name including
        ' its namespace.
        _colorizer = New ColorearNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        CashDeskHelpers.Resizer = New RedimensionarNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)

        ' The language argument goes into _cashierName, which ApplyTranslation compares with
        ' "ESPAÑOL".
        _cashierName = idiomaTrad
        _diskAndProcessor = CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial
        ' Only builds the reports connection; nothing is opened here.
        AbroConexionInformes()

        ' obtenerNombreBD reads CashDeskHelpers.Connection, so it must follow the assignment
        ' above.
        _databaseName = obtenerNombreBD()
        ' Runs last because it uses _colorizer, the resizer and _cashierName.
        lanzarPrincipal()
    End Sub


    Public Sub New()
        ' BranchCode and LicenseSerial are properties passed ByRef, so VB writes the values back
        ' after the call. This must come before Resizer and the colorizer, which read them.
        ObtenerDisco_Procesador(CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)
        ' Connection is then taken from the wrapper's _conexion, so both helpers refer to one
        ' connection.
        CashDeskHelpers.Connection2 = ConexionNet.AbrirConexion()
        CashDeskHelpers.Connection = CashDeskHelpers.Connection2._conexion
        CashDeskHelpers.Resizer = New RedimensionarNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial)

        _colorizer = New ColorearNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        _diskAndProcessor = CashDeskHelpers.BranchCode & CashDeskHelpers.LicenseSerial
        AbroConexionInformes()

        _databaseName = obtenerNombreBD()
        ' Default used when _configuracion has no row or a null idioma.
        _cashierName = "ESPAÑOL"

        Dim _dtConsulta As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader("Select idioma from _configuracion")
        If _dtConsulta.Read Then
            _cashierName = IIf(IsDBNull(_dtConsulta.Item("idioma")), "ESPAÑOL", (_dtConsulta.Item("idioma")))
        End If
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Single cached form: the first call builds it with these arguments; later calls ignore the
    ''' arguments and just bring the existing form to the front.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmCaja
        Get
            If _instance Is Nothing Then
                _instance = New frmCaja(conexion, disco, proc, idiomaTrad)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property


    Public Sub lanzarPrincipal()
        InitializeComponent()
        LoadSettings()
        _colorizer.ColorearFormulario(Me)
        ' _amountTendered and _originalHeight act as the reference size passed to CambiarTamaño;
        ' afterwards they are overwritten with the form's actual size.
        CashDeskHelpers.Resizer.ObtenerDimensiones(_amountTendered, _originalHeight)

        'redimensionado
        CashDeskHelpers.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, _amountTendered, _originalHeight, True)
        _amountTendered = Me.Width
        _originalHeight = Me.Height

        ApplyTranslation()


        'color
        _savedFocusColor = _colorizer.Obtenercolorletra
        _savedFocusColor = _colorizer.Obtenercolorletra
        color_padre = _colorizer.ObtenercolorHijo
        color_resalto = _colorizer.ObtenerColor_Resalto
        color_boton = _colorizer.ObtenercolorFondoBoton
        color_marcoboton = _colorizer.ObtenerColor_MarcoBoton
        color_hijo = _colorizer.ObtenercolorHijo
        color_letra = _colorizer.Obtenercolorletra
        color_cajatexto = _colorizer.ObtenercolorTextBox
        color_foco = _colorizer.ObtenerColor_Foco
        CashDeskHelpers.BorderColor = _colorizer.ObtenerColor_MarcoBoton

        ' LCase makes the path match case-insensitive, so "C:\CAJACOPAS\" also matches.
        If LCase(CashDeskHelpers.Connection.ConnectionString).Contains("\cajacopas\mdb\") Or LCase(CashDeskHelpers.Connection.ConnectionString).Contains("\cajacopas\") Then
            _pageTitle = StringTable.GetText(14649)
        End If
    End Sub


    Private Sub ApplyTranslation()
        ' Case-sensitive comparison: any other value, including "Español", triggers translation.
        If _cashierName <> "ESPAÑOL" Then
            CashDeskHelpers.Translator = New IdiomasNet
            CashDeskHelpers.Translator.TraducirFormulario(CashDeskHelpers.Connection, Me)
        End If

    End Sub

    Public Sub AbroConexionInformes()
        ' Jet 4.0 provider on Temporal.mdb in the application's startup folder.
        Dim cadenaConexion As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Temporal.mdb"
        CashDeskHelpers.ReportsConnection = New OleDb.OleDbConnection(cadenaConexion)
    End Sub

    Private Sub SelectDatabaseFile()
        Dim ofdSelecFichero As New OpenFileDialog()

        ofdSelecFichero.Title = "Seleccion de Archivo"
        ofdSelecFichero.InitialDirectory = ("C:\CajaCopas")
        ofdSelecFichero.Filter = "Todos los archivos (*.*)|*.*|" & _
                                 "Bases de datos (*.mdb)|*.mdb"
        ' FilterIndex is 1-based, so the dialog opens with the *.mdb filter selected.
        ofdSelecFichero.FilterIndex = 2
        ofdSelecFichero.RestoreDirectory = True

        If ofdSelecFichero.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim fichero As String
                fichero = ofdSelecFichero.FileName
                If fichero.Length > 0 Then

                    Dim cadenaConexion As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & fichero

                    Dim conexionNueva As New OleDb.OleDbConnection(cadenaConexion)
                    Try
                        ' CashDeskHelpers.Connection is replaced only if Open succeeds; on failure
                        ' the new connection is disposed and the rethrown error reaches the outer
                        ' Catch, which shows it in a message box.
                        conexionNueva.Open()
                        CashDeskHelpers.Connection = conexionNueva
                    Catch ex As Exception
                        conexionNueva.Dispose()
                        Throw
                    End Try
                End If

            Catch Ex As Exception
                Dim result As DialogResult = MessageBox.Show("Error al leer el archivo: " + Ex.Message)
            End Try
        Else
            Return
        End If
    End Sub

    Public Function obtenerNombreBD() As String
        Dim nom As String = ""
        ' Keeps the file name up to its first dot, e.g. DataSource "C:\Datos\caja.copas.mdb" gives
        ' "caja", returned as "CAJA".
        nom = Split(System.IO.Path.GetFileName(CashDeskHelpers.Connection.DataSource), ".")(0)

        ' For connections under a cajacopas folder, the connection's Database value is used
        ' instead of the file name.
        If LCase(CashDeskHelpers.Connection.ConnectionString).Contains("\cajacopas\mdb\") Or LCase(CashDeskHelpers.Connection.ConnectionString).Contains("\cajacopas\") Then
            nom = CashDeskHelpers.Connection.Database
        End If
        Return UCase(nom)
    End Function


    'indica el disco y el cd key del cliente
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Cleared first so that an empty _clave table leaves both outputs as empty strings.
        disco = ""
        procesador = ""
        Dim cadenaConexion As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Temporal.mdb"
        Dim cn As New OleDb.OleDbConnection(cadenaConexion)
        ' Open is outside the Try, so a failed open throws to the caller without reaching Close.
        cn.Open()
        Try
            Dim conex As New ConexionNet(cn)
            Dim dt As System.Data.DataTableReader
            dt = conex.ConsultaBD_DataTableReader("SELECT * from _clave")
            If dt.Read Then
                disco = dt.Item("disco")
                procesador = dt.Item("proce")
            End If
        Finally
            ' Closes the connection even when the query or a read fails.
            cn.Close()
        End Try
    End Sub

    Private Sub LoadSettings()
        ' Any error in this block skips the rest of it. The role flags are only ever set to True
        ' here, never cleared.
        On Error GoTo FinConfiguracion
        Dim consulta As String = StringTable.GetText(15159)
        Dim lector As DataTableReader = CashDeskHelpers.Connection2.ConsultaBD_DataTableReader(consulta)
        If lector.Read Then
            If Not IsDBNull(lector(StringTable.GetText(13605))) Then
                ' The role column is stored before the comparisons below, and only when it is not
                ' null.
                CashDeskHelpers.CurrentUserRole = lector(StringTable.GetText(13605))
                ' Late-bound call to the Strings method whose name comes from StringTable, applied
                ' to the role value; a match with either of two texts sets HasElevatedRole.
                If NewLateBinding.LateGet(Nothing, GetType(Strings), StringTable.GetText(15304), New Object() {lector(StringTable.GetText(13605))}, Nothing, Nothing, Nothing) = StringTable.GetText(15315) Or _
                   NewLateBinding.LateGet(Nothing, GetType(Strings), StringTable.GetText(15304), New Object() {lector(StringTable.GetText(13605))}, Nothing, Nothing, Nothing) = StringTable.GetText(15324) Then
                    CashDeskHelpers.HasElevatedRole = True
                End If
                ' Compares the raw role value, not the transformed one, for HasSpecialRole.
                If lector(StringTable.GetText(13605)) = StringTable.GetText(15335) Then
                    CashDeskHelpers.HasSpecialRole = True
                End If
            End If
        End If
FinConfiguracion:
        On Error GoTo 0
    End Sub

    '-----------------------------------------------
    Private Sub HandleResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin

    End Sub

    Private Sub HandleResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub HandleResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub HandleTimerTick(sender As Object, e As System.EventArgs) Handles tmrIdiomas.Tick
        ' Disabling on the first tick makes this timer fire once each time it is enabled.
        tmrIdiomas.Enabled = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Owned components are released only on an explicit Dispose; the Finally still runs
            ' the base Form cleanup if that throws.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
