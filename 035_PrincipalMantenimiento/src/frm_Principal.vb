' Main window of a maintenance program. It gets an OleDb connection from its caller, or by letting
' the user pick a database file, and derives an uppercase database or module name from that
' connection. It then builds, colors and resizes its controls. Both constructors end in
' lanzarPrincipal, which needs _connection, _disco, _processor and _resizer already set because it
' hands them on. The shared Instance property keeps a single form and reactivates it rather than
' building a second one.
Imports System.Data.OleDb
Imports Proveedores
Imports Productos
Imports Servicios
Imports Empleados
Imports Talleres
Imports Marcas
Imports Tallas
Imports Colores
Imports Utilidades
Imports Clientes
Imports Arreglos
Imports Secciones
Imports FormasPago
Imports PackServicios
Imports PackSPA
Imports Temporadas
Imports Genero
Imports Autor
Imports Editorial
Imports Lengua
Imports Razas

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    'Variables globales principales
    Dim _connection As OleDbConnection
    ''' <summary>
    ''' Supplied by the caller in the parameterized constructor and built from the connection, disk
    ''' and processor strings in the parameterless one. It must exist before lanzarPrincipal, which
    ''' uses it without checking.
    ''' </summary>
    Dim _resizer As Redimensionar
    Dim _colorer As Colorear
    Dim _initialVariables As New VariablesIniciales
    Dim _disco As String
    Dim _processor As String
    ''' <summary>
    ''' Both sizes are handed to ObtenerDimensiones before the first resize, then overwritten with
    ''' the form's resized width and height.
    ''' </summary>
    Dim _originalWidth As Double
    Dim _originalHeight As Double
    Dim _idioma As String
    ''' <summary>
    ''' Holds the uppercase name from obtenerNombreBD. It stays empty when the parameterless
    ''' constructor ends up without a connection.
    ''' </summary>
    Dim _allowedModules As String = ""
    Dim _languages As Idiomas

    Dim _bd As String

    ''' <summary>
    ''' Shared by every caller of Instance, and only Instance assigns it; calling a constructor
    ''' directly leaves it untouched.
    ''' </summary>
    Private Shared _instancia As frm_Principal
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Expects a ready connection and resizer from the caller. conexion must not be Nothing,
    ''' because obtenerNombreBD is called here without a check and reads its DataSource.
    ''' </summary>
    Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String)

        _connection = conexion
        _disco = disco
        _processor = proc
        _resizer = tamaño
        _idioma = idiomaTrad
        ' Built only after _disco and _processor are assigned, since it combines those two
        ' fields.
        _bd = Support.KeyGenerator.Combine(_disco, _processor)
        _allowedModules = obtenerNombreBD()
        lanzarPrincipal()
        TranslateFormIfNeeded()
    End Sub

    ''' <summary>
    ''' Reads the disk and processor strings itself and asks the user for a database file.
    ''' lanzarPrincipal runs even if no file was chosen, in which case the helpers receive a Nothing
    ''' connection.
    ''' </summary>
    Public Sub New()

        ' The next line combines _disco and _processor, so it must follow this call.
        ObtenerDisco_Procesador(_disco, _processor)

        _bd = Support.KeyGenerator.Combine(_disco, _processor)
        SelectDatabaseFile()
        ' _connection is Nothing only when the dialog was not accepted or the path failed the
        ' length test. A connection whose Open threw is still assigned and passes this test.
        If _connection IsNot Nothing Then
            _allowedModules = obtenerNombreBD()
        End If
        ' Built after file selection, so it receives whatever connection resulted, possibly
        ' Nothing.
        _resizer = New Utilidades.Redimensionar(_connection, _disco, _processor)
        lanzarPrincipal()

        TranslateFormIfNeeded()
    End Sub


    ''' <summary>
    ''' The arguments matter only on the first call. Later calls ignore them and just bring the
    ''' existing form forward, so a second call with another connection still returns the form bound
    ''' to the first.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String) As frm_Principal
        Get
            If _instancia Is Nothing Then
                _instancia = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _instancia.Activate()
            End If
            Return _instancia
        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent runs first so the controls exist before DisponerSinRecursos, coloring
    ''' and resizing act on them.
    ''' </summary>
    Sub lanzarPrincipal()
        InitializeComponent()
        DisponerSinRecursos()
        _dbConnection = New Utilidades.ConexionBD(_connection)
        _colorer = New Colorear(_connection, _disco, _processor, Support.ConnectionConfig.Combine(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, Support.StringBlobReader.ReadString(1), Me.GetType().ToString))
        _colorer.ColorearFormulario(Me)

        ' The resize scales from the stored original size to the current one. The lines after it
        ' make the resized size the new baseline.
        _resizer.ObtenerDimensiones(_originalWidth, _originalHeight)
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, _originalWidth, _originalHeight, Support.ByteBlobReader.ReadInt32(0))
        'Obtenemos las dimensiones del formulario
        _originalWidth = Me.Width
        _originalHeight = Me.Height


    End Sub

    ''' <summary>
    ''' Leaves _connection set only if the dialog result matches the stored value and the chosen
    ''' path is longer than the stored threshold. The connection string is a stored prefix joined
    ''' with the path.
    ''' </summary>
    Private Sub SelectDatabaseFile()
        Dim dialogo As OpenFileDialog
        Dim archivo As String
        dialogo = New OpenFileDialog

        dialogo.Title = Support.StringBlobReader.ReadString(4)

        dialogo.InitialDirectory = Application.StartupPath
        dialogo.Filter = Support.StringBlobReader.ReadString(81)

        dialogo.FilterIndex = Support.ByteBlobReader.ReadInt32(4)
        dialogo.RestoreDirectory = Support.ByteBlobReader.ReadInt32(8)

        If dialogo.ShowDialog() = Support.ByteBlobReader.ReadInt32(12) Then
            Try
                archivo = dialogo.FileName
                If archivo.Length > Support.ByteBlobReader.ReadInt32(16) Then

                    Dim lo_connection As String
                    lo_connection = Support.KeyGenerator.Combine(Support.StringBlobReader.ReadString(142), archivo)

                    ' Assigned before Open, so a failed open still leaves a non-Nothing, unopened
                    ' connection in the field.
                    _connection = New OleDbConnection(lo_connection)

                    ' An Open failure is caught here and reported with its own message box.
                    Try
                        _connection.Open()

                    Catch lo_ex As Exception
                        MessageBox.Show(Support.KeyGenerator.Combine(Support.StringBlobReader.ReadString(235), lo_ex.Message))
                    End Try

                End If
            Catch es As Exception
                MessageBox.Show(Support.KeyGenerator.Combine(Support.StringBlobReader.ReadString(235), es.Message))

            End Try
        Else

        End If

    End Sub


    ''' <summary>
    ''' By default takes one piece of the DataSource file name. When the connection string holds
    ''' either stored marker, it uses the connection's Database property instead. The result is
    ''' always uppercased.
    ''' </summary>
    Public Function obtenerNombreBD() As String

        Dim nombre As String = ""


        nombre = Split(System.IO.Path.GetFileName(_connection.DataSource), Support.StringBlobReader.ReadString(342), Support.ByteBlobReader.ReadInt32(20), Support.ByteBlobReader.ReadInt32(24))(Support.ByteBlobReader.ReadInt32(28))

        ' The connection string is lowercased first so the marker search ignores case. Or
        ' evaluates both tests, which has no effect here.
        If LCase(_connection.ConnectionString).Contains(Support.StringBlobReader.ReadString(345)) _
           Or LCase(_connection.ConnectionString).Contains(Support.StringBlobReader.ReadString(354)) Then

            nombre = _connection.Database

        End If

        Return UCase(nombre)

    End Function

    ''' <summary>
    ''' Frees the designer components only on explicit disposal; the base Dispose in Finally runs
    ''' even if that throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Declared WithEvents so event handlers can attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents _headerPanel As System.Windows.Forms.Panel
    Friend WithEvents _flagPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _titleLabel As System.Windows.Forms.Label
    Friend WithEvents _childPanel As System.Windows.Forms.Panel
    Friend WithEvents _separatorPanelH1 As System.Windows.Forms.Panel
    Friend WithEvents _titleImageButton As System.Windows.Forms.Button
    Friend WithEvents _zoom1InfoLabel As System.Windows.Forms.Label
    Friend WithEvents _zoom4InfoLabel As System.Windows.Forms.Label
    Friend WithEvents _zoom3InfoLabel As System.Windows.Forms.Label
    Friend WithEvents _zoom2InfoLabel As System.Windows.Forms.Label
    Friend WithEvents _flagInfoLabel As System.Windows.Forms.Label
    Friend WithEvents _languageTimer As System.Windows.Forms.Timer
    Friend WithEvents _frame4Panel As System.Windows.Forms.Panel
    Friend WithEvents _languageListBox As System.Windows.Forms.ListBox
    Friend WithEvents _zoom4Button As System.Windows.Forms.Button
    Friend WithEvents _zoom3Button As System.Windows.Forms.Button
    Friend WithEvents _zoom2Button As System.Windows.Forms.Button
    Friend WithEvents _zoom1Button As System.Windows.Forms.Button
    Friend WithEvents _menuPanel As System.Windows.Forms.Panel
    Friend WithEvents _paymentMethodsButton As System.Windows.Forms.Button
    Friend WithEvents _sectionsButton As System.Windows.Forms.Button
    Friend WithEvents _suppliersButton As System.Windows.Forms.Button
    Friend WithEvents _servicesButton As System.Windows.Forms.Button
    Friend WithEvents _servicePackButton As System.Windows.Forms.Button
    Friend WithEvents _clientsButton As System.Windows.Forms.Button
    Friend WithEvents _secondaryPanel As System.Windows.Forms.Panel
    Friend WithEvents _infoLabel5 As System.Windows.Forms.Label
    Friend WithEvents _sizesButton As Button
    Friend WithEvents _workshopsButton As Button
    Friend WithEvents _spaPackButton As Button
    Friend WithEvents _seasonsButton As Button
    Friend WithEvents _publishersButton As Button
    Friend WithEvents _aiAssistantButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Created in lanzarPrincipal around the same connection the form uses.
    ''' </summary>
    Dim _dbConnection As Utilidades.ConexionBD
    Private _activeMenu As frmMenuSinli

End Class
