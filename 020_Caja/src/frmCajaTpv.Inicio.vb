' Startup code for the cash-register form: it obtains a database connection, installation folder
' and language, then builds and styles the window. The constructor that takes arguments uses the
' connection and settings the caller passes in. The parameterless constructor reads the disk and
' processor from the local Datos.mdb, opens its own connection, and takes the language from
' SESIONES. Both set g_conexion before creating the colour and resize helpers and before
' obtenerNombreBD, because all of these read it. Both then end in lanzarPrincipal, which builds
' the controls, applies preferences and colours, resizes, translates and caches colour values.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports UtilidadesNet.IdiomasNet
Imports UtilidadesNet.IdiomasAplicacion
Imports UtilidadesNet.excepSQL
Imports System.IO
Imports Impresoras
Imports Entidades


Partial Public Class frmCajaTpv

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created in each constructor before lanzarPrincipal runs, because lanzarPrincipal reads every
    ''' colour value through it.
    ''' </summary>
    Dim colorear As ColorearNet


    ''' <summary>
    ''' Reference size of the form. lanzarPrincipal fills it from the resize helper and then
    ''' overwrites it with the window's size after the adjustment.
    ''' </summary>
    Dim tamaño_totalX As Double
    Dim tamaño_totalY As Double

    Dim idiomaTrad As String
    Dim direccionAplicacion As String
    Dim nombre_bd As String

    Dim color_texto As Color

    ''' <summary>
    ''' Default window title. lanzarPrincipal replaces it with "VELRORA" for matching connections.
    ''' </summary>
    Dim cabeceraVentana As String = "Caja tpv"


    ''' <summary>
    ''' Single shared form returned by Instance.
    ''' </summary>
    Private Shared m_instance As frmCajaTpv

    Dim vir_del As Integer = 0
    Dim vir_ac As Integer = 0
    Dim proce_Gestor As Integer = 0
    Dim proce_Pendientes As Integer = 0

    Dim DESCONECTADO_CIERRAPROGRAMA As Boolean = True

    Dim indiceSeleccion As Integer = 0
    Dim panelSeleccionado As Panel = Nothing
    Dim primeraCarga As Boolean = True

    Dim textoAuxiliar1 As String = ""
    Dim textoAuxiliar2 As String = ""
    Dim textoAuxiliar3 As String = ""
    Dim textoAuxiliar4 As String = ""
    Dim textoAuxiliar5 As String = ""
    Dim textoAuxiliar6 As String = ""
    Dim textoAuxiliar7 As String = ""
    Dim textoAuxiliar8 As String = ""

    Dim idRegistro As Long = -1

    Dim textoAuxiliar9 As String = ""
    Dim textoAuxiliar10 As String = ""
    Dim textoAuxiliar11 As String = ""

    Dim linea_sin_proceso As Boolean = False

    Dim numeroOperacion As Long = 0

    Dim textoAuxiliar12 As String = ""

    Dim IgualesSinproceso As Boolean = False

    Dim contadorAuxiliar As Integer = 0


    ''' <summary>
    ''' Once the form exists, later calls only bring it to the front. Their connection, disk,
    ''' processor and language arguments are then ignored.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmCajaTpv

        Get
            If m_instance Is Nothing Then
                m_instance = New frmCajaTpv(conexion, disco, proc, idiomaTrad)

            Else
                m_instance.Activate()
            End If

            Return m_instance
        End Get

    End Property
    ''' <summary>
    ''' Stores the caller's connection and wraps it for queries. It then builds the helpers in the
    ''' order they depend on g_conexion, before any control exists.
    ''' </summary>
    Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)


        MyBase.New()


        g_conexion = conexion
        g_conexionLocal = New ConexionNet(g_conexion)


        g_Disco_Principal = disco
        nombre_procesador = proc


        colorear = New ColorearNet(g_conexion, g_Disco_Principal, nombre_procesador, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "-" & Me.GetType.ToString)

        reajusta = New RedimensionarNet(g_conexion, g_Disco_Principal, nombre_procesador)

        Me.idiomaTrad = idiomaTrad

        direccionAplicacion = g_Disco_Principal & nombre_procesador

        AbroConexionInformes()

        nombre_bd = obtenerNombreBD()

        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' Standalone start-up path. ObtenerDisco_Procesador must run first so the helpers get the
    ''' configured disk and processor.
    ''' </summary>
    Sub New()


        MyBase.New()


        ObtenerDisco_Procesador(g_Disco_Principal, nombre_procesador)


        g_conexionLocal = ConexionNet.AbrirConexion()
        g_conexion = g_conexionLocal._conexion

        reajusta = New RedimensionarNet(g_conexion, g_Disco_Principal, nombre_procesador)

        colorear = New ColorearNet(g_conexion, g_Disco_Principal, nombre_procesador, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "-" & Me.GetType.ToString)


        direccionAplicacion = g_Disco_Principal & nombre_procesador

        AbroConexionInformes()

        nombre_bd = obtenerNombreBD()

        ' SPANISH stays the language when SESIONES has no row.
        idiomaTrad = "SPANISH"

        Dim lector2 As DataTableReader = g_conexionLocal.ConsultaBD_DataTableReader("SELECT * FROM SESIONES")
        If lector2.Read = True Then

            ' Only the first SESIONES row is read. A null DESCRIPCION falls back to SPANISH.
            idiomaTrad = IIf(IsDBNull(lector2("DESCRIPCION")), "SPANISH", lector2("DESCRIPCION"))

        End If

        lanzarPrincipal()


    End Sub


    ''' <summary>
    ''' InitializeComponent must come first so that colouring, resizing and translation find the
    ''' form's controls already created.
    ''' </summary>
    Sub lanzarPrincipal()
        InitializeComponent()


        '***********************************************************************************
        'COLOREAR LA APLICACION****************************************************
        '***********************************************************************************
        AsignoVariablesColores()
        CargarPreferencias()
        '* 12/03/2007 */
        colorear.ColorearFormulario(Me)
        reajusta.ObtenerDimensiones(Me.tamaño_totalX, Me.tamaño_totalY)
        reajusta.CambiarTamaño(Me, Me.Width, Me.Height, Me.tamaño_totalX, Me.tamaño_totalY, True)
        ' After CambiarTamaño, the reference size becomes the window's adjusted dimensions.
        Me.tamaño_totalX = Me.Width
        Me.tamaño_totalY = Me.Height
        '* 12/03/2007 */


        '********************************************************************************************
        Idiomas()
        color_texto = colorear.Obtenercolorletra
        color_texto = colorear.Obtenercolorletra

        '********************************************************************************************
        color_padre = colorear.ObtenercolorHijo
        color_resalto = colorear.ObtenerColor_Resalto
        color_boton = colorear.ObtenercolorFondoBoton
        color_marcoboton = colorear.ObtenerColor_MarcoBoton
        color_hijo = colorear.ObtenercolorHijo
        color_letra = colorear.Obtenercolorletra

        color_cajatexto = colorear.ObtenercolorTextBox
        color_foco = colorear.ObtenerColor_Foco
        color_fondo = colorear.ObtenerColor_MarcoBoton
        '********************************************************************************************
        '********************************************************************************************

        '***********************************************************************************
        'FIN COLOREAR LA APLICACION****************************************************
        '***********************************************************************************


        Select Case LCase(g_conexion.ConnectionString).Contains("velrora") Or LCase(g_conexion.ConnectionString).Contains("@velrora")
            ' The title changes only when the connection string mentions velrora, in any letter
            ' case.
            Case True
                Me.cabeceraVentana = "VELRORA"
        End Select

    End Sub

    ''' <summary>
    ''' Spanish forms are left as designed. Any other language makes IdiomasNet translate the form's
    ''' texts through g_conexion.
    ''' </summary>
    Private Sub Idiomas()

        If Not idiomaTrad = "SPANISH" Then

            traductor = New UtilidadesNet.IdiomasNet

            traductor.TraducirFormulario(g_conexion, Me)

        End If

    End Sub

    ''' <summary>
    ''' Only builds the connection object to datos\Datos.mdb under the startup folder. It does not
    ''' open it.
    ''' </summary>
    Sub AbroConexionInformes()

        Dim Path_Fich As String = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & System.Windows.Forms.Application.StartupPath & "\datos\Datos.mdb"

        conexInf = New OleDbConnection(Path_Fich)
    End Sub


    ''' <summary>
    ''' When the dialog returns OK, the chosen Access file is opened. g_conexion is replaced only
    ''' after Open succeeds.
    ''' </summary>
    Private Sub AbrirFichero()


        Dim ficheroAb As New OpenFileDialog

        'configuramos las propiedades del control
        ficheroAb.Title = "Abrir Fichero"
        ficheroAb.InitialDirectory = "C:\directorio"
        ficheroAb.Filter = "Access (*.mdb)|*.mdb"
        ficheroAb.FilterIndex = 2
        ficheroAb.RestoreDirectory = True

        'si se seleccion 1 archivo presionando Abrir
        If ficheroAb.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim direc As String
                direc = ficheroAb.FileName
                If (direc.Length > 0) Then


                    Dim Path_Fich As String = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & direc
                    Dim nuevaConexion As New OleDbConnection(Path_Fich)

                    Try
                        nuevaConexion.Open()
                        g_conexion = nuevaConexion
                    Catch ex As Exception
                        nuevaConexion.Dispose()
                        Throw
                    End Try


                End If
            Catch ex As Exception

                Dim devolver As DialogResult
                devolver = MessageBox.Show("Error : " & ex.Message)
            End Try
        Else

        End If
    End Sub

    ''' <summary>
    ''' Takes the data source's file name up to its first dot, then returns it in upper case. For
    ''' example, C:\datos\Caja.mdb gives Caja and then CAJA, and caja.v2.mdb also gives CAJA.
    ''' </summary>
    Function obtenerNombreBD() As String

        Dim n_bd As String = ""

        n_bd = Split(System.IO.Path.GetFileName(g_conexion.DataSource), ".")(0)


        '*******************
        '*******************
        'SI ES SQLSERVER ES ESTOOOTRO

        If LCase(g_conexion.ConnectionString).Contains("velrora") Or LCase(g_conexion.ConnectionString).Contains("@velrora") Then

            n_bd = g_conexion.Database
        End If


        '*******************
        '*******************


        Return UCase(n_bd)
    End Function

    ''' <summary>
    ''' Both outputs are cleared first. If Configuracion has no row with Motor='CAJA', they stay
    ''' empty, and the application path becomes empty as well.
    ''' </summary>
    Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim Path_Fich As String = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & System.Windows.Forms.Application.StartupPath & "\datos\Datos.mdb"
        Dim conex As New OleDbConnection(Path_Fich)
        ' Open runs outside the Try, so an open failure reaches the caller. Once the connection is
        ' open, the Finally closes it even if the query throws.
        conex.Open()
        Try
            Dim conexionLocal1 As New ConexionNet(conex)
            Dim lector As DataTableReader = conexionLocal1.ConsultaBD_DataTableReader("SELECT * FROM Configuracion WHERE Motor='CAJA'")
            If lector.Read Then

                disco = lector("Disco")
                procesador = lector("Procesador")

            End If
        Finally
            conex.Close()
        End Try
    End Sub



    ''' <summary>
    ''' With On Error Resume Next, any failure is skipped silently and the remaining statements
    ''' still run. Examples are a missing table, a missing column or a bad conversion.
    ''' </summary>
    Private Sub CargarPreferencias()

        On Error Resume Next

        Dim preferencia As String = "SELECT * FROM PREFERENCIAS"
        Dim lec_p As DataTableReader = g_conexionLocal.ConsultaBD_DataTableReader(preferencia)

        If lec_p.Read = True Then

            If File.Exists(Application.StartupPath & "\Iconos_2017\" & lec_p("FOTO_FONDO")) = True Then
            End If


            If Not IsDBNull(lec_p("ABRIR_CAJON_TICKET")) Then
                g_ABRIR_CAJON_TICKET = lec_p("ABRIR_CAJON_TICKET")

                ' The comparison ignores letter case, so Si, SI or true all enable the drawer.
                ' g_ABRIR_CAJON is only ever set to True here, never back to False.
                If LCase(g_ABRIR_CAJON_TICKET) = LCase("SI") Or LCase(g_ABRIR_CAJON_TICKET) = LCase("TRUE") Then
                    g_ABRIR_CAJON = True
                End If
            End If

            ' This check runs only when PREFERENCIAS returned a row.
            If LCase(g_conexion.ConnectionString).Contains("restostock") Then
                g_Restaurante_Sin_Proceso = True
            End If

        End If

        On Error GoTo 0
    End Sub

    Private Sub frmCajaTpv_ResizeBegin(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ResizeBegin


    End Sub
    Private Sub frmCajaTpv_ResizeEnd(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ResizeEnd


    End Sub

    Private Sub frmCajaTpv_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize


    End Sub

    Private Sub tmrIdiomas_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Disabling the timer inside its own tick makes it fire only once.
        tmrIdiomas.Enabled = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer components are disposed only on an explicit Dispose. The Finally makes sure
        ' the base form is always disposed.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub


End Class
