' A form partial class that, when built from an open OLE DB connection, publishes that connection
' through shared members of Principal, derives a program type from the database name, and then
' colours and resizes itself. The constructor sets up the designer controls first, then the
' connection fields, and only then the naming and styling steps. That order matters because both
' obtenerNombreBD and lanzarPrincipal read Principal.con. The shared Principal fields written here
' (bd, con, tipo_programa, bdGarravio) outlive the form and are visible to any other code that
' reads them.
Imports ThoughtWorks.QRCode.Codec
Imports ComunicacionProsegur.Comunicacion
Imports System.Security.Cryptography
Imports FirmaXadesNet
Imports System.IO
Imports Newtonsoft.Json

Imports FirmaXadesNet.Signature
Imports System.Management
Imports System.ServiceModel
Imports Microsoft.Reporting.WinForms
Imports System.Web
Imports System.Threading

Imports System.Reflection

Imports System.Drawing.Printing

Imports System.ComponentModel
Imports System.Runtime.CompilerServices

Imports System.Threading.Thread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDatosVF
    Inherits System.Windows.Forms.Form

    Private _valorA As Double
    Private _valorB As Double

    ''' <summary>
    ''' Stays Nothing until lanzarPrincipal runs. It is Protected, so derived forms can reach the
    ''' same colouring helper.
    ''' </summary>
    Protected col As ColorearNet

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being WithEvents, any handler that uses a Handles clause on these controls is attached when
    ''' the field is assigned, and it is detached again if the field is set to another control.
    ''' </summary>
    Friend WithEvents cmdIva As System.Windows.Forms.Button
    Friend WithEvents txtUsuarioHacienda As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmbSerie As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNumeroId As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents tmrResalto As System.Windows.Forms.Timer
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdGuardar As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents frOkCancel As System.Windows.Forms.Panel
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtClaveCert As System.Windows.Forms.TextBox
    Friend WithEvents btnSelCertificado As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtNomCertificado As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdNombre As System.Windows.Forms.Button
    Friend WithEvents cmdComprobarDatos As System.Windows.Forms.Button
    Friend WithEvents cmdDni As System.Windows.Forms.Button
    Friend WithEvents cmdLocal As System.Windows.Forms.Button
    Friend WithEvents cmdClaveCert As System.Windows.Forms.Button
    Friend WithEvents cmdNomCert As System.Windows.Forms.Button
    Friend WithEvents rbCanarias As System.Windows.Forms.RadioButton
    Friend WithEvents rbPeninsula As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbOnline As System.Windows.Forms.RadioButton
    Friend WithEvents rbOffLine As System.Windows.Forms.RadioButton
    Friend WithEvents cmdOffline As System.Windows.Forms.Button
    Friend WithEvents cmdOnline As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents cmdModoUso As System.Windows.Forms.Button
    Friend WithEvents cmdUbicacion As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents frEmpresa As System.Windows.Forms.GroupBox
    Friend WithEvents rbAutonomo As System.Windows.Forms.RadioButton
    Friend WithEvents rbEmpresa As System.Windows.Forms.RadioButton
    Friend WithEvents cmdComprobar As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdComprobarImpuestos As System.Windows.Forms.Button
    Friend WithEvents lblComprobacion As System.Windows.Forms.Label
    Friend WithEvents cmdAutonomo As System.Windows.Forms.Button
    Friend WithEvents cmdEmpresa As System.Windows.Forms.Button
    Friend WithEvents cmdAyudaConfigurar As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblFechaAceptacion As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents rbMelilla As System.Windows.Forms.RadioButton
    Friend WithEvents cmdDatosCertificado As System.Windows.Forms.Button

    Private _banderaA As Boolean = False
    Private _textoA As String = ""
    Private _textoB As String = ""
    Private _textoC As String = ""
    Private _banderaB As Boolean = True
    Private _contador As Integer
    Private _banderaC As Boolean = True

    ''' <summary>
    ''' The caller keeps ownership of the connection. It is wrapped and shared through Principal
    ''' rather than copied into this form.
    ''' </summary>
    Sub New(ByVal _con As OleDb.OleDbConnection)
        InitializeComponent()

        ' Principal.con is taken from the wrapper's own _conexion field, not from the argument.
        ' That keeps it matched to whatever ConexionNet stores.
        Principal.bd = New ConexionNet(_con)
        Principal.con = Principal.bd._conexion
        ' This must run after Principal.con is assigned, because obtenerNombreBD reads it.
        Principal.tipo_programa = obtenerNombreBD()
        lanzarPrincipal()

    End Sub


    ''' <summary>
    ''' This is Public, so it can be called again to reapply colouring and sizing. Each call builds
    ''' a new ColorearNet.
    ''' </summary>
    Public Sub lanzarPrincipal()
        cargarTamañosMaximizados()

        ' The last argument is the running assembly's name, followed by ". Formulario: " and this
        ' form's full type name including its namespace.
        col = New ColorearNet(Principal.con, Principal.disco_num, Principal.procesador, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & ". Formulario: " & Me.GetType().ToString)
        col.ColorearFormulario(Me)
        ' The form's current width and height are scaled against the primary screen's working
        ' area, which excludes the taskbar. It runs after colouring, in that order.
        Principal.tam.CambiarTamaño(Me, Me.Width, Me.Height, System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width, System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height, True)
    End Sub

    ''' <summary>
    ''' For an Access file the name is the file name up to ".mdb". For example, a DataSource of
    ''' C:\datos\Ventas.mdb gives "Ventas", which is returned as "VENTAS".
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim _bD As String = ""

        ' Split keeps the text before the first ".mdb". If there is no ".mdb", the whole file name
        ' passes through unchanged.
        _bD = Split(System.IO.Path.GetFileName(Principal.con.DataSource), ".mdb")(0)

        ' Lower-casing makes the provider check case-insensitive. For SQL Server connections the
        ' database name replaces the file-derived name. Because Or does not short-circuit, both
        ' Contains calls always run.
        If LCase(Principal.con.ConnectionString).Contains("provider=sqloledb") Or LCase(Principal.con.ConnectionString).Contains("sqlexpress") Then
            _bD = Principal.con.Database
            ' Either of the two names sets the shared bdGarravio flag and collapses to a single
            ' fixed name. This check only happens inside the SQL Server branch, so an Access path
            ' that contains those words never sets the flag.
            If LCase(Principal.con.ConnectionString).Contains("facturacion_multiempresa_garravio") Or LCase(Principal.con.ConnectionString).Contains("facturacion_multiempresa_datosgarravio") Then
                Principal.bdGarravio = True
                _bD = "FACTURACION_MULTIEMPRESA_GARRAVIO"
            End If
        End If
        ' Upper-casing makes the result independent of how the name was written in the path or
        ' connection string.
        Return UCase(_bD)
    End Function

End Class
