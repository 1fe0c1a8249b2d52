' Holds the main form's state in fields only: two OLE DB connections, helper objects from
' UtilidadesNet, language and database name strings, base width and height, and two colors.
Imports System.Data.OleDb
Imports System.Threading
Imports UtilidadesNet

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Dim _connectionHelper As ConexionNet
    Dim _imagenesServidor As String
    Dim _dataConnection As OleDbConnection
    Dim _reportsConnection As System.Data.OleDb.OleDbConnection
    Dim _resizeHelper As RedimensionarNet
    Dim _colorHelper As ColorearNet
    Dim _diskName As String
    Dim _proc As String
    Dim _formWidthBase As Double
    Dim _formHeightBase As Double
    Dim _idioma As String
    Dim _bd As String
    Dim _nombreBD As String
    Dim _languageHelper As IdiomasNet

    Dim _highlightColor As System.Drawing.Color
    Dim _accentColor As System.Drawing.Color

    Private _databaseIsAccess As Boolean
    ''' <summary>
    ''' Shared, so a single value exists across all instances of the form rather than one per form.
    ''' </summary>
    Private Shared _currentInstance As frmPrincipal
    Private _componentContainer As System.ComponentModel.IContainer

End Class
