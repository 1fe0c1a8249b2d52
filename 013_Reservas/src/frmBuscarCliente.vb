' A search form that connects to an OleDb database and applies helper objects for colouring,
' resizing and optional translation. One constructor takes the connection, disk, processor and
' language from the caller. The other reads disk and processor over a second connection, opens its
' own connection and reads the language with a query. Both set the helpers first and finish in
' lanzarPrincipal, which uses them. Instance keeps a single live window.
Imports System.ComponentModel
Imports System.IO
Imports UtilidadesNet

Partial Public Class frmBuscarCliente
    Inherits Form

    Dim _mainConnection As OleDb.OleDbConnection
    Dim _reportConnection As OleDb.OleDbConnection
    Dim _connectionHelper As ConexionNet
    Dim _checker As ComprobacionesNet = New ComprobacionesNet
    Dim _diskProcessorKey As String
    Dim _processorName As String
    Dim _diskName As String
    Dim _lastResizeWidth As Long = -1
    Dim _lastResizeHeight As Long = -1
    Dim _resizer As RedimensionarNet
    Dim _colorizer As ColorearNet
    Private _baseHeight As Double
    Private _baseWidth As Double
    Private _translationLanguage As String
    Private _databaseName As String
    Private _translator As IdiomasNet
    Private _letterColor As Color
    Private _components As System.ComponentModel.IContainer

    Public Sub New(conexion As OleDb.OleDbConnection, disco As String, proc As String, idiomaTrad As String)

        Me._mainConnection = conexion
        _connectionHelper = New ConexionNet(_mainConnection)
        Me._diskName = disco
        Me._processorName = proc
        ' The last argument joins the assembly name, a string-table entry and this form's full
        ' type name.
        _colorizer = New ColorearNet(_mainConnection, _diskName, _processorName, Reflection.Assembly.GetExecutingAssembly.GetName().Name + StringTable.ReadString(909) & Me.GetType.ToString)
        _resizer = New RedimensionarNet(Me._mainConnection, Me._diskName, Me._processorName)
        Me._translationLanguage = idiomaTrad
        ' For example, disk "A" and processor "B" give the key "AB".
        _diskProcessorKey = _diskName & _processorName
        AbroConexionInformes()
        ' This must come after _mainConnection is assigned, because it reads that connection's
        ' DataSource.
        _databaseName = obtenerNombreBD()
        lanzarPrincipal()
    End Sub

    Public Sub New()
        ' This runs first because it fills _diskName and _processorName by reference, and the
        ' resizer and colouring helpers below are built from those values.
        ObtenerDisco_Procesador(_diskName, _processorName)
        _connectionHelper = ConexionNet.AbrirConexion
        Me._mainConnection = _connectionHelper._conexion
        _resizer = New RedimensionarNet(Me._mainConnection, Me._diskName, Me._processorName)
        _colorizer = New ColorearNet(Me._mainConnection, Me._diskName, Me._processorName, Reflection.Assembly.GetExecutingAssembly.GetName().Name + StringTable.ReadString(909) & Me.GetType.ToString)
        _diskProcessorKey = _diskName & _processorName
        AbroConexionInformes()
        _databaseName = obtenerNombreBD()
        ' The default entry is set first, and only the first row of the query can replace it. A
        ' DBNull value there keeps the default.
        Me._translationLanguage = StringTable.ReadString(165)
        Dim reader = _connectionHelper.ConsultaBD_DataTableReader(StringTable.ReadString(5776))
        If (reader.Read()) Then
            Me._translationLanguage = IIf(IsDBNull(reader.Item(StringTable.ReadString(5831))), StringTable.ReadString(165), reader.Item(StringTable.ReadString(5831)))
        End If
        lanzarPrincipal()
    End Sub

    Private Shared _instance As frmBuscarCliente
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmBuscarCliente
        Get
            ' Only the first call, or the first after the form is closed, builds the form; the
            ' arguments of later calls are ignored and the open window is just brought forward.
            If _instance Is Nothing OrElse _instance.IsDisposed Then
                _instance = New frmBuscarCliente(conexion, disco, proc, idiomaTrad)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent has to come before colouring, resizing and translation, because all
    ''' three work on the controls it creates.
    ''' </summary>
    Sub lanzarPrincipal()
        InitializeComponent()
        _colorizer.ColorearFormulario(Me)
        ' The base width and height are filled by reference, and the next line adds 200 to each.
        _resizer.ObtenerDimensiones(Me._baseWidth, Me._baseHeight)
        ' For example, stored dimensions of 800 by 600 are passed as 1000 by 800.
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, Me._baseWidth + 200, Me._baseHeight + 200, True)
        ' From here on, the base fields hold the form's actual size after resizing, not the stored
        ' values.
        Me._baseWidth = Me.Width
        Me._baseHeight = Me.Height
        TranslateForm()
        _letterColor = _colorizer.Obtenercolorletra()

    End Sub


    Private Sub TranslateForm()

        ' _translator is created only when the language differs from the default entry, so
        ' otherwise it stays Nothing.
        If _translationLanguage <> StringTable.ReadString(165) Then
            _translator = New IdiomasNet()
            _translator.TraducirFormulario(_mainConnection, Me)
        End If

    End Sub

    Sub AbroConexionInformes()

        Dim conexionReportes = StringTable.ReadString(186)
        ' The report connection object is only created here; this method does not open it.
        _reportConnection = New OleDb.OleDbConnection(conexionReportes)

    End Sub
    ''' <summary>
    ''' When a file is chosen, _mainConnection points at it. _connectionHelper, _colorizer and
    ''' _resizer keep the connection object they were given at construction.
    ''' </summary>
    Private Sub SelectDatabaseFile()

        Dim FD_OpenFichero As System.Windows.Forms.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()

        FD_OpenFichero.Title = StringTable.ReadString(348)
        FD_OpenFichero.InitialDirectory = StringTable.ReadString(425)
        FD_OpenFichero.Filter = StringTable.ReadString(466)
        ' FilterIndex is one-based, so 2 picks the second description and pattern pair in Filter.
        FD_OpenFichero.FilterIndex = 2
        FD_OpenFichero.RestoreDirectory = True

        If FD_OpenFichero.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Try

                Dim Fichero As String
                Fichero = FD_OpenFichero.FileName
                ' An empty path skips building the connection, so _mainConnection is left
                ' unchanged.
                If Fichero.Length > 0 Then

                    Dim connectstring As String = StringTable.ReadString(527) & Fichero
                    _mainConnection = New OleDb.OleDbConnection(connectstring)

                    Try

                        _mainConnection.Open()

                    Catch ex As Exception

                        MessageBox.Show(StringTable.ReadString(620) & ex.Message)

                    End Try

                End If

            Catch ex As Exception

                MessageBox.Show(StringTable.ReadString(620) & ex.Message)

            End Try

        End If

    End Sub

    Function obtenerNombreBD() As String

        Dim nombre As String = ""
        ' Takes the file name without its folder, keeps the text before the first separator and
        ' upper-cases it. If the separator is absent, the whole file name is kept.
        nombre = Split(Path.GetFileName(_mainConnection.DataSource), StringTable.ReadString(727), -1, CompareMethod.Binary)(0)
        Return UCase(nombre)

    End Function

    ''' <summary>
    ''' Both outputs are cleared first, so they stay empty when the query returns no row.
    ''' </summary>
    Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)

        disco = ""
        procesador = ""
        Dim conexionLocal As OleDb.OleDbConnection
        Dim conecLocal As ConexionNet

        Dim conexionBuenaLocal = StringTable.ReadString(186)
        conexionLocal = New OleDb.OleDbConnection(conexionBuenaLocal)
        ' Open sits outside the Try, so if it fails, the exception propagates without reaching the
        ' Finally close.
        conexionLocal.Open()
        Try
            conecLocal = New ConexionNet(conexionLocal)
            Dim reader As DataTableReader = conecLocal.ConsultaBD_DataTableReader(StringTable.ReadString(730))
            If reader.Read() Then

                disco = reader.Item(StringTable.ReadString(791))
                procesador = reader.Item(StringTable.ReadString(802))

            End If
        Finally
            conexionLocal.Close()
        End Try

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Contained components are disposed only on an explicit dispose. The Finally ensures
            ' the base form still disposes if that step throws.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
