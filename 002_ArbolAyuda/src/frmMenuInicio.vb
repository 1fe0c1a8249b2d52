' Builds a collapsible side menu whose tree of categories is read from a menu table in a
' parameters database and shown in trvEnlaces. Either constructor gathers the connection, install
' paths and resize helper, works out the database name, then calls lanzarPrincipal to build,
' colour and resize the controls. On Load, the database name picks TipoNivel, CargarTreeView turns
' that into table names and a sort order and fills dataSetArbol, and CargarMenu walks those rows
' recursively from parent id 0. picIzq and picDer switch the window between its full menu size and
' a strip just wide enough for picDer, and ConsultaTexto and ConsultaAudio join the table names
' stored for one idRespuesta.
Imports System.Data.OleDb

Public Class frmMenuInicio

    Private _conexion As OleDbConnection
    Private cls_conexion As ConexionNet
    Private disco_ppal As String
    Private procesador_ppal As String
    Private redim_ppal As RedimensionarNet
    Private NombreBD As String = ""
    Private idioma As String = ""
    Private LlamadaDesdePpal As String = ""
    Private colorear As ColorearNet
    Private FactorX As Double
    Private FactorY As Double
    Private idiomaTrad As String
    Private traductor As IdiomasNet
    Private ruta As String

    ''' <summary>
    ''' The single shared form returned by Instance; nothing in this class ever clears it.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmMenuInicio

    'DATOS BASE DE DATOS PARA ARBOL
    Private dataSetArbol As DataSet
    Private dataTableArbol As DataTable


    Public lstCategoria As List(Of Categoria)

    Private PrimeraVez As Boolean = True
    ''' <summary>
    ''' Ranges from 1 to 5 and is set in Load from the database name; CargarTreeView uses it to pick
    ''' the menu and procedure tables.
    ''' </summary>
    Private TipoNivel As Integer = 1


    ''' <summary>
    ''' These defaults match TipoNivel 1, and CargarTreeView overwrites them whenever TipoNivel is 1
    ''' to 5.
    ''' </summary>
    Private ProcMenu As String = "ArbolInventarios"
    Private Duracion As String = "3500"
    Private ProcProcedimientos As String = "ArbolProcInventario"
    Private IdActual As Integer = -1
    Private TablaActual As String = ""
    ''' <summary>
    ''' Load replaces these with a width of 300 and the form's current height, and picDer_Click
    ''' restores the window to them.
    ''' </summary>
    Private AltoVentana As Integer = 768
    Private AnchoVentana As Integer = 1024


    ''' <summary>
    ''' The first call builds the form from the arguments; later calls ignore every argument and
    ''' only activate the existing form.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As RedimensionarNet, ByVal idiomaTrad As String) As frmMenuInicio
        Get
            If m_vb6FormDefInstance Is Nothing Then
                m_vb6FormDefInstance = New frmMenuInicio(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                m_vb6FormDefInstance.Activate()
            End If
            Return m_vb6FormDefInstance
        End Get
    End Property


    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As RedimensionarNet, ByVal idiomaTrad As String)
        MyBase.New()

        Me._conexion = conexion
        Me.disco_ppal = disco
        Me.procesador_ppal = proc
        Me.redim_ppal = tamaño
        Me.idiomaTrad = idiomaTrad
        ' disco and proc are joined with nothing in between.
        Me.ruta = disco_ppal & procesador_ppal

        cls_conexion = New ConexionNet(_conexion)
        ' obtenerNombreBD reads _conexion, so the connection must be stored first.
        nombreBD = obtenerNombreBD()
        colorear = New ColorearNet(Me._conexion, disco_ppal, procesador_ppal, Reflection.Assembly.GetExecutingAssembly().GetName().Name & " " & Me.GetType.ToString)

        ' colorear must exist before this call, because lanzarPrincipal colours the form straight
        ' after InitializeComponent.
        Me.lanzarPrincipal()

        ' Translation runs after lanzarPrincipal so that the controls it walks already exist.
        Me.traducirFormulario()

    End Sub


    ''' <summary>
    ''' Reads the install paths from datos.mdb, opens its own connection through ConexionNet and
    ''' builds its own resize helper; this path never calls traducirFormulario.
    ''' </summary>
    Sub New()

        MyBase.New()

        ' If the lookup fails, both fields stay empty and construction goes on with them.
        Me.ObtenerDisco_Procesador(disco_ppal, procesador_ppal)
        Me.cls_conexion = ConexionNet.AbrirConexion()
        _conexion = cls_conexion._conexion
        Me.redim_ppal = New RedimensionarNet(Me._conexion, disco_ppal, procesador_ppal)
        colorear = New ColorearNet(Me._conexion, disco_ppal, procesador_ppal, Reflection.Assembly.GetExecutingAssembly().GetName().Name & " " & Me.GetType.ToString)

        nombreBD = obtenerNombreBD()

        Me.lanzarPrincipal()

    End Sub


    Public Sub lanzarPrincipal()

        InitializeComponent()
        colorear.ColorearFormulario(Me)

        ' The form's designed size and the primary screen's working area are passed so the helper
        ' can scale the controls.
        Me.redim_ppal.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height, True)

    End Sub


    ''' <summary>
    ''' Takes the first row of configuracion from datos.mdb in the folder above the startup path. On
    ''' any exception it starts aplicacion.exe from the startup folder and returns both values as
    ''' "". A null column fails its string conversion and so also lands in the catch.
    ''' </summary>
    Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim conn As String = "provider=Microsoft.Jet.OLEDB.4.0; data source=" & Application.StartupPath & "\..\datos.mdb"
        Dim conexion As OleDbConnection = Nothing
        Dim resultado As OleDbDataReader = Nothing

        Try

            conexion = New OleDbConnection(conn)
            conexion.Open()

            Dim cls_conexion As New ConexionNet(conexion)

            resultado = cls_conexion.ConsultaBD("SELECT disco, procesador FROM configuracion")

            If resultado.Read Then
                disco = resultado.Item("disco")
                procesador = resultado.Item("procesador")
            End If

            conexion.Close()

        Catch ex As Exception

            Process.Start(Application.StartupPath + "\aplicacion.exe")
        Finally
            ' The reader is closed before its connection; closing a connection that was already
            ' closed above has no effect.
            If resultado IsNot Nothing Then resultado.Close()
            If conexion IsNot Nothing Then conexion.Close()
        End Try


    End Sub


    Function obtenerNombreBD() As String
        Dim nombre_bd As String = ""

        ' The extension is dropped, so a data source ending in "inventario.mdb" gives
        ' "INVENTARIO". SQL Server providers use the database name instead.
        nombre_bd = Split(System.IO.Path.GetFileNameWithoutExtension(_conexion.DataSource), "\")(0)


        ' Both tests are always evaluated, and the text match ignores case.
        If LCase(_conexion.ConnectionString).Contains("sqlclient") Or LCase(_conexion.ConnectionString).Contains("sqloledb") Then
            nombre_bd = _conexion.Database
        End If


        ' Upper case matches the literal names in CargarTreeView's Select Case.
        Return UCase(nombre_bd)

    End Function

    Private Sub traducirFormulario()

        ' Any language other than this exact text triggers translation, including an empty string.
        If idiomaTrad <> "EspañolEspaña" Then

            traductor = New IdiomasNet()
            traductor.TraducirFormulario(Me._conexion, Me)
        End If
    End Sub


    Private Sub picDer_Click(sender As Object, e As EventArgs) Handles picDer.Click

        ' Restores the window to the size saved in Load, against the screen's left edge.
        Me.Left = 0
        Me.Height = AltoVentana
        Me.Width = AnchoVentana

        GroupBox1.Width = AnchoVentana - 2
        GroupBox1.Height = AltoVentana

        picIzq.Visible = True
        picDer.Visible = False

    End Sub

    Private Sub picIzq_Click(sender As Object, e As EventArgs) Handles picIzq.Click

        ' Shrinks the window around picDer: a picDer 32 pixels square gives a window 40 wide and
        ' 36 high.
        Me.Height = picDer.Height + 4
        GroupBox1.Height = Me.Height
        Me.Left = 0
        Me.Width = picDer.Width + 8
        GroupBox1.Width = Me.Width - 2

        picDer.Visible = True
        picIzq.Visible = False

    End Sub

    Private Sub frmMenuInicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        trvEnlaces.BorderStyle = BorderStyle.None

        ' The expanded width is fixed at 300, and the height the form has on Load becomes the
        ' expanded height.
        AnchoVentana = 300
        AltoVentana = Me.Height

        GroupBox1.Left = 1
        GroupBox1.Width = AnchoVentana - 2

        trvEnlaces.Width = AnchoVentana - 8
        trvEnlaces.Left = 1

        Me.Width = AnchoVentana

        picDer.Visible = False
        picIzq.Visible = True
        ' Puts picIzq at the tree's right edge: with the tree 292 wide at left 1 and picIzq 24
        ' wide, its left is 269.
        picIzq.Left = trvEnlaces.Left + trvEnlaces.Width - picIzq.Width
        picDer.Left = 0


        ' The tests run in order and the first substring match wins, so a name containing both
        ' "diario" and "agrprod" gets 3.
        If nombreBD.ToLower.Contains("adducan") Or nombreBD.ToLower.Contains("aduclar") Or nombreBD.ToLower.Contains("adudisp") Then
            TipoNivel = 2
        ElseIf nombreBD.ToLower.Contains("racion") Or nombreBD.ToLower.Contains("empleado") Or nombreBD.ToLower.Contains("diario") Then
            TipoNivel = 3
        ElseIf nombreBD.ToLower.Contains("agrprod") Then
            TipoNivel = 4
        ElseIf nombreBD.ToLower.Contains("inven_i") Then
            TipoNivel = 5
        Else
            TipoNivel = 1
        End If

        CargarTreeView()

        ' dataSetArbol stays Nothing when the parameters database cannot be opened, so the tree is
        ' left empty.
        If dataSetArbol IsNot Nothing Then CargarMenu(0, Nothing)
    End Sub


    Private Sub CargarTreeView()

        Dim TamañoMenu As Integer = 0
        Dim NivelCategoria As Integer = 0

        ' ADMIN is tested first, so a name containing both ADMIN and INVENTARIO gets 3.
        If nombreBD.ToUpper.Contains("ADMIN") Then
            TamañoMenu = 3
        ElseIf nombreBD.ToUpper.Contains("INVENTARIO") Then
            TamañoMenu = 2
        Else
            TamañoMenu = 1
        End If

        ' Variable para la selección de las Consultas SQL
        Select Case TipoNivel
            Case 1
                ProcMenu = "ArbolInventarios"
                ProcProcedimientos = "ArbolProcInventario"
                Duracion = "3500"
                ' NivelCategoria stays 0 for any name not listed here and for every TipoNivel
                ' other than 1.
                Select Case nombreBD.ToUpper
                    Case "INVENTARIO", "BD_TIPO1_02", "BD_TIPO1_03", "BD_TIPO1_04", "BD_TIPO1_05", "BD_TIPO1_06", "BD_TIPO1_07", "BD_TIPO1_08", "BD_TIPO1_09", "BD_TIPO1_10"
                        NivelCategoria = 1
                    Case "BD_TIPO3_01", "BD_TIPO3_02", "BD_TIPO3_03", "BD_TIPO3_04", "BD_TIPO3_05", "BD_TIPO3_06", "BD_TIPO3_07", "BD_TIPO3_08"
                        NivelCategoria = 3
                    Case "BD_TIPO2_01", "BD_TIPO2_02", "BD_TIPO2_03", "BD_TIPO2_04", "BD_TIPO2_05", "BD_TIPO2_06", "BD_TIPO2_07", "BD_TIPO2_08", "BD_TIPO2_09"
                        NivelCategoria = 2
                End Select
            Case 2
                ProcMenu = "ArbolClasesBalances"
                ProcProcedimientos = "ArbolProcBalances"
                Duracion = "4500"
            Case 3
                ProcMenu = "ArbolMenuInformes"
                ProcProcedimientos = "ArbolProcInformes"
                Duracion = "5400"
            Case 4
                ProcMenu = "ArbolHerramientaAuxiliarSG"
                ProcProcedimientos = "ArbolProcAuxSG"
                Duracion = "4200"
            Case 5
                ProcMenu = "ArbolMenuInvIndustria"
                ProcProcedimientos = "ArbolProcInvOtrasEmp"
                Duracion = "4200"
        End Select

        Dim Conexion As OleDbConnection = Nothing
        ' The menu rows come from parametros.mdb, not from _conexion.
        If AbrirConexionNuevo(Conexion) Then

            ' Sentencia para la consulta SQL
            Dim sqlArbol As String = "SELECT * FROM " & ProcMenu & " ORDER BY IdCategoria" & NivelCategoria & " ASC, IdCategoria" & TamañoMenu & " ASC"
            ' Preparación de la consulta SQL
            Dim Datos_AdapterArbol As New OleDbDataAdapter(sqlArbol, Conexion)
            dataSetArbol = New DataSet("DataSetArbol")
            ' The table name Procedimientos is the one CargarMenu reads.
            dataSetArbol.Reset()
            ' Relleno del dataSet con los datos de la consulta
            Dim NumFilasArbol = Datos_AdapterArbol.Fill(dataSetArbol, "Procedimientos")
            Conexion.Close()
        End If

    End Sub

    ''' <summary>
    ''' Each call adds one node for every row whose IdCategoriaPadre equals IdCategoria, then
    ''' recurses with that row's own id. The parent links must form a tree with no cycle, or the
    ''' recursion never ends. The view has no Sort, so siblings keep the order of the query's ORDER
    ''' BY.
    ''' </summary>
    Private Sub CargarMenu(ByVal IdCategoria As Integer, ByVal parent As TreeNode)
        ' Creamos una vista que ordenara las filas del DataTable
        Dim FilaVista As New DataView(dataSetArbol.Tables("Procedimientos"))
        ' Establecemos que la fila que se explora (NodoMenu) contenga una categoria que sea hija de la recibida
        FilaVista.RowFilter = dataSetArbol.Tables("Procedimientos").Columns("IdCategoriaPadre").ColumnName + "=" + IdCategoria.ToString()

        ' Exploramos las filas obtenidas y creamos un nodo por cada una
        For Each FilaArbol As DataRowView In FilaVista
            ' -1 stands for a null idRespuesta.
            Dim IdAudio As Integer = -1
            If Not (IsDBNull(FilaArbol("idRespuesta"))) Then IdAudio = Integer.Parse(FilaArbol("idRespuesta").ToString())

            Dim IdTexto As Integer = -1
            If Not (IsDBNull(FilaArbol("IdUnidadIdioma"))) Then
                IdTexto = Integer.Parse(FilaArbol("IdUnidadIdioma").ToString())
            End If

            '' Generacion de nodos del treeView
            Dim NodoMenu As New TreeNode()
            ' Each node gets its own new Font object.
            NodoMenu.NodeFont = New Font("Verdana", 10, FontStyle.Regular)
            NodoMenu.Text = FilaArbol("Descripcion").ToString().Trim()
            NodoMenu.Name = FilaArbol("Descripcion").ToString().Trim()

            ' Every row must hold integer text in IdCategoria, IdCategoriaPadre and Posicion.
            ' Only idRespuesta and IdUnidadIdioma are null-checked above, and idRespuesta takes
            ' the IdAudio value.
            NodoMenu.Tag = New Categoria(Integer.Parse(FilaArbol("IdCategoria").ToString()), Integer.Parse(FilaArbol("IdCategoriaPadre").ToString()), FilaArbol("Descripcion").ToString().Trim(), Integer.Parse(FilaArbol("Posicion").ToString()), IdAudio, IdAudio, IdTexto)

            If parent Is Nothing Then
                trvEnlaces.Nodes.Add(NodoMenu)
            Else
                parent.Nodes.Add(NodoMenu)
            End If

            CargarMenu(Integer.Parse(FilaArbol("IdCategoria").ToString()), NodoMenu)
        Next

    End Sub


    ''' <summary>
    ''' Opens parametros.mdb one folder above the current working directory, not above the startup
    ''' path. A failed Open returns False instead of throwing, but the connection object is still
    ''' assigned. When it returns True, the caller owns the open connection and must close it.
    ''' </summary>
    Public Function AbrirConexionNuevo(ByRef conexion As OleDbConnection) As Boolean

        Dim datos_Adapter As OleDbDataAdapter = Nothing
        Dim conn As String = "provider=Microsoft.Jet.OLEDB.4.0; data source=..\parametros.mdb"
        conexion = New OleDbConnection(conn)
        Dim abiertaOK As Boolean = True
        Try
            conexion.Open()
        Catch ex As Exception
            abiertaOK = False
        End Try


        Return abiertaOK

    End Function


    Private Sub trvEnlaces_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvEnlaces.AfterSelect


    End Sub


    ''' <summary>
    ''' Concatenates, with no separator, the tabla value of every row in the ProcProcedimientos
    ''' table with this idRespuesta. Rows with empty or null tabla are skipped, so rows "A" and "B"
    ''' give "AB". It returns "" if the database will not open or no row matches.
    ''' </summary>
    Private Function ConsultaTexto(ByVal idUnImag As Long) As String
        Dim seleccion As String = ""

        Dim Conexion As OleDbConnection = Nothing
        If AbrirConexionNuevo(Conexion) Then

            Dim sql As String = "SELECT " & ProcProcedimientos & ".tabla" & " FROM " & ProcProcedimientos & " WHERE " + ProcProcedimientos + ".tabla" + "<>'' AND " + ProcProcedimientos + ".tabla" + " is not Null AND idRespuesta=" + CStr(idUnImag)

            sql += " ORDER BY " + ProcProcedimientos + ".idRespuesta;"

            Dim selec As New OleDbCommand(sql, Conexion)
            ' Crear objeto para almacenar datos
            Dim datos As OleDbDataReader = Nothing

            Try
                datos = selec.ExecuteReader

                While datos.Read()
                    seleccion = seleccion & datos("Tabla")
                End While
            Finally
                ' The reader and connection are closed even when the query throws.
                If datos IsNot Nothing Then datos.Close()
                Conexion.Close()
            End Try

        End If

        Return seleccion
    End Function


    ''' <summary>
    ''' Works like ConsultaTexto but always reads the ArbolProcAudio table, and it returns "" when
    ''' the database will not open.
    ''' </summary>
    Private Function ConsultaAudio(ByVal idUnImag As Long) As String


        Dim seleccion As String = "ArbolProcAudio"

        Dim tablas As String = ""

        Dim Conexion As OleDbConnection = Nothing
        If AbrirConexionNuevo(Conexion) Then


            Dim sql As String = "SELECT " & seleccion & ".tabla" & " FROM " & seleccion & " WHERE " + seleccion + ".tabla" + "<>'' AND " + seleccion + ".tabla" + " is not Null AND idRespuesta=" + CStr(idUnImag)

            sql += " ORDER BY " + seleccion + ".idRespuesta;"

            Dim selec As New OleDbCommand(sql, Conexion)
            ' Crear objeto para almacenar datos
            Dim datos As OleDbDataReader

            datos = selec.ExecuteReader

            While datos.Read()
                tablas = tablas & datos("Tabla")
            End While

            datos.Close()

        End If

        Return tablas

    End Function

    ''' <summary>
    ''' Holds one menu row and is stored in each node's Tag; CargarMenu passes the same value for
    ''' idRespuesta and idAudio.
    ''' </summary>
    Class Categoria
        Property IdCategoria As Integer
        Property IdCategoriaPadre As Integer
        Property Descripcion As String
        Property Posicion As Integer
        Property idRespuesta As Integer
        Property idAudio As Integer
        Property idTexto As Integer

        Public Sub New(_IdCategoria As Integer, _IdCategoriaPadre As Integer, _Descripcion As String, _Posicion As Integer, _idRespuesta As Integer, _idAudio As Integer, _idTexto As Integer)

            Me.IdCategoria = _IdCategoria
            Me.IdCategoriaPadre = _IdCategoriaPadre
            Me.Descripcion = _Descripcion
            Me.Posicion = _Posicion
            Me.idRespuesta = _idRespuesta
            Me.idAudio = _idAudio
            Me.idTexto = _idTexto
        End Sub
    End Class

End Class
