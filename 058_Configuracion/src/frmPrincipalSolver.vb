' Builds the main form of a configuration module around an OleDb connection supplied by the
' caller. The constructor stores that connection, the disk and procedure names and the translation
' language. It hands them to the UtilidadesNet helpers ConexionNet, ColorearNet and
' RedimensionarNet. It then calls AbroConexionInformes, obtenerNombreBD and lanzarPrincipal in
' that order. Controls are declared as WithEvents fields so their event handlers can be attached
' with Handles clauses.
Imports UtilidadesNet.Funciones_Propias_de_.NET
Imports System.Data.OleDb
Imports System.Reflection

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipalSolver
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed in by the caller rather than opened here, and the same object is given to every
    ''' helper built in the constructor, so a change to its state is seen by all of them.
    ''' </summary>
    Private _dbConnection As OleDbConnection
    Private _reportConnection As OleDbConnection
    Private _resizer As UtilidadesNet.RedimensionarNet
    Private _colorizer As UtilidadesNet.ColorearNet
    Private _diskName As String
    Private _procedureName As String
    Private _originalWidth As Double
    Private _originalHeight As Double
    Private _translationLanguage As String
    Private _connectionKey As String
    Private _databaseName As String
    Private _languages As UtilidadesNet.IdiomasNet
    Private _primaryColor As Color
    Private _secondaryColor As Color
    Private _isAccessDatabase As Boolean = False
    ''' <summary>
    ''' Shared, so it holds one value for the whole class rather than one per form.
    ''' </summary>
    Private Shared _instance As frmPrincipalSolver

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each option is a pair of Buttons, one named lbl and one named btn, and both are WithEvents
    ''' so either can carry a Handles clause.
    ''' </summary>
    Friend WithEvents lblPermisosPrograma As System.Windows.Forms.Button
    Friend WithEvents btnPermisosPrograma As System.Windows.Forms.Button
    Friend WithEvents lblPwdDirector As System.Windows.Forms.Button
    Friend WithEvents btnPwdDirector As System.Windows.Forms.Button
    Friend WithEvents lblPermisosUsuario As System.Windows.Forms.Button
    Friend WithEvents btnPermisosUsuario As System.Windows.Forms.Button
    Friend WithEvents lblEmpleadosTerminal As System.Windows.Forms.Button
    Friend WithEvents btnEmpleadosTerminal As System.Windows.Forms.Button
    Friend WithEvents lblLetraCocina As System.Windows.Forms.Button
    Friend WithEvents btnLetraCocina As System.Windows.Forms.Button
    Friend WithEvents frLetraCocina As System.Windows.Forms.Panel
    Friend WithEvents lblTamLetraCocina As System.Windows.Forms.Label
    Friend WithEvents SelectorTamCocina As System.Windows.Forms.TrackBar
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents btnAceptarLetra As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCodigoQR As System.Windows.Forms.Button
    Friend WithEvents btnCodigoQR As System.Windows.Forms.Button
    Friend WithEvents lblOtros As System.Windows.Forms.Button
    Friend WithEvents btnOtros As System.Windows.Forms.Button
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents lblCash As System.Windows.Forms.Button
    Friend WithEvents btnCash As System.Windows.Forms.Button
    Friend WithEvents LocucionVoz1 As LocucionVoz.LocucionVoz
    Friend WithEvents btnCocina3 As System.Windows.Forms.Button
    Friend WithEvents btnCocina2 As System.Windows.Forms.Button
    Friend WithEvents btnCocina1 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdAsistenteIA As System.Windows.Forms.Button
    Private _connectionManager As UtilidadesNet.ConexionNet
    Private _backupFilePath As String

    ''' <summary>
    ''' Every field set here is assigned before the three closing calls, so those calls can rely on
    ''' the connection, names, helpers and language already being in place; lanzarPrincipal runs
    ''' last, after _databaseName is known.
    ''' </summary>
    Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        ' instanciar la conexión a la  base de datos
        MyBase.New()
        _dbConnection = conexion
        ' Receives the same connection object the form keeps in _dbConnection.
        Me._connectionManager = New UtilidadesNet.ConexionNet(_dbConnection)
        _diskName = disco
        _procedureName = proc

        'Instancia UtilidadesNet.ColorearNet
        _colorizer = New UtilidadesNet.ColorearNet(_dbConnection, _diskName, _procedureName, Assembly.GetExecutingAssembly().GetName().Name & "." + Me.GetType().ToString())

        'Instancia UtilidadesNet.RedimensionarNet
        _resizer = New UtilidadesNet.RedimensionarNet(_dbConnection, _diskName, _procedureName)

        'Idioma
        Me._translationLanguage = idiomaTrad

        ' A plain concatenation of disk and procedure names with no separator, so disco "A" with
        ' proc "BC" gives "ABC", the same key as "AB" with "C".
        _connectionKey = _diskName & _procedureName

        'Instancia la conexión a la base de datos de Informes
        AbroConexionInformes()

        'Obtener el nombre de la BBDD
        _databaseName = obtenerNombreBD()

        ' Called only after every field assignment and the other two calls have finished.
        lanzarPrincipal()
    End Sub

End Class
