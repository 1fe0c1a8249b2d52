' Shows a menu that opens maintenance modules (employees, suppliers, sections, products and
' services) on an Access database. Each menu entry appears only when its access string is in
' MisAccesos. It can be built in two ways. Callers go through Instance with an open connection and
' an access list. The parameterless constructor instead reads drive and folder from a fixed
' configuration database, asks the user to pick an .mdb file and reads the language from it. Both
' paths end in lanzarPrincipal, which builds, colours, scales and translates the controls. Load
' then shows the permitted buttons. Each button opens its module and closes this form. Option
' Compare Text makes = and <> on strings case-insensitive here, but not String.Contains or
' List.Contains.
Option Compare Text
Imports Utilidades
Imports System.IO

Public Class frmComprobacionesCaja

    Dim conBD As ConexionBD
    Dim conn_Informes As OleDb.OleDbConnection
    Dim conn_Ficheros As OleDb.OleDbConnection
    Dim objColorear As Colorear
    ''' <summary>
    ''' Created with the form, so it is never Nothing.
    ''' </summary>
    Dim vInicially As VariablesIniciales = New VariablesIniciales
    Dim disc As String
    Dim proc As String
    ''' <summary>
    ''' Width and height the form had before the latest resize. They are the baseline that
    ''' Redimensionar scales from.
    ''' </summary>
    Dim tama As Double, alt As Double
    Dim conFich As String
    Dim BDorigen As String
    Dim Redimen As Redimensionar
    Dim ObjTraduc As Idiomas
    Dim colorletra As System.Drawing.Color
    Dim colorBotones As Color
    Dim idiomaTrad As String
    Dim MisAccesos As New List(Of String)

    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String, ByVal lista As List(Of String))
        conn_Informes = conexion
        conBD = New ConexionBD(conn_Informes)
        disc = disco
        Me.proc = proc
        objColorear = New Colorear(conn_Informes, disc, Me.proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        Redimen = tamaño
        Me.idiomaTrad = idiomaTrad
        ' Drive followed by folder, joined with no separator.
        conFich = disc + Me.proc
        AbroConexionInformes()
        BDorigen = obtenerNombreBD()
        ' The caller's list replaces the empty default list. PantallaInicial reads only this list.
        MisAccesos = lista
        ' Needs conBD, objColorear, Redimen and idiomaTrad, all set above.
        lanzarPrincipal()
    End Sub

    'Constructor en caso de acceder desde principal
    Public Sub New()
        ' Must run first: disc and proc feed Redimensionar and Colorear below.
        ObtenerDisco_Procesador(disc, proc)

        ObtenerConexion()
        ' With the dialog cancelled there is no database to read: the form closes as it loads.
        If conn_Informes Is Nothing Then Return
        conBD = New ConexionBD(conn_Informes)
        Redimen = New Redimensionar(conn_Informes, disc, proc)
        objColorear = New Colorear(conn_Informes, disc, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        conFich = disc + proc
        AbroConexionInformes()
        BDorigen = obtenerNombreBD()
        idiomaTrad = "NO"
        Dim drLenguaje As System.Data.DataTableReader
        drLenguaje = conBD.ConsultaBD_DataTableReader("select Lenguage from Lenguage")
        ' Only the first row counts. A missing row or a null value leaves "NO", which turns
        ' translation off.
        If drLenguaje.Read Then idiomaTrad = IIf(IsDBNull(drLenguaje("Lenguage")), "NO", drLenguaje("Lenguage"))
        lanzarPrincipal()
    End Sub



#Region "Iconos de Imagen"


    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        _instance = Nothing
        Me.Close()
    End Sub
    Private Sub frmComprobacionesCaja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Covers a cancelled file dialog in the parameterless constructor. Otherwise conBD is
        ' rebuilt on the same connection.
        If conn_Informes Is Nothing Then Me.Close() : Return
        conBD = New ConexionBD(conn_Informes)
        PantallaInicial()


    End Sub

    Public Sub PantallaInicial()
        Dim p As Integer
        p = 0

        ' Each access string in MisAccesos shows its label and button. Strings that do not match
        ' leave the pair unchanged. ComprobacionesCaja passes the names of the empty tables, so
        ' Productos/Tarifas and Servicios show their pairs too.
        If MisAccesos.Contains("ACCESO_EMPLEADOS") Then
            lblEmpleado.Visible = True
            cmdEmpleado.Visible = True
            p = p + 1
        End If
        If MisAccesos.Contains("ACCESO_PROVEEDORES") Then
            lblProveedor.Visible = True
            cmdProveedor.Visible = True

        End If
        If MisAccesos.Contains("ACCESO_SECCIONES") Then
            lblSeccion.Visible = True
            cmdSeccion.Visible = True

        End If
        ' List.Contains is case-sensitive despite Option Compare Text, so "productos" would not
        ' match "Productos".
        If MisAccesos.Contains("ACCESO_PRODUCTOS") Or MisAccesos.Contains("Productos") Or MisAccesos.Contains("Tarifas") Then
            lblProducto.Visible = True
            cmdProducto.Visible = True

        End If
        If MisAccesos.Contains("ACCESO_SERVICIOS") Or MisAccesos.Contains("Servicios") Then
            lblServicio.Visible = True
            cmdServicio.Visible = True

        End If
    End Sub


    Private Sub ImagenTitulo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImagenTitulo.Click
        ' The help file is the title lower-cased with every "&9" removed, in the startup folder. A
        ' title of "Caja" looks for caja.pdf. Nothing happens if the file is absent.
        If File.Exists(Application.StartupPath() & "\" & LCase(Replace(lblTitulo.Text, "&9", "", 1, -1, CompareMethod.Text)) & ".pdf") Then
            Process.Start(Application.StartupPath() & "\" & LCase(Replace(lblTitulo.Text, "&9", "", 1, -1, CompareMethod.Text)) & ".pdf")
        End If

    End Sub

    Private Sub Bandera_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bandera.Click
        Dim f As New ConfiguracionRegional.frmPrincipal(conn_Informes, disc, proc, idiomaTrad)
        f.Show()
    End Sub
    Private Sub cmdEmpleado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmpleado.Click
        Dim f As New Empleados.frmPrincipal(conn_Informes, disc, proc, idiomaTrad)
        f.Show()
        ' Closing through the exit handler clears _instance, so the next Instance call builds a
        ' fresh form.
        cmd_Salir_Click(cmd_Salir, e)


    End Sub

    Private Sub cmdSeccion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSeccion.Click
        ' Sections and services receive a new wrapper around the same connection, not the raw
        ' connection.
        Dim f As New Secciones.frmPrincipal(New ConexionBD.ConexionBD(conn_Informes))
        f.Show()
        cmd_Salir_Click(cmd_Salir, e)

    End Sub

    Private Sub cmdProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProveedor.Click
        Dim f As New Proveedores.frm_Principal(conn_Informes, disc, proc, Redimen, idiomaTrad)
        f.Show()
        cmd_Salir_Click(cmd_Salir, e)
    End Sub

    Private Sub cmdServicio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdServicio.Click
        Dim f As New Servicios.frmPrincipal(New ConexionBD.ConexionBD(conn_Informes), New Utilidades1(conBD, disc, proc, BDorigen, Application.StartupPath), False)
        f.Show()
        cmd_Salir_Click(cmd_Salir, e)
    End Sub

    Private Sub cmdProducto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProducto.Click
        ' String.Contains is case-sensitive, which is why BDorigen is upper-cased. BDorigen keeps
        ' the file extension (INFORME PANADERIA.MDB), so the names are looked for inside it.
        If BDorigen.Contains("INFORME CAFETERIA") Or BDorigen.Contains("INFORME CELIACO") Then
            Dim f As New Productos.frm_PrincipalTextil(conn_Informes, disc, proc, Redimen, idiomaTrad)
            f.Show()
        ElseIf BDorigen.Contains("INFORME PANADERIA") Then
            Dim f As New Productos.frm_PrincipalPanaderia(conn_Informes, disc, proc, Redimen, idiomaTrad)
            f.Show()
        Else
            Dim f As New Productos.frm_Principal(conn_Informes, disc, proc, Redimen, idiomaTrad)
            f.Show()
        End If
        cmd_Salir_Click(cmd_Salir, e)
    End Sub


#End Region

    Private Shared _instance As frmComprobacionesCaja
    ''' <summary>
    ''' Only the first call's arguments are used. While the form is alive, later calls only bring it
    ''' to the front and ignore new connections or access lists.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String, ByVal lista As List(Of String)) As frmComprobacionesCaja
        Get
            If _instance Is Nothing OrElse _instance.IsDisposed Then
                _instance = New frmComprobacionesCaja(conexion, disco, proc, tamaño, idiomaTrad, lista)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent must come first: colouring, resizing and translation all act on the
    ''' controls it creates.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        objColorear.ColorearFormulario(Me)
        Redimen.ObtenerDimensiones(tama, alt)
        ' tama and alt, as left by ObtenerDimensiones, are the target size here. Afterwards they
        ' are reset to the real size so the resize handlers scale from it.
        Redimen.CambiarTamaño(Me, Me.Width, Me.Height, tama, alt, False)
        tama = Me.Width
        alt = Me.Height

        ObtenerColoresLetraFondo()
        colorletra = objColorear.Obtenercolorletra
        ' colorBotones ends up as the exit button's border colour, replacing the value
        ' ObtenerColoresLetraFondo read.
        Me.colorBotones = cmd_Salir.FlatAppearance.BorderColor
        ComprobarTraduccion_Idiomas()

    End Sub


    ''' <summary>
    ''' Colores de letra y de fondo de los botones del esquema del usuario.
    ''' </summary>
    Private Sub ObtenerColoresLetraFondo()
        colorletra = objColorear.Obtenercolorletra
        colorBotones = objColorear.ObtenercolorFondoBoton
    End Sub

#Region "Traducción del formulario"

    Private Sub ComprobarTraduccion_Idiomas()
        ' Any case of "no" skips translation. With Option Compare Text the LCase does not change
        ' the result.
        If LCase(idiomaTrad) <> "no" Then

            ObjTraduc = New Utilidades.Idiomas
            ObjTraduc.TraducirFormulario(conn_Informes, Me)
        End If
    End Sub

#End Region

#Region "BotonesPorIdioma"


#End Region

#Region "Buscador de productos"


#End Region

#Region "obtener Conexion y consulta a BD"

    Sub AbroConexionInformes()
        Dim strConexion As String
        ' A fixed Access file. The connection object is only created here, never opened.
        strConexion = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\A&9\Mic&1ca&1onMT.mdb;"
        conn_Ficheros = New OleDb.OleDbConnection(strConexion)
    End Sub

    Private Sub ObtenerConexion()

        Dim fichero As OpenFileDialog
        fichero = New OpenFileDialog
        fichero.Title = "A&9ir fichero para la BD"
        fichero.InitialDirectory = "C:\A&9"
        fichero.Filter = "Ficheros de BD (*.mdb)|*.mdb"
        fichero.FilterIndex = 1
        fichero.RestoreDirectory = True
        ' On cancel, or if the dialog throws, conn_Informes stays Nothing and the form closes on
        ' Load.
        If (fichero.ShowDialog() = DialogResult.OK) Then
            Try
                Dim Dir As String
                Dir = fichero.FileName
                If Dir.Length > 0 Then
                    Dim FicheroConexion As String
                    FicheroConexion = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Dir
                    conn_Informes = New OleDb.OleDbConnection(FicheroConexion)
                    Try
                        ' An Open failure is caught without a message, leaving conn_Informes set
                        ' but closed.
                        conn_Informes.Open()
                    Catch ex As Exception
                    End Try
                End If

            Catch ex As Exception

                MessageBox.Show("Error al cargar la ruta de la BD: " & ex.Message)
            End Try
        Else

        End If
    End Sub

    Function obtenerNombreBD() As String
        Dim Nombre As String
        Nombre = ""
        ' DataSource holds the full path, and GetFileName keeps only the file name.
        ' "C:\Datos\Informe Panaderia.mdb" becomes "INFORME PANADERIA.MDB" after UCase.
        Nombre = Split(System.IO.Path.GetFileName(conn_Informes.DataSource), "\")(0)

        ' Both tests run on the lower-cased connection string. A path under a folder starting with
        ' "enero", or under a "temp" folder, uses the Database property instead of the file name.
        If LCase(conBD._conexion.ConnectionString).Contains("\enero") Or LCase(conBD._conexion.ConnectionString).Contains("\temp\") Then
            Nombre = conn_Informes.Database
        End If
        obtenerNombreBD = UCase(Nombre)
    End Function
#End Region

#Region "Disco y Proc"
    Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        Dim conAux As OleDb.OleDbConnection
        disco = ""
        procesador = ""
        Dim strconexion As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=C:\A&9\Mic&1ca&1onMT.mdb;"
        conAux = New OleDb.OleDbConnection(strconexion)
        ' Opened outside the Try, so an Open failure leaves the constructor without reaching
        ' Finally. Once open, Finally always closes the connection.
        conAux.Open()
        Try
            Dim conBD As New ConexionBD(conAux)
            Dim Datos As System.Data.DataTableReader
            Datos = conBD.ConsultaBD_DataTableReader("Select * from Config")
            ' Only the first Config row is read. With no rows, disco and procesador stay empty.
            If Datos.Read = True Then
                disco = CStr(Datos("Disco2"))
                procesador = CStr(Datos("Acceso"))
            End If
        Finally
            conAux.Close()
        End Try
    End Sub
#End Region

#Region "conexion y consulta"

#End Region

#Region "Tamaño del formulario"
    Private Sub frmComprobacionesCaja_ResizeBegin(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ResizeBegin
        ' Records the size before the user starts dragging, so ResizeEnd can scale from it.
        tama = Me.Width
        alt = Me.Height
    End Sub



    Private Sub frmComprobacionesCaja_ResizeEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        Dim Ancho As Double
        Dim Alto As Double

        Ancho = Me.Width
        Alto = Me.Height

        ' The form goes back to the old size, then CambiarTamaño gets old and new sizes. A drag
        ' from 800x600 to 1000x750 calls it with (800, 600, 1000, 750).
        Me.Width = tama
        Me.Height = alt
        Redimen.CambiarTamaño(Me, tama, alt, Ancho, Alto, False)
        ' The new real size becomes the baseline for the next resize.
        tama = Me.Width
        alt = Me.Height

    End Sub

    ''' <summary>
    ''' Set while maximized, so the next Resize in Normal state rescales back down once. Maximize
    ''' and restore do not raise ResizeBegin or ResizeEnd.
    ''' </summary>
    Private _estabaMaximizada As Boolean

    Private Sub frmComprobacionesCaja_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Aquí se ejecuta el código correspondiente para redimensionar y/o
        ' reubicar los controles que tenga el formulario.
        ' Mientras que en el evento ResizeEnd se realizará las mismas tareas,
        ' el evento Resize se realizará mientras se produce el redimensionado.
        ' Siendo por tanto  la forma mas adecuada trabajar de forma conjunta, realizando las mismas tareas en ambos eventos
        ' Solo realizar las tareas de Pintado de controles en ResizeEnd y todas las demas tareas de Resize en ambos eventos
        If Me.WindowState = FormWindowState.Maximized Or (Me.WindowState = FormWindowState.Normal And _estabaMaximizada) Then
            ' Records the new state before rescaling. A restore clears the flag, so later
            ' Normal-state Resize events during a drag are left to ResizeEnd.
            _estabaMaximizada = (Me.WindowState = FormWindowState.Maximized)
            Dim Ancho As Double
            Dim Alto As Double
            Ancho = Me.Width
            Alto = Me.Height
            Me.Width = tama
            Me.Height = alt
            ' Scales from the last baseline to the maximized or restored size. A repeat Resize
            ' while already maximized passes equal sizes, a factor of one.
            Redimen.CambiarTamaño(Me, tama, alt, Ancho, Alto, False)
            tama = Me.Width
            alt = Me.Height
        End If
    End Sub

#End Region

End Class
