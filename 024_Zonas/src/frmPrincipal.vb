Imports UtilidadesNet.ConexionNet
Imports UtilidadesNet
Imports PanelTactil2017
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Atributos"

    Dim _connectionHelper As ConexionNet
    Friend WithEvents objPanel_zona As PanelTactil2017.ObjetoPanel
    Dim _zoneId As String
    Dim _zoneLabel As String
    Dim _displayColumns As Integer = 2
    Dim _pendingAction As String = ""
    Dim _selectedItem As String
    Dim _focusedTextBox As TextBox
    Dim _databaseConnection As OleDb.OleDbConnection
    Dim _reportConnection As OleDbConnection
    Dim _formResizer As RedimensionarNet
    Dim _colorHelper As ColorearNet

    Dim _diskName As String
    Dim _processorName As String 'Para poder leer los datos. Es el nombre de la etiqueta del equipo

    Dim _baseWidth As Double
    Dim _baseHeight As Double

    Dim _translationLanguage As String
    Dim _connectionKey As String

    'Para obtener el nombre de la base de datos mediante la consulta a la llave de registro dado el disco y procesador
    Dim _databaseName As String 'Es el nombre de la BD, que leemos a traves de le llave de registro
    Dim _languageManager As UtilidadesNet.IdiomasNet 'Cuando cambiamos el idioma, el modulo principal nos avisa que ha cambiado el idioma

    'Esto para que si se cambia el tamaño, al volver atras se quede igual de bien el tema de los colores
    Dim _savedBackColor As Color
    Dim _savedForeColor As Color

#End Region

    '---------------Colores----------------
    Public color_padre As Color
    Public color_resalto As Color
    Public color_boton As Color
    Public color_marcoboton As Color
    Public color_hijo As Color
    Public color_letra As Color
    Public color_cajatexto As Color
    Public color_foco As Color
    Public color_barra As Color

    Private Shared _defaultInstance As frmPrincipal

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda

    ''' <summary>
    ''' Used when the caller already has an open connection. The same connection object is passed to
    ''' every helper, so all of them share it rather than each opening its own.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)

        'Los parametros
        _databaseConnection = conexion
        'Solo la primera vez que abrimos el programa entramos aqui
        _connectionHelper = New ConexionNet(_databaseConnection)
        _diskName = disco
        _processorName = proc
        ' The key combines the assembly name with the form's full type name, so saved colours
        ' belong to this form alone and change if the form is renamed or moved to another
        ' namespace.
        _colorHelper = New ColorearNet(_databaseConnection, _diskName, _processorName, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        _formResizer = New RedimensionarNet(_databaseConnection, _diskName, _processorName)
        _translationLanguage = idiomaTrad
        ' Disk and processor names are joined with no separator, so two different pairs can give
        ' the same key.
        _connectionKey = _diskName & _processorName
        ' The report connection and the database name are set here in both constructors, so both
        ' ways of opening the form reach lanzarPrincipal with the same fields filled.
        AbroConexionInformes()
        _databaseName = obtenerNombreBD()
        ' Called last so that the connection, helpers, database name and language are all set
        ' before the form is built from them.
        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' Used when the form runs on its own and has to find its own connection and machine data.
    ''' </summary>
    Public Sub New()

        'Varios procesadores
        ObtenerDisco_Procesador(_diskName, _processorName)


        'Solo la primera vez que abrimos el programa entramos aqui
        _connectionHelper = ConexionNet.AbrirConexion
        ' Taking the connection from the helper keeps the form and the helper on one connection,
        ' and the resizer and colour helper below receive that same connection.
        _databaseConnection = _connectionHelper._conexion
        ' Disk and processor are read first because the resizer, the colour helper and the
        ' connection key are all built from them.
        _formResizer = New RedimensionarNet(_databaseConnection, _diskName, _processorName)
        _colorHelper = New ColorearNet(_databaseConnection, _diskName, _processorName, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        _connectionKey = _diskName & _processorName
        AbroConexionInformes()
        _databaseName = obtenerNombreBD()
        ' This constructor receives no language, so it reads one from the string pool instead of
        ' taking a parameter.
        _translationLanguage = Lookup.StringPool.ReadString(1543)
        lanzarPrincipal()

    End Sub

End Class
