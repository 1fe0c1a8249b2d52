' Builds the main form's startup state in one of two ways: a test constructor reuses a caller's
' OleDb connection, disk name, processor name and translation language, while the parameterless
' one opens its own connection and reads the language from the database. Both then set up the
' resize and colour helpers, the connection key and the reports connection, read the database
' name, and call lanzarPrincipal last. Loading the form wraps the shared OleDb connection again
' and shows the initial screen.
Imports System.Data.OleDb
Imports Helpers.Generated
Imports Utilidades


<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private _dbConnection As ConexionBD
    Private _fullAccess As Boolean
    Private _oleConnection As OleDbConnection
    Private _reportsConnection As OleDbConnection
    Private _resizer As Utilidades.Redimensionar
    Private _buttonColorizer As Utilidades.Colorear
    Private _diskName As String
    Private _processorName As String
    Private _scaleWidth As Double
    Private _scaleHeight As Double
    Private _translationLanguage As String
    Private _connectionKey As String
    Private _databaseName As String
    Private _languages As Utilidades.Idiomas
    Private _primaryColor As Color
    Private _accentColor As Color
    Private Shared _instance As frmPrincipal
    Private _components As System.ComponentModel.IContainer

#Region "   Inicio para Pruebas"
    Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        ' The access flag comes from an integer resource, and any nonzero value turns it on; the
        ' parameterless constructor reads a different resource key.
        _fullAccess = IntResources.GetValue(21368) <> 0

        _oleConnection = conexion
        _dbConnection = New ConexionBD(_oleConnection)
        _diskName = disco
        _processorName = proc
        _buttonColorizer = New Utilidades.Colorear(_oleConnection, _diskName, _processorName, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & StringLiterals.GetString(505) & Me.GetType().ToString())
        _resizer = New Utilidades.Redimensionar(_oleConnection, _diskName, _processorName)
        _translationLanguage = idiomaTrad
        ' The key is the disk name followed directly by the processor name, so "C" and "P1" give
        ' "CP1".
        _connectionKey = _diskName & _processorName
        AbroConexionInformes()
        _databaseName = obtenerNombreBD()

        lanzarPrincipal()
    End Sub


#End Region

    Sub New()
        _fullAccess = IntResources.GetValue(21372) <> 0

        ' The disk and processor names must be set before the resizer, the colorizer and the
        ' connection key below are built from them.
        ObtenerDisco_Procesador(_diskName, _processorName)
        _dbConnection = ConexionBD.AbrirConexion()
        _oleConnection = _dbConnection._conexion
        _resizer = New Utilidades.Redimensionar(_oleConnection, _diskName, _processorName)
        _buttonColorizer = New Utilidades.Colorear(_oleConnection, _diskName, _processorName, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & StringLiterals.GetString(505) & Me.GetType().ToString())
        _connectionKey = _diskName & _processorName
        AbroConexionInformes()
        _databaseName = obtenerNombreBD()
        ' The default language stays when the query returns no row, and a row whose language
        ' column is null falls back to the same default.
        _translationLanguage = StringLiterals.GetString(6348)
        Dim reader As DataTableReader = _dbConnection.ConsultaBD_DataTableReader(StringLiterals.GetString(12850))
        If reader.Read() Then _translationLanguage = CStr(IIf(IsDBNull(reader(StringLiterals.GetString(12905))), StringLiterals.GetString(6348), reader(StringLiterals.GetString(12905))))

        lanzarPrincipal()
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' A new ConexionBD is built over _oleConnection, so after either constructor the wrapper
        ' in use is built on that shared connection.
        _dbConnection = New ConexionBD(_oleConnection)
        PantallaInicial()
    End Sub

End Class
