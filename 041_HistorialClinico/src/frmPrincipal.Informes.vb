' Saves a clinical-history record from the form's text boxes into a local Access database, then
' opens an embedded report. The record is written through an OleDb adapter on the report
' connection. lanzarPrincipal opens that connection via AbroConexionInformes, so it must run
' before the list button is clicked. The Instance property hands out one shared form, which is
' cleared on closing, and startup applies colours, sizing and then translation in a fixed order.
Imports Utilidades

Imports System.IO
Imports System.Reflection
Imports PanelTactil
Imports System.Data.OleDb
Imports ResourceStrings

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private Sub GuardarDatos(sender As Object, e As EventArgs) Handles cmdListado.Click
        Dim bd As New ConexionBD(_conexionInformes)
        Dim resultado As Integer = bd.GrabacionBD(StringDecoder.GetString(1586))
        Dim tabla As New DataTable
        Dim adaptador As New OleDbDataAdapter(StringDecoder.GetString(1631), _conexionInformes)
        Dim comandos As New OleDbCommandBuilder(adaptador)
        ' With column names as parameter names, each DataRow column maps to the insert parameter
        ' of the same name. Fill then gives the table the schema that NewRow needs.
        adaptador.InsertCommand = comandos.GetInsertCommand(True)
        Dim filas As Integer = adaptador.Fill(tabla)
        Dim fila As DataRow = tabla.NewRow
        fila(StringDecoder.GetString(1697)) = lblNomPaciente.Text
        fila(StringDecoder.GetString(1768)) = txtEdad.Text
        fila(StringDecoder.GetString(7029)) = txtArea.Text
        fila(StringDecoder.GetString(7044)) = txtBi.Text
        fila(StringDecoder.GetString(7059)) = txtCuadri.Text
        fila(StringDecoder.GetString(7074)) = txtGrasa.Text
        fila(StringDecoder.GetString(7089)) = txtIMC.Text
        fila(StringDecoder.GetString(7104)) = txtPeso.Text
        fila(StringDecoder.GetString(7119)) = txtSubes.Text
        fila(StringDecoder.GetString(7134)) = txtSuprai.Text
        fila(StringDecoder.GetString(1740)) = txtTalla.Text
        fila(StringDecoder.GetString(7149)) = txtTri.Text
        fila(StringDecoder.GetString(1794)) = txtAlergias.Text
        fila(StringDecoder.GetString(7164)) = txtAntecedentes.Text
        fila(StringDecoder.GetString(7177)) = txtFecha.Text
        fila(StringDecoder.GetString(7190)) = txtTri.Text
        fila(StringDecoder.GetString(7205)) = txtExploracion.Text
        fila(StringDecoder.GetString(7218)) = txtInestetismos.Text
        fila(StringDecoder.GetString(7233)) = txtMotivos.Text
        fila(StringDecoder.GetString(7246)) = txtObservaciones.Text
        fila(StringDecoder.GetString(7257)) = txtPerimetro.Text
        fila(StringDecoder.GetString(1781)) = txtProfilaxis.Text
        fila(StringDecoder.GetString(7272)) = txtPropuestas.Text
        fila(StringDecoder.GetString(7287)) = txtPruebas.Text
        fila(StringDecoder.GetString(7302)) = txtSituacion.Text
        fila(StringDecoder.GetString(7315)) = _codigoUsuario
        fila(StringDecoder.GetString(7330)) = _patientId
        ' The client value is looked up by patient id and is an empty string when no row or value
        ' exists.
        fila(StringDecoder.GetString(7345)) = ObtenerDatoCliente()
        tabla.Rows.Add(fila)
        ' Update inserts only rows in the Added state, so the rows loaded by Fill stay untouched
        ' and just the new row is sent.
        Dim actualizadas As Integer = adaptador.Update(tabla)
        MostrarInforme(StringDecoder.GetString(7360))
    End Sub

    Private Sub MostrarInforme(informe As String)
        ' The wait form is placed over the button panel by adding the panel and header offsets to
        ' the form's screen position. It takes the panel's size.
        Dim posicion As New Point(Me.Left + fr_botones.Left + 3, Me.Top + fr_cabecera.Top + fr_botones.Top + 23)
        Dim tamaño As Size = fr_botones.Size
        Dim espera As New frmEspera(_accessConnection, posicion, tamaño, _colorHelper, New UtilidadesNet.RedimensionarNet(_accessConnection, _connectionString, _databasePath), _currentFilePath)
        ' ShowDialog blocks until the wait form closes, so the report window opens only
        ' afterwards. The report window is shown modeless, leaving the main form usable.
        espera.ShowDialog()
        espera.Dispose()
        Dim grafico As New frmGrafico
        grafico.ReportViewer1.LocalReport.ReportEmbeddedResource = informe
        grafico.Show()
    End Sub

    Private Function LeerPrimerValor() As String
        Dim valor As String = ""
        Dim lector As DataTableReader = _dbConnection.ConsultaBD_DataTableReader(StringDecoder.GetString(7435))
        ' Gives an empty string when the query returns no rows; otherwise it reads the named
        ' column of the first row only.
        If lector.Read Then valor = CStr(lector(StringDecoder.GetString(1573)))
        Return valor
    End Function

    Private Function ObtenerDatoCliente() As String
        Dim valor As String = ""
        Dim lector As DataTableReader = _dbConnection.ConsultaBD_DataTableReader(StringDecoder.GetString(7490) & CStr(_patientId))
        ' A DBNull column becomes an empty string before conversion; IIf evaluates both branches
        ' but returns just one.
        If lector.Read Then valor = CStr(IIf(IsDBNull(lector(StringDecoder.GetString(7583))), "", lector(StringDecoder.GetString(7583))))
        Return valor
    End Function

    Private Sub AlCerrarFormulario(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the shared reference makes the next Instance call build a fresh form instead of
        ' activating a closed one.
        _instance = Nothing
    End Sub

    Private Sub MostrarVersion(sender As Object, e As EventArgs) Handles ImagenTitulo.Click
        lblDll.Text = Assembly.GetExecutingAssembly.GetName.Name
        lblDll.Visible = True
    End Sub

    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String, codigocliente As Long) As frmPrincipal
        Get
            ' The arguments are used only when the form is first created; later calls ignore them
            ' and just bring the existing form to the front.
            If _instance Is Nothing Then
                _instance = New frmPrincipal(conexion, disco, proc, tamaño, idiomaTrad, codigocliente)
            Else
                _instance.Activate()
            End If

            Return _instance
        End Get
    End Property

    Public Sub lanzarPrincipal()
        InitializeComponent()
        'inicializaciones de colores
        AbroConexionInformes()
        ' Colour settings are keyed by the assembly name, ".Ventanas." and the form's full type
        ' name.
        _colorHelper = New UtilidadesNet.ColorearNet(_accessConnection, _connectionString, _databasePath, Assembly.GetExecutingAssembly.GetName.Name & ".Ventanas." & Me.GetType.ToString)
        _colorHelper.ColorearFormulario(Me)
        'inicializaciones de redimensionar
        _imageResizer.ObtenerDimensiones(_anchoOriginal, _altoOriginal)
        _imageResizer.CambiarTamaño(Me, Me.Width, Me.Height, _anchoOriginal, _altoOriginal, True)
        ' After resizing, the new width and height replace the reference size for later resizes.
        _anchoOriginal = Me.Width
        _altoOriginal = Me.Height

        AplicarIdioma() 'debe ir aqui, si es antes el tamaño y la posicion sera incorrecta

        ' The helper's text colour and the exit button's current border colour are both kept for
        ' later use.
        _borderColor = _colorHelper.Obtenercolorletra
        _colorBorde = cmd_Salir.FlatAppearance.BorderColor

    End Sub

    Private Sub AplicarIdioma()
        ' Translation runs only when the language code differs from "es-ES", so Spanish leaves the
        ' designed texts as they are.
        If _currentFilePath <> "es-ES" Then
            _languages = New Idiomas
            _languages.TraducirFormulario(_accessConnection, Me)
        End If
    End Sub
    Public Sub AbroConexionInformes()
        ' The report database is ConfRegional.mdb in the executable's folder, opened through the
        ' ACE 12 provider. It stays open for GuardarDatos.
        Dim connectionString As String = "PROVIDER = Microsoft.ACE.OLEDB.12.0;Data Source =" & Application.StartupPath & "\ConfRegional.mdb;"

        _conexionInformes = New OleDbConnection(connectionString)
        _conexionInformes.Open()

    End Sub


    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""


        ' Keeps the file name up to its first dot. For example, a data source of
        ' C:\datos\Clinica.v2.mdb gives Clinica, which is returned as CLINICA.
        nombre = Split(Path.GetFileName(_accessConnection.DataSource), ".")(0)

        ' If the main connection string contains either marker, compared in lower case, the
        ' connection's Database name is used instead of the file name.
        If LCase(_dbConnection._conexion.ConnectionString).Contains("uemebtf1") Or LCase(_dbConnection._conexion.ConnectionString).Contains("uemeplantillas") Then
            nombre = _accessConnection.Database
        End If


        Return UCase(nombre)
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Designer components are released only on an explicit dispose, while the base form is
            ' disposed in every case through Finally.
            If disposing AndAlso _componentes IsNot Nothing Then
                _componentes.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
