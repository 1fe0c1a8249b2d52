' A Windows Forms main window that gathers a database connection, disk and processor values, a
' language and colouring and resizing helpers when it is built, then creates and styles its
' controls. The three constructors differ only in where the connection, resizing helper and
' language come from. Each of them ends with lanzarPrincipal, which reads _Colores, _Redimensionar
' and _idiomaTrad, so those must be set first. On Load, the connection wrapper is rebuilt from
' _conLinea and the bottom separator and title are placed. A shared field keeps one
' FrmPrincipalTpv that the Instance property reuses.
Imports System.IO
Imports System.Reflection

Public Class frmPrincipalPellarix
    Inherits System.Windows.Forms.Form
    'Patron singleton para lanzar un unico TPV
    ' Variable para almacenar la instancia de la clase
    Private _conLinea As OleDb.OleDbConnection
    Private _conInformes As OleDb.OleDbConnection
    Private _disco As String
    Private _proc As String
    Private _TamX As Double
    Private _TamY As Double
    Private _Idioma As UtilidadesNet.IdiomasNet
    Private _idiomaTrad As String
    Private _nombreEmpresa As String
    Private _colorletra As Color
    Private _letraautomatica As Color
    ''' <summary>
    ''' Shared by every instance of this class, so all of them see the same FrmPrincipalTpv; a
    ''' disposed one is replaced by Instance.
    ''' </summary>
    Private Shared cModule As FrmPrincipalTpv
    Dim _conexion As UtilidadesNet.ConexionNet
    Private _Redimensionar As UtilidadesNet.RedimensionarNet
    Private _Colores As UtilidadesNet.ColorearNet
    Private _equipo As String
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As UtilidadesNet.RedimensionarNet, ByVal idiomaTrad As String)

        _conLinea = conexion
        _conexion = New UtilidadesNet.ConexionNet(_conLinea)
        _disco = disco
        _proc = proc
        _Colores = New UtilidadesNet.ColorearNet(_conLinea, _disco, _proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)
        _Redimensionar = tamaño
        _idiomaTrad = idiomaTrad
        ' Plain concatenation with no separator, so disco "AB" and proc "12" give "AB12".
        _equipo = disco & proc
        AbroConexionInformes()
        ' Must come after _conLinea is assigned, because obtenerNombreBD reads its DataSource.
        _nombreEmpresa = obtenerNombreBD()
        lanzarPrincipal()

    End Sub
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)

        _conLinea = conexion
        _conexion = New UtilidadesNet.ConexionNet(_conLinea)
        _disco = disco
        _proc = proc
        _Colores = New UtilidadesNet.ColorearNet(_conLinea, _disco, _proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)
        ' Unlike the first constructor, this one builds its resizing helper from the same
        ' connection, disk and processor instead of receiving one.
        _Redimensionar = New UtilidadesNet.RedimensionarNet(_conLinea, _disco, _proc)
        _idiomaTrad = idiomaTrad
        _equipo = disco & proc
        AbroConexionInformes()
        _nombreEmpresa = obtenerNombreBD()
        lanzarPrincipal()

    End Sub

    Public Sub New() 'Constructor sin parametros
        ' Runs first because _disco and _proc feed every helper built below. It uses its own
        ' short-lived connection, closed before returning.
        ObtenerDisco_Procesador(_disco, _proc)
        _conexion = UtilidadesNet.ConexionNet.AbrirConexion
        _conLinea = _conexion._conexion
        _Redimensionar = New UtilidadesNet.RedimensionarNet(_conLinea, _disco, _proc)
        _Colores = New UtilidadesNet.ColorearNet(_conLinea, _disco, _proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)
        _equipo = _disco & _proc
        AbroConexionInformes()
        _nombreEmpresa = obtenerNombreBD()

        ' The language starts at the default value. It is replaced only when the query returns a
        ' row whose language column is not DBNull.
        _idiomaTrad = My.Resources.Ficherodecadenasingles.PorDefecto
        Dim rd As OleDb.OleDbDataReader = _conexion.ConsultaBD(My.Resources.BDEmpresa.SeleccionIdiomaTra)
        If rd.Read Then
            _idiomaTrad = IIf(IsDBNull(rd.Item(My.Resources.BDEmpresa.EstablecerIdioma)), My.Resources.Ficherodecadenasingles.PorDefecto, rd.Item(My.Resources.BDEmpresa.EstablecerIdioma))
        End If
        rd.Close()

        ' Called last so that Traducir sees the language resolved above.
        lanzarPrincipal()


    End Sub

    ''' <summary>
    ''' Only the first call's arguments are used until the form is closed. Later calls ignore
    ''' them, bring the stored shared instance forward and return it.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As FrmPrincipalTpv
        Get
            If cModule Is Nothing OrElse cModule.IsDisposed Then
                cModule = New FrmPrincipalTpv(conexion, disco, proc, idiomaTrad)
            Else
                cModule.Activate()
            End If
            Return cModule
        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent must run before colouring and resizing, since both act on the controls
    ''' it creates.
    ''' </summary>
    Public Sub lanzarPrincipal()

        InitializeComponent()

        _Colores.ColorearFormulario(Me)


        _Redimensionar.ObtenerDimensiones(_TamX, _TamY)
        _Redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, _TamX, _TamY, True)
        ' After resizing, the form's actual size replaces the values obtained from the helper.
        _TamX = Me.Width
        _TamY = Me.Height


        Traducir()


        _letraautomatica = _Colores.Obtenercolorletra
    End Sub
    Private Sub Traducir()
        ' When the language equals the default value, no translation is done and the form keeps
        ' its designer texts.
        If _idiomaTrad <> My.Resources.Ficherodecadenasingles.PorDefecto Then
            _Idioma = New UtilidadesNet.IdiomasNet
            _Idioma.TraducirFormulario(_conLinea, Me)
        End If

    End Sub
    Public Sub AbroConexionInformes()
        Dim strCon As String = My.Resources.BDEmpresa.cadena_conexion
        ' The connection object is only created here, not opened.
        _conInformes = New OleDb.OleDbConnection(strCon)
        Return


    End Sub
    ''' <summary>
    ''' On OK, the selected path is appended to the Access provider prefix, and the result replaces
    ''' _conLinea. An error while opening is caught by the inner block, so the outer message only
    ''' reports failures before that point.
    ''' </summary>
    Private Sub seleccionarBD()
        ' El path del archivo se obtiene con el control OpenFileDialog

        Dim filebrowser As New OpenFileDialog
        With filebrowser
            .Title = My.Resources.BDEmpresa.Basedatos_empresa2 'Selecciona la base de datos.
            .InitialDirectory = My.Resources.BDEmpresa.ruta_raiz 'Raíz del disco a utilizar.
            .Filter = My.Resources.Ficherodecadenasingles.Texto_filtro
            ' Preselects the second entry of the filter list.
            .FilterIndex = 2
            .RestoreDirectory = True
        End With

        If filebrowser.ShowDialog() = DialogResult.OK Then

            Try
                'Obtiene el path.
                Dim _nombrebd As String = filebrowser.FileName

                If _nombrebd.Length > 0 Then

                    Dim conector As String = My.Resources.Ficherodecadenasingles.ProviderAccess & _nombrebd
                    _conLinea = New OleDb.OleDbConnection(conector)

                    Try
                        _conLinea.Open()
                    Catch ex As Exception
                    End Try

                End If
            Catch ex As Exception
                MessageBox.Show(My.Resources.Ficherodecadenasingles.Noseenocontroles & ex.Message)
            End Try

        End If

        Return

    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombreEmpre As String = ""
        ' Takes the file name of the data source and keeps the part before the first separator.
        ' With a separator of ".", a DataSource of datos\empresa.mdb yields "empresa", returned as
        ' "EMPRESA".
        nombreEmpre = Split(Path.GetFileName(_conLinea.DataSource), My.Resources.Ficherodecadenasingles.punto)(0)
        Return UCase(nombreEmpre)
    End Function

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Both outputs are cleared first, so they stay empty when the query returns no row.
        disco = ""
        procesador = ""
        Dim strCon As String = My.Resources.BDEmpresa.cadena_conexion
        Dim conn As New OleDb.OleDbConnection(strCon)
        ' Opened outside the Try, so an open failure propagates without reaching Close. Once open,
        ' Finally closes it even if the query throws.
        conn.Open()
        Try
            Dim con As New UtilidadesNet.ConexionNet(conn)
            Dim rd As OleDb.OleDbDataReader = con.ConsultaBD(My.Resources.BDEmpresa.PrimerCliente)
            'Aqui obtengo el disco y procesador
            If rd.Read Then
                disco = rd.Item(My.Resources.Ficherodecadenasingles.Disco)
                procesador = rd.Item(My.Resources.BDEmpresa.Procesador)
            End If
        Finally
            conn.Close()
        End Try
    End Sub


#Region " Código generado por el Diseñador de Windows Forms "

    Private Sub frmPrincipal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Replaces the wrapper the parameterless constructor got from AbrirConexion with one
        ' around the current _conLinea.
        _conexion = New UtilidadesNet.ConexionNet(_conLinea)
        PantallaInicial()
    End Sub

    Sub PantallaInicial()

        ' Placed 20 pixels above the bottom of the primary screen's working area, regardless of
        ' the form's own height.
        SeparacionInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - SeparacionInferior.Size.Height - 20

        ' The title starts exactly where the picture box ends.
        lblTitulo.Left = PictureBox2.Left + PictureBox2.Width

        ' The line colour comes from the colouring helper, so it follows the bar colour it
        ' returns.
        LineaHorizontal1.ColorLinea = _Colores.ObtenerColor_Barras

    End Sub

#End Region

    Private Sub cmd_Salir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub
End Class
