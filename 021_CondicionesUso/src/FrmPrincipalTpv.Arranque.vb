' Startup for the point-of-sale main form. Each constructor sets up the connection, the disk and
' process strings, and the colour and resize helpers, then calls lanzarPrincipal. lanzarPrincipal
' builds the controls, colours them, scales them and translates them. The shared Instance property
' keeps a single open form. The resize handlers remember the last size so each manual resize is
' rescaled by the helper. Load prepares the title layout.
Imports UtilidadesNet

Partial Public Class FrmPrincipalTpv
    Dim _conexion As OleDb.OleDbConnection
    Dim _c As ConexionNet
    Dim _disco As String
    Dim _proc As String
    Dim _Redi As RedimensionarNet
    Dim _color As ColorearNet
    Dim _Width As Double
    Dim _height As Double
    Dim _idioma As String
    Dim _baseDatosDefecto As String
    Dim _connInformes As OleDb.OleDbConnection
    Dim _bd As String
    Dim _traduc As IdiomasNet
    Dim _tamañoFuente As Drawing.Color
    Dim _ColorFuente As Drawing.Color
    ''' <summary>
    ''' Holds the form that the Instance property returns. A disposed form counts as absent.
    ''' </summary>
    Private Shared _Instance As FrmPrincipalTpv

    ''' <summary>
    ''' Uses the resize helper passed in by the caller. lanzarPrincipal runs last because it needs
    ''' _color, _Redi and _idioma to be set.
    ''' </summary>
    Public Sub New(conexion As OleDb.OleDbConnection, disco As String, proc As String, tamaño As RedimensionarNet, idiomaTrad As String)
        _conexion = conexion
        _c = New ConexionNet(_conexion)
        _disco = disco
        _proc = proc
        _color = New ColorearNet(_conexion, _disco, _proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        _Redi = tamaño
        _idioma = idiomaTrad
        _bd = _disco & _proc
        AbroConexionInformes()
        _baseDatosDefecto = obtenerNombreBD()
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Same as the previous constructor, except that it builds its own resize helper from the given
    ''' connection, disk and process.
    ''' </summary>
    Public Sub New(conexion As OleDb.OleDbConnection, disco As String, proc As String, idiomaTrad As String)
        _conexion = conexion
        _c = New ConexionNet(_conexion)
        _disco = disco
        _proc = proc
        _color = New ColorearNet(_conexion, _disco, _proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        _Redi = New RedimensionarNet(_conexion, _disco, _proc)
        _idioma = idiomaTrad
        _bd = _disco & _proc
        AbroConexionInformes()
        _baseDatosDefecto = obtenerNombreBD()
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' _disco and _proc are read first because the resize and colour helpers need them.
    ''' </summary>
    Public Sub New()
        ObtenerDisco_Procesador(_disco, _proc)
        _c = ConexionNet.AbrirConexion
        _conexion = _c._conexion
        _Redi = New RedimensionarNet(_conexion, _disco, _proc)
        _color = New ColorearNet(_conexion, _disco, _proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        _bd = _disco & _proc
        AbroConexionInformes()
        _baseDatosDefecto = obtenerNombreBD()
        _idioma = MULTIDIOMA_NO_DEFINIDO
        ' If the default-translation query returns no row, or returns a null element, _idioma
        ' stays MULTIDIOMA_NO_DEFINIDO and the form is not translated.
        Dim r As OleDb.OleDbDataReader = _c.ConsultaBD(Traduccion.TRADUCCION_DISPONIBLE_PORDEFECTO)
        If r.Read Then
            _idioma = IIf(IsDBNull(r(ELEMENTO_TRADUCCION)), MULTIDIOMA_NO_DEFINIDO, r(ELEMENTO_TRADUCCION))
        End If
        r.Close()
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Every call returns the same shared form until it is closed. Later calls only activate it
    ''' and ignore their arguments.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As OleDb.OleDbConnection, disco As String, proc As String, idiomaTrad As String) As FrmPrincipalTpv
        Get
            ' A form the user has closed is disposed, so the next call builds a new one with the
            ' new arguments.
            If _Instance Is Nothing OrElse _Instance.IsDisposed Then
                _Instance = New FrmPrincipalTpv(conexion, disco, proc, idiomaTrad)
            Else
                _Instance.Activate()
            End If
            Return _Instance
        End Get
    End Property

    ''' <summary>
    ''' The controls must exist before colouring, resizing and translating can act on them.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        _color.ColorearFormulario(Me)
        ' Fills _Width and _height with the target size. The next line scales the form from its
        ' designer size to that target.
        _Redi.ObtenerDimensiones(_Width, _height)
        _Redi.CambiarTamaño(Me, Me.Width, Me.Height, _Width, _height, True)
        ' Replaces the target with the real size, so the first ResizeBegin/ResizeEnd pair starts
        ' from what is on screen.
        _Width = Me.Width
        _height = Me.Height
        TraducirFormulario()
        _ColorFuente = _color.Obtenercolorletra
    End Sub

    Private Sub TraducirFormulario()
        If Not _idioma = MULTIDIOMA_NO_DEFINIDO Then
            _traduc = New IdiomasNet
            _traduc.TraducirFormulario(_conexion, Me)
        End If
    End Sub


    ''' <summary>
    ''' Only creates the reports connection. It is not opened here.
    ''' </summary>
    Public Sub AbroConexionInformes()
        Dim stringConexion As String = Cadena_Conexion_informes
        _connInformes = New OleDb.OleDbConnection(stringConexion)
    End Sub

    ''' <summary>
    ''' Swaps _conexion for the chosen database file. If opening it fails, the new connection is
    ''' disposed and the previous one is put back. Cancelling the dialog changes nothing.
    ''' </summary>
    Private Sub CargarBD()
        Dim newFileOperation As New OpenFileDialog()

        newFileOperation.Title = NODO_SELECCIONE_BD
        newFileOperation.InitialDirectory = Ruta_Menus
        newFileOperation.Filter = TXT_FILTRO_TTX
        ' Preselects the second entry of the filter list.
        newFileOperation.FilterIndex = 2
        newFileOperation.RestoreDirectory = True

        If newFileOperation.ShowDialog() = DialogResult.OK Then
            Try
                Dim sFname As String = newFileOperation.FileName
                If sFname.Length > 0 Then
                    Dim cns_tmp As String = MDB_PROV & sFname
                    Dim anterior As OleDb.OleDbConnection = _conexion
                    _conexion = New OleDb.OleDbConnection(cns_tmp)

                    Try
                        _conexion.Open()
                    Catch ex As Exception
                        _conexion.Dispose()
                        _conexion = anterior
                        MessageBox.Show(ERROR_LEER_FICHERO & ex.Message)
                    End Try

                End If
            Catch Exp As Exception
                MessageBox.Show(ERROR_LEER_FICHERO & Exp.Message)
            End Try
        Else
            Exit Sub
        End If
    End Sub

    Public Function obtenerNombreBD() As String
        Dim bd As String = ""
        ' The file name keeps its extension. For example, a data source ending in Ventas.mdb gives
        ' VENTAS.MDB when BARRA_INVERTIDA does not occur in it.
        bd = Split(IO.Path.GetFileName(_conexion.DataSource), BARRA_INVERTIDA)(0)
        Return UCase(bd)
    End Function

    ''' <summary>
    ''' Uses its own temporary connection, which Finally closes even if the query throws. With no
    ''' user row, both outputs stay empty strings.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim stringConexion As String = Cadena_Conexion_informes
        Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(stringConexion)
        conn.Open()
        Try
            Dim cons As New ConexionNet(conn)
            Dim r As OleDb.OleDbDataReader = cons.ConsultaBD(ODBC_MENUS_CONSULTAR_DATOS_USUARIO)
            If r.Read Then
                disco = r(ODBC_DATOS_USUARIO_PROCESO_MENU)
                procesador = r(ODBC_DATOS_USUARIO_PROCESO_PROCESADOR)
            End If
            r.Close()
        Finally
            conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Records the size before the drag starts. ResizeEnd scales from this size.
    ''' </summary>
    Private Sub FrmPrincipalTpv_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        _Width = Me.Width
        _height = Me.Height
    End Sub

    Private Sub FrmPrincipalTpv_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        ' Abierta por el constructor de frmPrincipalTPV.vb (sin _Redi), la ventana no se reescala, como allí.
        If _Redi Is Nothing Then Exit Sub
        Dim w As Double
        Dim h As Double
        ' The dragged size is captured, then the old size is restored. This lets CambiarTamaño
        ' scale controls from old to new. For example, 800×600 dragged to 1000×750 is reset to
        ' 800×600 and then scaled to 1000×750.
        w = Me.Width
        h = Me.Height
        Me.Width = _Width
        Me.Height = _height
        _Redi.CambiarTamaño(Me, _Width, _height, w, h, True)
        ' Stores the result as the base for the next resize.
        _Width = Me.Width
        _height = Me.Height
    End Sub

    Private Sub FrmPrincipalTpv_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub


    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        ' Turns itself off on the first tick, so the timer fires only once per enabling.
        tmrIdiomas.Enabled = False
    End Sub


    Private Sub FrmPrincipalTpv_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' El constructor de frmPrincipalTPV.vb (el de 027) no usa _conexion ni crea este diseño.
        If _conexion Is Nothing Then Exit Sub
        ' Rebuilds the helper from the current _conexion, which CargarBD may have replaced.
        _c = New ConexionNet(_conexion)
        PantallaInicial()
    End Sub

    Public Sub PantallaInicial()
        ' Places the title right after the picture box's right edge.
        lblTitulo.Left = PictureBox2.Left + PictureBox2.Width

        Me.LineaHorizontal1.ColorLinea = _color.ObtenerColor_Barras

    End Sub

End Class
