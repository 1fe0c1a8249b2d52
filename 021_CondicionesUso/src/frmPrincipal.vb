Imports Utilidades
Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Terms-of-use window. Each constructor must end in lanzarPrincipal, because that is where the
''' controls are created; only the parameterless one stops before it when no database is chosen.
''' </summary>
Public Class frmPrincipal

#Region " declaraciones"
    ''' <summary>
    ''' Connection helper wrapped around cn; the parameterless constructor builds it once cn exists,
    ''' and the Load handler builds it again.
    ''' </summary>
    Private _conBD As ConexionBD
    Private cn As OleDbConnection
    Private cnInformes As OleDbConnection
    ''' <summary>
    ''' Bracketed because ReDim is a Visual Basic keyword; holds the resizing helper, either passed
    ''' in by the caller or created from cn.
    ''' </summary>
    Private [ReDim] As Redimensionar
    Private miColorear As Colorear
    Private _vi As New VariablesIniciales
    Private _disco As String
    Private _proc As String
    ''' <summary>
    ''' Despite their names, after each sizing pass Alto holds the form's width and Ancho its
    ''' height; the resize handlers use this pair as the size to restore and scale from.
    ''' </summary>
    Private Alto As Double
    Private Ancho As Double
    Private _equipo As String
    Private idiomaTraduccion As String
    Private bd As String
    Private _idioma As Idiomas

    Private colorFormulario As Color
    Private colorSistema As Color


#End Region


    Public Sub New(conexion As OleDbConnection,
                   disco As String,
                   proc As String,
                   tamaño As Redimensionar,
                   idiomaTrad As String)

        cn = conexion
        _conBD = New ConexionBD(cn)
        _disco = disco
        _proc = proc
        ' The coloring key is the assembly name, a dot, and the form's full type name, so each
        ' form gets its own entry.
        Me.miColorear = New Colorear(cn, _disco, _proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)
        [ReDim] = tamaño
        idiomaTraduccion = idiomaTrad
        _equipo = _disco & _proc
        ' This only builds the reports connection object; it is not opened here.
        AbroConexionInformes()
        bd = obtenerNombreBD()

        ' The caller's open connection is reused as is, so no file dialog appears on this path.
        lanzarPrincipal()
    End Sub

    Sub New()
        ' The machine's disk and processor values are read from INFORMES.MDB first, because
        ' Redimensionar and Colorear are created from them.
        ObtenerDisco_Procesador(_disco, _proc)
        AbroConexionBD()
        ' With the dialog cancelled there is no database to read: the form closes as it loads.
        If cn Is Nothing Then Return
        _conBD = New ConexionBD(cn)
        [ReDim] = New Redimensionar(cn, _disco, _proc)
        miColorear = New Colorear(cn, _disco, _proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)
        _equipo = _disco & _proc
        AbroConexionInformes()
        bd = obtenerNombreBD()

        idiomaTraduccion = "frmPrincipal"
        Dim dtrIdioma As DataTableReader
        ' Only the first row of CFGDatosGestion matters. A null Idioma keeps the value
        ' "frmPrincipal", which TraduceElIdioma treats as "do not translate".
        dtrIdioma = _conBD.ConsultaBD_DataTableReader("SELECT * FROM CFGDatosGestion")
        If dtrIdioma.Read Then
            idiomaTraduccion = IIf(IsDBNull(dtrIdioma("Idioma")), "frmPrincipal", dtrIdioma("Idioma"))
        End If

        lanzarPrincipal()
    End Sub

    Private Sub Salir(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles Me.Load
        If cn Is Nothing Then Me.Close() : Return
        _conBD = New ConexionBD(cn)
    End Sub

    Private Sub ImagenTitulo_Click(sender As Object, e As EventArgs) Handles ImagenTitulo.Click
        lblDll.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        lblDll.Visible = True
    End Sub

    Public Sub lanzarPrincipal()
        InitializeComponent()
        miColorear.ColorearFormulario(Me)
        ' The stored dimensions are read into Alto and Ancho, the form is scaled from its designer
        ' size to them, and then the actual width and height become the baseline for later
        ' resizes.
        [ReDim].ObtenerDimensiones(Alto, Ancho)
        [ReDim].CambiarTamaño(Me, Me.Width, Me.Height, Alto, Ancho, False)
        Alto = Me.Width
        Ancho = Me.Height

        TraduceElIdioma()

        colorFormulario = miColorear.Obtenercolorletra
        ' This is read after coloring, so it captures the border color Colorear gave the exit
        ' button.
        colorSistema = cmd_Salir.FlatAppearance.BorderColor
    End Sub

    Private Sub TraduceElIdioma()
        ' Any language value other than the sentinel "frmPrincipal" hands the whole form to
        ' Idiomas for translation through cn.
        If idiomaTraduccion <> "frmPrincipal" Then
            _idioma = New Idiomas
            _idioma.TraducirFormulario(cn, Me)
        End If
    End Sub

    Public Sub AbroConexionInformes()
        Dim cnstr As String
        ' Points at INFORMES.MDB in the datosApp folder under directorio, the same file
        ' ObtenerDisco_Procesador opens.
        cnstr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + directorio + "\datosApp\INFORMES.MDB"
        cnInformes = New OleDbConnection(cnstr)
    End Sub

    Private Sub AbroConexionBD()
        Dim oFD As New OpenFileDialog
        Dim _NombreFichielo As String

        oFD.Title = "Elija Archivo de Datos"
        oFD.InitialDirectory = "C:\"
        oFD.Filter = "Base de datos Access (*.MDB)|*.mdb|Todos los Archivos (*.*)|*.*"
        oFD.FilterIndex = 1
        oFD.RestoreDirectory = True
        ' If the dialog is cancelled, cn stays Nothing. If opening fails, a message is shown and
        ' cn keeps the unopened connection.
        Dim at As DialogResult = oFD.ShowDialog()
        If at = DialogResult.OK Then
            Try
                _NombreFichielo = oFD.FileName
                If _NombreFichielo.Length > 0 Then
                    Dim auxOpenCon As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + _NombreFichielo
                    cn = New OleDbConnection(auxOpenCon)
                    Try
                        cn.Open()
                    Catch ex As Exception
                        MessageBox.Show("Error, el archivo no puede ser abierto. Error: " + ex.Message)
                    End Try
                End If
            Catch auxEx As Exception
                MessageBox.Show("Error, el archivo no puede ser abierto. Error: " + auxEx.Message)
            End Try
        Else
        End If
    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombreBD As String
        Dim aux() As String

        nombreBD = ""

        ' Takes the text before the first dot of the file name. For example, "D:\x\Gestion.v2.mdb"
        ' gives "Gestion", which is returned as "GESTION". A connection string with user id=sql or
        ' user id=consulta uses cn.Database instead.
        aux = Split(Path.GetFileName(cn.DataSource), ".")
        nombreBD = aux(0)
        If LCase(_conBD._conexion.ConnectionString).Contains("user id=sql") Or LCase(_conBD._conexion.ConnectionString).Contains(
           "user id=consulta") Then
            nombreBD = cn.Database
        End If

        Return UCase(nombreBD)
    End Function

    Private Sub frmPrincipal_ResizeBegin(sender As Object, e As EventArgs) Handles MyBase.ResizeBegin
        ' Records the size before the drag so ResizeEnd can put the form back to it.
        Alto = Me.Width
        Ancho = Me.Height
    End Sub

    Private Sub frmPrincipal_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        'AJUSTO A LA PANTALLA
        Dim oldAlto As Double = Me.Width
        Dim oldAncho As Double = Me.Height

        ' The form is returned to the pre-drag size. Then CambiarTamaño gets that size in the
        ' current-size slots and the dragged size in the target slots, the same argument pattern
        ' as lanzarPrincipal.
        Me.Width = Alto
        Me.Height = Ancho
        [ReDim].CambiarTamaño(Me, Alto, Ancho, oldAlto, oldAncho, False)
        Alto = Me.Width
        Ancho = Me.Height

    End Sub

    Private _estabaMaximizada As Boolean

    Private Sub frmPrincipal_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Only maximizing, and restoring from a maximized state, are handled here. Ordinary drags
        ' are left to ResizeEnd.
        If Me.WindowState = FormWindowState.Maximized Or (Me.WindowState = FormWindowState.Normal And _estabaMaximizada) Then
            ' The flag is updated before scaling, so a later Normal-state resize is handled only
            ' once after a maximize.
            _estabaMaximizada = (Me.WindowState = FormWindowState.Maximized)
            Dim oldAlto As Double = Me.Width
            Dim oldAncho As Double = Me.Height
            Me.Width = Alto
            Me.Height = Ancho
            [ReDim].CambiarTamaño(Me, Alto, Ancho, oldAlto, oldAncho, False)
            Alto = Me.Width
            Ancho = Me.Height
        End If
    End Sub

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' These locals shadow the form's cn and _conBD fields, so this reads INFORMES.MDB without
        ' touching the main connection.
        Dim cn As OleDbConnection
        Dim rs As DataTableReader
        Dim _conBD As ConexionBD

        disco = ""
        procesador = ""
        Dim cnstr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + directorio + "\datosApp\INFORMES.MDB"
        cn = New OleDbConnection(cnstr)
        cn.Open()
        Try
            _conBD = New ConexionBD(cn)
            rs = _conBD.ConsultaBD_DataTableReader("Select * from [TBLEQUIPO]")
            ' With no row in TBLEQUIPO, both values stay empty strings. The Finally block closes
            ' the connection even if the query throws, but a failure in Open above escapes with
            ' nothing to close.
            If rs.Read Then
                disco = rs("DISCO")
                procesador = rs("PROCESADOR")
            End If
        Finally
            cn.Close()
        End Try

    End Sub

End Class
