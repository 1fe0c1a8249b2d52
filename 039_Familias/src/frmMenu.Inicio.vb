' Builds the main menu form, applies its colours, size and language, and keeps it scaled when the
' user resizes it. One constructor takes an existing connection. The other reads disco and proc
' from the local conexiones table and gets its connection from ConexionNet.AbrirConexion. Both
' then build the colouring and resizing helpers, create the unopened reports connection, derive
' the database name and call lanzarPrincipal. The ResizeBegin and ResizeEnd handlers share ancho
' and Alto, saving the size at the start of a drag and rescaling at the end.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports System.IO
Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Main data connection. obtenerNombreBD reads it, and cl, redi and conexionNet are built from
    ''' whichever object it holds when the form is constructed.
    ''' </summary>
    Dim conexion As OleDbConnection
    Dim conexion_InformesContables As OleDbConnection
    Dim redi As RedimensionarNet
    Dim cl As ColorearNet
    Dim disco As String
    Dim proc As String
    Dim ancho As Double
    Dim Alto As Double
    Dim idiomaActual As String
    Dim BD As String
    Dim nombreBD As String
    Dim Trd As IdiomasNet
    Private colorLetra As Color
    Dim formAbierto As Boolean = False

    Dim conexionNet As ConexionNet
    Dim rutaLogo As String = ""

    Dim usuario_activado As Long = -1

    Dim tamañoIcono As Integer = 3
    Dim tamañoBotonCabecera As Integer = 2
    Dim dll_ejecutado As String = "FacturacionElectronicaPV"
    Dim textoPdfFichero As String = ""
    Dim textoPdfRuta As String = ""
    Dim Comprobaciones As New ComprobacionesNet
    Private bindingSource As New BindingSource()

    'Despues del constructor se abre la conexion
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String)
        Me.conexion = conexion
        Me.conexionNet = New ConexionNet(Me.conexion)
        Me.disco = disco
        Me.proc = proc
        Me.cl = New ColorearNet(Me.conexion, Me.disco, Me.proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        Me.redi = New RedimensionarNet(conexion, disco, proc)
        Me.idiomaActual = idiomaTrad
        Me.BD = disco & proc
        AbroConexionInformes()
        Me.nombreBD = obtenerNombreBD()
        lanzarPrincipal()
    End Sub
    'Antes del constructor se obtiene la BBDD
    Public Sub New()
        ' disco and proc are filled by reference before the helpers that need them are built.
        ' idiomaActual is never set in this constructor, so it stays Nothing, which VB compares as
        ' an empty string, and establecerIdiomaAplicacion then translates the form.
        ObtenerDisco_Procesador(disco, proc)
        conexionNet = ConexionNet.AbrirConexion
        conexion = conexionNet._conexion
        Me.redi = New RedimensionarNet(conexion, disco, proc)
        Me.cl = New ColorearNet(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        Me.BD = disco & proc
        AbroConexionInformes()
        Me.nombreBD = obtenerNombreBD()
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Returns one shared form. The first call builds it with the given arguments, and later calls
    ''' ignore their arguments and only activate the existing form.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmMenu
        Get
            If _instancia Is Nothing Then
                _instancia = New frmMenu(conexion, disco, proc, idiomaTrad)
            Else
                _instancia.Activate()
            End If
            Return _instancia
        End Get
    End Property
    Public Sub lanzarPrincipal()
        InitializeComponent()
        'INICIALIZAMOS LOS PARAMETROS DE CONFIGURACION GENERALES.
        Inicializar_Parametros()
        cl.ColorearFormulario(Me)
        ' ancho and Alto are then passed to CambiarTamaño as the target size, with the form's
        ' current designer size as the source.
        redi.ObtenerDimensiones(ancho, Alto)
        redi.CambiarTamaño(Me, Me.Width, Me.Height, ancho, Alto, True)
        'Recargarmos las dimensiones deseadas para evitar errores en el redimensionar
        ancho = Me.Width
        Alto = Me.Height

        establecerIdiomaAplicacion()
        Me.colorLetra = cl.Obtenercolorletra
        Me.color_padre = cl.ObtenercolorHijo
        Me.color_resalto = cl.ObtenerColor_Resalto
        Me.color_boton = cl.ObtenercolorFondoBoton
        Me.color_marcoboton = cl.ObtenerColor_MarcoBoton
        color_hijo = cl.ObtenercolorHijo
        color_letra = cl.Obtenercolorletra
        color_cajatexto = cl.ObtenercolorTextBox
        color_foco = cl.ObtenerColor_Foco
        Me.color_nieto = cl.ObtenercolorNieto
        Me.color_barra = cl.ObtenerColor_Barras
    End Sub

    Private Sub establecerIdiomaAplicacion()
        ' Any language code other than ESP, including an unset one, triggers translation through
        ' the main connection.
        If idiomaActual <> "ESP" Then
            Trd = New IdiomasNet
            Trd.TraducirFormulario(Me.conexion, Me)
        End If
    End Sub

    Public Sub AbroConexionInformes()
        ' Only builds the connection to Datos_Informes.mdb in the executable's folder; it is not
        ' opened here.
        Dim connString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Datos_Informes.mdb"
        conexion_InformesContables = New OleDbConnection(connString)
    End Sub


    Private Sub AbrirConexionFich()
        Dim FilePath As String
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.Title = "Seleccione la base de datos a la que desea conectarse."
        openFileDialog1.InitialDirectory = "C:\TopoBases"

        openFileDialog1.Filter = "Accdb files (*.accdb)|*.accdb|Mdb files (*.mdb)|*.mdb|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so the Mdb filter is preselected.
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True


        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                FilePath = openFileDialog1.FileName

                If FilePath.Length > 0 Then

                    ' Only Case Else is present, so this block always runs.
                    Select Case 1

                        Case Else

                            'Seleccionamos solo el Fichero
                            Dim connString As String = "PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & FilePath
                            ' This only replaces the field, once the file opens; an open error goes to
                            ' the message below. cl, redi and conexionNet were built with the earlier
                            ' connection object.
                            Dim nueva As New OleDbConnection(connString)
                            nueva.Open()
                            conexion = nueva

                    End Select

                End If
            Catch Ex As Exception
                MessageBox.Show("Error al obtener el fichero. Error: " & Ex.Message)
            End Try
        Else
            ' Cancelling the dialog leaves the current connection untouched.
            Exit Sub
        End If

    End Sub
    Public Function obtenerNombreBD() As String
        Dim ruta() As String
        Dim nombre As String = ""
        ' Path.GetFileName already strips the folder, so Split yields a single element. For
        ' example, C:\Datos\Empresa.mdb gives Empresa.mdb, which is returned as EMPRESA.MDB. A
        ' connection string containing topobases in any letter case uses conexion.Database
        ' instead.
        ruta = Split(Path.GetFileName(conexion.DataSource), "\")
        nombre = ruta(0)
        If LCase(conexion.ConnectionString).Contains("topobases") Or LCase(conexion.ConnectionString).Contains("topobasesbackup") Then
            nombre = conexion.Database
        End If
        Return UCase(nombre)

    End Function


    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        Dim conn As OleDbConnection
        Dim Sen_SQL As String
        Dim Connection As String

        ' Both outputs start empty and stay empty if conexiones has no rows. Only the first row is
        ' read.
        disco = ""
        procesador = ""

        Connection = "PROVIDER=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Datos_Informes.mdb"
        conn = New OleDbConnection(Connection)
        ' The connection is opened before the Try, so an open failure propagates without reaching
        ' the Finally. Once it is open, the Finally closes it even if the query throws.
        conn.Open()
        Try
            Dim conexionNet As New ConexionNet(conn)

            Sen_SQL = "select * from conexiones"
            Dim lector As DataTableReader = conexionNet.ConsultaBD_DataTableReader(Sen_SQL)
            If lector.Read Then
                disco = lector.Item("pc_datos")
                procesador = lector.Item("Procesador")
            End If
        Finally
            conn.Close()
        End Try

    End Sub

    Private Sub frmMenu_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        ' Stores the size at the start of a drag so ResizeEnd knows which size to scale from.
        ancho = Width
        Alto = Height
    End Sub

    Private Sub frmMenu_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim nuevoAncho As Double
        Dim nuevoAlto As Double
        nuevoAncho = Width
        nuevoAlto = Height
        ' Snaps the form back to its pre-drag size so CambiarTamaño scales from a known state. For
        ' example, dragging from 800x600 to 1000x750 restores 800x600 and then requests a scale to
        ' 1000x750.
        Width = CInt(ancho)
        Height = CInt(Alto)

        redi.CambiarTamaño(Me, ancho, Alto, nuevoAncho, nuevoAlto, True)
        'Recargarmos las dimensiones deseadas para evitar errores en el redimensionar
        ancho = CInt(Width)
        Alto = CInt(Height)
    End Sub

#Region "Dispose"


    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The Finally block ensures the base form is disposed even if disposing the components
            ' throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region

End Class
