' Sets up a menu form over an OLE DB (Access) database. One constructor takes an open connection
' from the caller. The other reads disco and proc from a local configuration database and opens
' the shared connection. Both then build the coloring and resizing helpers, prepare the reports
' connection, derive the database name and call lanzarPrincipal to create and style the controls.
' A shared field keeps one form for the Instance property, and the resize handlers keep the
' previous width and height so each resize scales from the last size.
Imports UtilidadesNet
Imports System.Data.Odbc
Imports System.IO
Imports System.Data.OleDb

Partial Public Class frmMenuFast
    Inherits System.Windows.Forms.Form

    Dim conn As OleDbConnection
    Dim conInf As OleDbConnection
    Dim RedimisionarNet As RedimensionarNet

    Dim ColorearNet As ColorearNet
    Dim disco As String
    Dim proc As String
    ''' <summary>
    ''' Width and height the form had before the current resize; lanzarPrincipal and the
    ''' ResizeBegin/ResizeEnd handlers keep them up to date.
    ''' </summary>
    Dim ac_resultado As Double
    Dim al_resultado As Double
    Dim _idiomaTrad As String
    Dim CadenaIdioma As String
    Dim NombreBD As String
    Dim TraducirIdiomasNet As IdiomasNet
    Dim bcolor As Color
    Dim _ConPrecio As Boolean = False

    Private Shared _instanced As frmMenuFast
    Dim textoBusqueda As String = ""
    Dim idSeleccionado As Long = -1
    Dim numColumnas As Integer = 3
    Dim numFilas As Integer = 2
    Dim consultaBase As String
    Dim codigoPadre As String = ""
    Dim codigoHijo As String = ""
    Dim ComprobacionesNet As New UtilidadesNet.ComprobacionesNet()
    Dim bsDatos As New System.Windows.Forms.BindingSource()


    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String, Optional ByVal _ConPrecio As Boolean = False)

        conn = conexion
        ConexionNet = New UtilidadesNet.ConexionNet(conn)
        Me.disco = disco
        Me.proc = proc
        Me._ConPrecio = _ConPrecio
        ColorearNet = New UtilidadesNet.ColorearNet(conn, disco, proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + "." + Me.GetType().ToString)
        RedimisionarNet = New UtilidadesNet.RedimensionarNet(conn, disco, proc)
        _idiomaTrad = idiomaTrad
        CadenaIdioma = disco & proc

        ' These must run before lanzarPrincipal, because lanzarPrincipal reads NombreBD when it
        ' chooses the header text.
        AbroConexionInformes()
        NombreBD = obtenerNombreBD()
        lanzarPrincipal()

    End Sub

    Public Sub New()
        ' disco and proc are read first because the resizing and coloring helpers built next are
        ' given them.
        ObtenerDisco_Procesador(disco, proc)
        ConexionNet = UtilidadesNet.ConexionNet.AbrirConexion
        conn = ConexionNet._conexion
        RedimisionarNet = New UtilidadesNet.RedimensionarNet(conn, disco, proc)
        ColorearNet = New UtilidadesNet.ColorearNet(conn, disco, proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + "." + Me.GetType().ToString)
        CadenaIdioma = disco & proc
        AbroConexionInformes()
        NombreBD = obtenerNombreBD()
        lanzarPrincipal()

    End Sub
    ''' <summary>
    ''' Only the first call uses the arguments to build the form; later calls ignore them and just
    ''' bring the existing form to the front.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String, Optional ByVal _ConPrecio As Boolean = False) As frmMenuFast
        Get
            If _instanced Is Nothing Then
                _instanced = New frmMenuFast(conexion, disco, proc, idiomaTrad, _ConPrecio)
            Else
                _instanced.Activate()

            End If
            Return _instanced
        End Get
    End Property
    Public Sub lanzarPrincipal()
        InitializeComponent()

        MenuGeneradorFast()


        ColorearNet.ColorearFormulario(Me)


        ' The stored dimensions are scaled to the current width and height, then replaced by the
        ' size the form ends up with, so the first user resize starts from it.
        RedimisionarNet.ObtenerDimensiones(ac_resultado, al_resultado)
        RedimisionarNet.CambiarTamaño(Me, Me.Width, Me.Height, ac_resultado, al_resultado, True)
        ac_resultado = Me.Width
        al_resultado = Me.Height

        'Idiomas
        Me.TraducirLiteralesForm()

        bcolor = ColorearNet.Obtenercolorletra

        color_padre = ColorearNet.ObtenercolorHijo
        color_resalto = ColorearNet.ObtenerColor_Resalto
        color_boton = ColorearNet.ObtenercolorFondoBoton
        color_marcoboton = ColorearNet.ObtenerColor_MarcoBoton
        color_hijo = ColorearNet.ObtenercolorHijo
        color_letra = ColorearNet.Obtenercolorletra
        color_cajatexto = ColorearNet.ObtenercolorTextBox
        color_foco = ColorearNet.ObtenerColor_Foco
        color_nieto = ColorearNet.ObtenercolorNieto
        color_linea = ColorearNet.ObtenerColor_Barras


        ' FACTUCON and FACTUGALA get the same label, switched to the price text when _ConPrecio is
        ' set; only FACTUCON hides Label16. Other names keep the designer text. The match is
        ' case-sensitive, but obtenerNombreBD returns upper case.
        If NombreBD.Contains("FACTUCON") Then
            Label2.Text = "ACCESO AL DIEZ"
            If _ConPrecio Then
                Label2.Text = "PEDIDOS CON PRECIO"
            End If

            Label16.Visible = False
        ElseIf NombreBD.Contains("FACTUGALA") Then
            Label2.Text = "ACCESO AL DIEZ"
            If _ConPrecio Then
                Label2.Text = "PEDIDOS CON PRECIO"
            End If


        End If
    End Sub



    Private Sub TraducirLiteralesForm()
        ' Any code other than exactly "ESP" triggers translation, so "esp" in lower case would
        ' translate as well.
        If _idiomaTrad <> "ESP" Then
            TraducirIdiomasNet = New IdiomasNet()
            Call TraducirIdiomasNet.TraducirFormulario(conn, Me)

        End If

    End Sub

    ''' <summary>
    ''' Builds, but does not open, the connection to DBConfig.accdb in the BD folder under the
    ''' startup path.
    ''' </summary>
    Public Sub AbroConexionInformes()
        Dim strConex As String
        strConex = "PROVIDER=Microsoft.ACE.OLEDB.12.0;DATA SOURCE=" & Application.StartupPath & "\BD\DBConfig.accdb"
        conInf = New OleDbConnection(strConex)
    End Sub

    Private Sub AbrirBaseDatos()

        Dim fichero As New OpenFileDialog()

        fichero.Title = "Seleccionar BD "
        fichero.InitialDirectory = "d:"
        fichero.Filter = "Access 2003 (*mdb) |*.mdb|Access 2007 (*accdb) |*.accdb"
        ' Index 2 preselects the .accdb filter; cancelling the dialog leaves conn untouched.
        fichero.FilterIndex = 2
        fichero.RestoreDirectory = True

        Dim respuesta As DialogResult

        respuesta = fichero.ShowDialog

        If respuesta = DialogResult.OK Then
            Try

                Dim archivo As String = fichero.FileName 'path con el archivo
                If archivo.Length > 0 Then
                    Dim strConex As String
                    strConex = "PROVIDER=Microsoft.ACE.OLEDB.12.0;DATA SOURCE=" & archivo
                    ' conn is replaced only once the file opens; an open error goes to the message
                    ' below.
                    Dim nueva As New OleDbConnection(strConex)
                    nueva.Open()
                    conn = nueva
                End If


            Catch ex As Exception
                Dim resp As DialogResult

                resp = MessageBox.Show("Error al cargar BD " & ex.Message)
            End Try
        Else
            Return
        End If

    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""
        ' Example: DataSource "C:\datos\FACTUCON.accdb" gives "FACTUCON.accdb", and splitting on
        ' "." keeps "FACTUCON". A name with several dots keeps only the text before the first dot.
        nombre = Split(IO.Path.GetFileName(conn.DataSource), ".")(0)

        ' When the connection string mentions newfacturacion, the Database property is used
        ' instead of the file name. Or evaluates both checks. The result is always upper-cased.
        If LCase(conn.ConnectionString).Contains("instancia=newfacturacion") Or LCase(conn.ConnectionString).Contains("newfacturacion.mdb") Then
            nombre = conn.Database
        End If
        Return UCase(nombre)
    End Function


    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)

        disco = ""
        procesador = ""

        Dim strConexion As String
        strConexion = "PROVIDER=Microsoft.ACE.OLEDB.12.0;DATA SOURCE=" & Application.StartupPath & "\BD\DBConfig.accdb"


        Dim conexion As New OleDbConnection(strConexion)
        ' Open sits outside the Try, so if opening fails the error propagates and Finally does not
        ' run; once open, the connection is closed even if the query throws.
        conexion.Open()
        Try
            Dim ConexionNet As New UtilidadesNet.ConexionNet(conexion)
            Dim RegistroBD As DataTableReader
            RegistroBD = ConexionNet.ConsultaBD_DataTableReader("SELECT * FROM CONFIGURACIONES ")

            ' Only the first row of CONFIGURACIONES is read; with no rows, both outputs stay
            ' empty.
            If RegistroBD.Read Then
                disco = RegistroBD("DISCO")
                procesador = RegistroBD("FAMILIASPRECIO")
            End If
        Finally
            conexion.Close()
        End Try


    End Sub


#Region "Redimensionar"
    Private Sub frmMenuFast_ResizeBegin(sender As Object, e As EventArgs) Handles MyBase.ResizeBegin
        ' Saves the size before the drag so ResizeEnd knows where the resize started.
        ac_resultado = Me.Width
        al_resultado = Me.Height
    End Sub

    Private Sub frmMenuFast_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        Dim ancho_Actual As Double = Me.Width
        Dim alto_Actual As Double = Me.Height
        ' The form is set back to its old size before CambiarTamaño is called with the old and new
        ' sizes. Example: dragging from 800x600 to 1000x750 resets to 800x600, then passes 800x600
        ' as the old size and 1000x750 as the new one.
        Me.Width = ac_resultado
        Me.Height = al_resultado
        RedimisionarNet.CambiarTamaño(Me, ac_resultado, al_resultado, ancho_Actual, alto_Actual, True)
        ac_resultado = Me.Width
        al_resultado = Me.Height

    End Sub

#End Region


    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        ' The Finally makes sure the base form is disposed even if disposing the designer
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try

    End Sub

End Class
