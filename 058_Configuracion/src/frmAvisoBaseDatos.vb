Public Class frmAvisoBaseDatos


    Private _conexion As OleDb.OleDbConnection
    Private [redim] As UtilidadesNet.RedimensionarNet
    Private ColorProvider As UtilidadesNet.ColorearNet

    Private idioma1 As String
    Private Traduccion As UtilidadesNet.IdiomasNet
    'Variables de configuración
    Private ancho As Double
    Private alto As Double
    Private disco1 As String
    Private procesador1 As String
    Private NombreDB As String

    Private iconoAviso As Integer = 0   'Variable que almacena el número en el que se encuentra el icono de alerta

    Dim art(4) As Color

    Dim conexionNet As UtilidadesNet.ConexionNet


    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal _tam As UtilidadesNet.RedimensionarNet, ByVal _idioma As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        Me._conexion = conexion
        conexionNet = New UtilidadesNet.ConexionNet(Me._conexion)
        Me.disco1 = disco
        Me.procesador1 = proc
        Me.[redim] = _tam
        Me.idioma1 = _idioma

        Me.ColorProvider = New UtilidadesNet.ColorearNet(Me._conexion, Me.disco1, Me.procesador1, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & Chr(46) & Me.GetType.ToString)
        ColorProvider.ColorearFormulario(Me)
        cargarColores()

        ' The target dimensions must be read before the form is resized to them.
        Me.[redim].ObtenerDimensiones(Me.ancho, Me.alto)

        Me.[redim].CambiarTamaño(Me, Me.Width, Me.Height, Me.ancho, Me.alto, True)
        ' NombreDB is fixed here and later used to build the saved connection string.
        Me.NombreDB = obtenerNombreBD()

        traducir(_idioma)

    End Sub

    Private Sub cargarColores()
        Me.art(0) = Me.ColorProvider.ObtenerColorPadre
        Me.art(1) = Me.ColorProvider.ObtenercolorHijo
        Me.art(2) = Me.ColorProvider.ObtenercolorNieto
        Me.art(3) = Me.ColorProvider.ObtenercolorBisNieto
    End Sub

    Public Function obtenerNombreBD() As String
        Dim resp As String = ""
        ' Takes the file name up to its first dot and upper-cases it, so a DataSource of
        ' C:\Pos\Ventas.mdb gives VENTAS. For server-style connection strings, which name no .mdb
        ' or .accdb file, the Database name is used instead.
        resp = Split(IO.Path.GetFileName(_conexion.DataSource), ".")(0)
        If (LCase(_conexion.ConnectionString).Contains("data source") Or LCase(_conexion.ConnectionString).Contains("server")) AndAlso Not (LCase(_conexion.ConnectionString).Contains(".mdb") Or LCase(_conexion.ConnectionString).Contains(".accdb")) Then
            resp = _conexion.Database
        End If
        Return UCase(resp)
    End Function
    ''' <summary>
    ''' El siguiente método coge las palabras dentro del formulario y las traduce al idioma 
    ''' que se haya seleccionado, si no se ha seleccionado ningun idioma, con lo cual serí
    ''' @es, lo deja como está. La propiedad idioma esta a vacío.
    ''' </summary>
    ''' <param name="idioma1">
    ''' Esta variable proviene del frmPadre, en el load. El método idioma del frmPadre 
    ''' devuelve el idioma si se ha cargado alguno, si no llegara a cargar ningun idioma 
    ''' devolveria vacío, con lo cual el formulario lo dejaria como estaba originalmente, en 
    ''' @es.
    ''' </param>
    ''' <remarks></remarks>
    Private Sub traducir(ByVal idioma1 As String)
        Dim conx As New UtilidadesNet.ConexionNet(_conexion)
        ' "@es" is the form's own language, so no translation is loaded for it.
        If idioma1 <> "@es" Then
            Traduccion = New UtilidadesNet.IdiomasNet

            Traduccion.TraducirFormulario(_conexion, Me)

        End If
    End Sub

    Private Sub cmdComprar_Click(sender As Object, e As EventArgs) Handles cmdComprar.Click


        Dim f = New frmAvisoInfoSqlServer(_conexion, disco1, procesador1, [redim], idioma1)
        Dim dr = f.ShowDialog

    End Sub

    Private Sub frAvisoBaseDatos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        conexionNet = New UtilidadesNet.ConexionNet(_conexion)

        ' Setting Checked raises CheckedChanged, which shows the server controls before the saved
        ' name is loaded into the text box.
        If IO.File.Exists(Application.StartupPath & "\sqlserverConnection.txt") Then
            chkSqlServer.Checked = True
            txtServidorSqlServer.Text = IO.File.ReadAllText(Application.StartupPath & "\sqlserverConnection.txt")
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub chkSqlServer_CheckedChanged(sender As Object, e As EventArgs) Handles chkSqlServer.CheckedChanged

        If chkSqlServer.Checked = True Then
            txtServidorSqlServer.Visible = True
            lblServidorSqlServer.Visible = True
            cmdAceptarSqlServer.Visible = True

            ' The check box is AutoSize, so its width follows its possibly translated text. The
            ' text box is placed 5 px inside its right edge.
            txtServidorSqlServer.Left = chkSqlServer.Left + chkSqlServer.Width - 5
            txtServidorSqlServer.Focus()
        Else
            txtServidorSqlServer.Visible = False
            lblServidorSqlServer.Visible = False
            cmdAceptarSqlServer.Visible = False

            ' Unchecking deletes both saved files at once, without waiting for Aceptar, so the SQL
            ' Server setting is cleared even if the form is then closed.
            If IO.File.Exists(Application.StartupPath & "\sqlserverConnection.txt") Then
                IO.File.Delete(Application.StartupPath & "\sqlserverConnection.txt")
            End If

            If IO.File.Exists(Application.StartupPath & "\sqlserverString.txt") Then
                IO.File.Delete(Application.StartupPath & "\sqlserverString.txt")
            End If
        End If
    End Sub

    Private Sub cmdAceptarSqlServer_Click(sender As Object, e As EventArgs) Handles cmdAceptarSqlServer.Click

        ' An empty name leaves any saved files untouched and keeps the form open after the
        ' warning.
        If txtServidorSqlServer.Text.Length > 0 Then
            If IO.File.Exists(Application.StartupPath & "\sqlserverConnection.txt") Then
                IO.File.Delete(Application.StartupPath & "\sqlserverConnection.txt")
            End If

            If IO.File.Exists(Application.StartupPath & "\sqlserverString.txt") Then
                IO.File.Delete(Application.StartupPath & "\sqlserverString.txt")
            End If

            IO.File.WriteAllText(Application.StartupPath & "\sqlserverConnection.txt", txtServidorSqlServer.Text)

            ' The catalog is the database named NombreDB. For server SRV1 and NombreDB VENTAS, this
            ' gives Server=SRV1;Initial Catalog=VENTAS followed by the login settings.
            Dim texto = "Server=" & txtServidorSqlServer.Text & ";Initial Catalog=" & Me.NombreDB & ";Integrated Security=False;User ID=evdato;Password=1502;"

            IO.File.WriteAllText(Application.StartupPath & "\sqlserverString.txt", texto)
            Me.Close()

        Else

            Dim resp = MsgBox("Es recomendable que introduzca la información del servidor SQL para el correcto funcionamiento del programa", MsgBoxStyle.OkOnly)

        End If

    End Sub

End Class
