' A Windows form that works out the machine's disk and processor codes, the database name and the
' display language, then colours, resizes and translates itself and offers buttons that open other
' forms. The parameterised constructor takes that state from its caller. The parameterless one
' resolves it itself, builds a second instance, and reruns that instance's lookup on a background
' thread while a waiting form is shown. lanzarPrincipal must run last, because it needs the
' connection, disk, processor and resize helper to be set already.
Imports System.Data.OleDb
Imports Utilidades
Imports System.IO
Imports System.Reflection
Imports Numbering

Namespace Panel1
Public Class frm_Principal
    Dim appBandera As New VariablesIniciales
    Dim conexionUsuar As OleDbConnection
    Dim conexionInforme As OleDbConnection
    Dim conexionBDUsuar As ConexionBD
    Dim discoUsuar As String
    Dim procesUsuar As String
    Dim redimensionUsuar As Redimensionar
    Dim anchoForm As Double
    Dim altoForm As Double
    Dim codProducto As String
    Dim nombreBD As String
    Dim idioma As String
    Dim coloresUsu As Colorear
    Dim colorFondoCaja As Color
    Dim colorBotones As Color
    Dim idiomasUsu As Idiomas
    ''' <summary>
    ''' Second instance built by the parameterless constructor, whose lookup runs on hilo1.
    ''' </summary>
    Dim frm As frm_Principal
    Dim hilo1 As System.Threading.Thread


    'Procedimiento de carga principal de la ventana
    Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String)

        conexionUsuar = conexion
        Me.conexionBDUsuar = New ConexionBD(conexionUsuar)
        discoUsuar = disco
        procesUsuar = proc
        redimensionUsuar = tamaño
        idioma = idiomaTrad

        ' The product code is derived from disk and processor, so both must be assigned above.
        Me.codProducto = PathHelper.Concat(discoUsuar, procesUsuar)
        ' Only creates the report connection; nothing here opens it.
        AbroConexionInformes()

        nombreBD = obtenerNombreBD()

        lanzarPrincipal()
    End Sub

    Sub New()
        conectar_localizarProcesador()
        ' The parameterised constructor already runs lanzarPrincipal for this second instance
        ' before its thread starts.
        frm = New frm_Principal(conexionUsuar, discoUsuar, procesUsuar, redimensionUsuar, idioma)
        hilo1 = New System.Threading.Thread(AddressOf frm.conectar_localizarProcesador)
        hilo1.Start()
        Dim frmE As New frmEspera(conexionUsuar, discoUsuar, procesUsuar, nombreBD, redimensionUsuar, idioma)
        frmE.Show()

        ' The starting value is overwritten on the first pass, so the loop always runs at least
        ' once.
        Dim esperar As Boolean = IntConstants.GetInt32(1340) <> 0
        Do
            ' DoEvents keeps the waiting form painting while the loop polls whether the thread is
            ' still alive; the loop ends when the thread finishes.
            esperar = hilo1.IsAlive
            Application.DoEvents()
            ' The thread's liveness, as 1 or 0, is compared with a stored constant to decide when
            ' the waiting form is closed.
            If If(esperar, 1, 0) = IntConstants.GetInt32(1344) Then
                frmE.CloseForm()
            End If
        Loop While esperar

        lanzarPrincipal()

    End Sub

    'Procedimiento que obtiene por código la ubicación
    'tanto del disco duro como del procesador del equipo
    Private Sub conectar_localizarProcesador()
        discoUsuar = appBandera.Codis()
        Dim porcentaje As String = ""
        procesUsuar = appBandera.localizarProcesador(porcentaje)
        DocumentNumbering.OpenConnection(conexionUsuar)
        ' Created before obtenerNombreBD, which reads this wrapper's connection.
        conexionBDUsuar = New ConexionBD(conexionUsuar)
        redimensionUsuar = New Redimensionar(conexionUsuar, discoUsuar, procesUsuar)
        coloresUsu = New Colorear(conexionUsuar, discoUsuar, procesUsuar, KeyBuilder.Concat(Assembly.GetExecutingAssembly().GetName().Name, "Basedatos/BaseDeDatos.accdb", Me.Name))
        codProducto = PathHelper.Concat(discoUsuar, procesUsuar)
        nombreBD = obtenerNombreBD()
        'Controlo el idioma
        idioma = StringTable.GetString(139)
        Dim datosMaquina As DataTableReader
        datosMaquina = conexionBDUsuar.ConsultaBD_DataTableReader("SELECT idioma from MAQUINA")
        If datosMaquina.Read Then
            idioma = IIf(IsDBNull(datosMaquina("idioma")), StringTable.GetString(139), datosMaquina("idioma"))
        End If
    End Sub

    'Procedimiento de carga principal de la clase.
    Sub lanzarPrincipal()

        InitializeComponent()

        Me.coloresUsu = New Utilidades.Colorear(conexionUsuar, discoUsuar, procesUsuar, KeyBuilder.Concat(Assembly.GetExecutingAssembly().GetName().Name, "Basedatos/BaseDeDatos.accdb", Me.GetType.ToString))
        coloresUsu.ColorearFormulario(Me)

        redimensionUsuar.ObtenerDimensiones(anchoForm, altoForm)
        ' Both dimensions are passed in and then overwritten with the size the form ends up with.
        redimensionUsuar.CambiarTamaño(Me, Me.Width, Me.Height, anchoForm, altoForm, IntConstants.GetInt32(528) <> 0)
        anchoForm = Me.Width
        altoForm = Me.Height
        traducirForm()
        colorFondoCaja = coloresUsu.Obtenercolorletra
        ' Read after colouring, so it holds the border colour that ColorearFormulario applied.
        colorBotones = cmd_Salir.FlatAppearance.BorderColor
    End Sub

    'Procedimiento que traduce el formulario
    Private Sub traducirForm()

        ' Translation is skipped when the language equals the stored default.
        If idioma <> StringTable.GetString(139) Then
            Me.idiomasUsu = New Idiomas
            Me.idiomasUsu.TraducirFormulario(Me.conexionUsuar, Me)
        End If
    End Sub

    'Proceso de conexión con el Informe
    Public Sub AbroConexionInformes()
        Dim cadenaConex As String = StringTable.GetString(915)
        conexionInforme = New OleDbConnection(cadenaConex)
    End Sub


    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)

        ' Cleared first, so an empty MAQUINA table yields empty strings for both outputs.
        disco = ""
        procesador = ""

        Dim cadenaConex As String = StringTable.GetString(915)
        Dim conn As OleDbConnection = New OleDbConnection(cadenaConex)
        conn.Open()
        Try
            Dim bdMaquina As New ConexionBD(conn)
            Dim datosMaquina As DataTableReader
            datosMaquina = bdMaquina.ConsultaBD_DataTableReader("SELECT * from MAQUINA")
            If datosMaquina.Read Then
                disco = datosMaquina("eldisco")
                procesador = datosMaquina("procesador")
            End If
        Finally
            ' Runs even if the query throws, so the connection opened here never stays open.
            conn.Close()
        End Try


    End Sub

    'Proceso que obtiene el nombre de la Base de Datos que se ha registrado.
    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""

        ' Keeps one piece of the data source's file name after splitting it on backslashes.
        nombre = Split(System.IO.Path.GetFileName(conexionUsuar.DataSource), "\", IntConstants.GetInt32(540), CType(IntConstants.GetInt32(544), CompareMethod))(IntConstants.GetInt32(548))

        ' If the connection string names a data source, the connection's Database value replaces
        ' the file-based name.
        If LCase(conexionBDUsuar._conexion.ConnectionString).Contains("data source") _
            Or LCase(conexionBDUsuar._conexion.ConnectionString).Contains("datasource") Then nombre = conexionUsuar.Database


        Return UCase(nombre)
    End Function

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        ' The exit result comes from a stored constant rather than a literal DialogResult.
        Me.DialogResult = CType(IntConstants.GetInt32(1336), DialogResult)
        Me.Close()
    End Sub
    Private Sub cmdSolicitar_Click(sender As Object, e As EventArgs) Handles cmdSolicitar.Click
        Dim frm As New frmSolicitar(conexionUsuar, discoUsuar, procesUsuar, redimensionUsuar, idioma, "")
        Dim resultado As System.Windows.Forms.DialogResult = frm.ShowDialog()
    End Sub
    Private Sub cmdRecuperar_Click(sender As Object, e As EventArgs) Handles cmdRecuperar.Click
        Dim frm As New frmRecuperar(conexionUsuar, discoUsuar, procesUsuar, redimensionUsuar, idioma)
        ' The child dialog's result becomes this form's result before it closes.
        Me.DialogResult = frm.ShowDialog
        Me.Close()
    End Sub
    Private Sub cmdRegistrar_Click(sender As Object, e As EventArgs) Handles cmdRegistrar.Click
        Dim frm As New frm_Registro(conexionUsuar, discoUsuar, procesUsuar, "", redimensionUsuar, idioma)
        ' Same as recovery: the registration dialog's result is passed up as this form's own.
        Me.DialogResult = frm.ShowDialog
        Me.Close()
    End Sub

    Private Sub frm_Principal_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
End Namespace
