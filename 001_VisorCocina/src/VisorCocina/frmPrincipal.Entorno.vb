' Handles raw ticket printing with an optional cut command, choosing and reopening the Access
' databases the form reads, a single shared form instance, translation, and proportional resizing.
' The form's connection fields are shared state: ChooseMainDatabase and ReconnectMainDatabase
' replace _accessConnection, while obtenerNombreBD reads it. AbroConexionInformes and
' ObtenerDisco_Procesador each point a connection at a reports database file in the startup
' folder. lanzarPrincipal builds the controls, scales them, records the base size and only then
' translates them. The resize handlers keep _baseWidth/_baseHeight as the size before each drag,
' so the resizer can scale from the old dimensions to the new ones.
Imports System.IO

Imports System.Data.OleDb

Imports System.Math

Imports UtilidadesNet
Imports Localization

Namespace VisorCocina
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Imprimir Ticket ESCPOS"

    ''' <summary>
    ''' Sends texto unchanged to the named printer through RawPrinterHelper. When unico is
    ''' non-empty, it is treated as a comma-separated byte sequence and sent through CortarTicket.
    ''' Only texto, impresora and unico affect what is sent.
    ''' </summary>
    Private Sub PrintRawTicket(texto As String, impresora As String, unico As String, cortar As Boolean, Optional tamFuente As Long = -1, Optional img As Image = Nothing, Optional tipoAjuste As Integer = 0)
        Dim ok As Object

        ok = RawPrinterHelper.SendStringToPrinter(impresora, texto)
        If unico.Length > 0 Then CortarTicket(impresora, unico, "")
    End Sub

    ''' <summary>
    ''' secuencia holds up to five comma-separated numbers, and each becomes one character. Example:
    ''' "29,86,0" gives s1="29", s2="86", s3="0" and leaves s4 and s5 empty, so five characters with
    ''' codes 29, 86, 0, 0, 0 are sent. Values after the fifth are ignored, and puerto is not read.
    ''' </summary>
    Public Sub CortarTicket(impresora As String, secuencia As String, puerto As String)
        Dim s1 As String = ""
        Dim s2 As String = ""
        Dim s3 As String = ""
        Dim s4 As String = ""
        Dim s5 As String = ""

        ' Split of an empty string yields one empty element, so an empty secuencia still passes
        ' this test and s1 stays "".
        If UBound(Split(secuencia, ",")) >= 0 Then s1 = Split(secuencia, ",")(0)

        If UBound(Split(secuencia, ",")) >= 1 Then s2 = Split(secuencia, ",")(1)

        If UBound(Split(secuencia, ",")) >= 2 Then s3 = Split(secuencia, ",")(2)

        If UBound(Split(secuencia, ",")) >= 3 Then s4 = Split(secuencia, ",")(3)

        If UBound(Split(secuencia, ",")) >= 4 Then s5 = Split(secuencia, ",")(4)

        ' Val takes the leading numeric part of each field and returns 0 when there is none. "27x"
        ' therefore sends code 27, and a missing or blank field sends code 0.
        RawPrinterHelper.SendStringToPrinter(impresora, Chr(CInt(Val(s1))) & Chr(CInt(Val(s2))) & Chr(CInt(Val(s3))) & Chr(CInt(Val(s4))) & Chr(CInt(Val(s5))))

    End Sub
#End Region

#Region "Seleccion Base de Datos"

    ''' <summary>
    ''' Asks the user for a database file and returns True only if the chosen path differs, ignoring
    ''' case, from conexionOle's DataSource and the UtilidadesNet calls do not throw. It does not
    ''' reopen conexionOle; it opens a ConexionNet for _databaseName and writes entries through
    ''' GrabacionBD. Cancelling, picking the already-open file or any exception returns False.
    ''' </summary>
    Friend Function ChooseDatabaseFile(ByVal conexionOle As OleDbConnection) As Boolean

        Dim BD_abierta As Boolean = False

        Dim Abrirdb As New OpenFileDialog
        Dim respuesta As DialogResult

        Abrirdb.Title = "Selecciona Base de Datos"

        Abrirdb.InitialDirectory = Application.StartupPath

        ' The first filter's pattern is _databaseName itself. FilterIndex is 1-based, so 2
        ' preselects the all-files entry.
        Abrirdb.Filter = "Bases de Datos (*.mdb;*.accdb)|" & _databaseName & "|Todos los Archivos (*.*)|*.*"

        Abrirdb.FilterIndex = 2
        Abrirdb.RestoreDirectory = True
        respuesta = Abrirdb.ShowDialog

        If respuesta = Windows.Forms.DialogResult.OK Then
            Try

                Dim direcionAbrir As String = Abrirdb.FileName
                If direcionAbrir.Length > 0 Then

                    Dim direc As String = conexionOle.DataSource

                    Dim direc_selec As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + direcionAbrir

                    If direc.ToLower <> direcionAbrir.ToLower Then

                        Dim c As UtilidadesNet.ConexionNet = UtilidadesNet.ConexionNet.AbrirConexionXTipoPrograma(_databaseName)

                        Dim AlmacendoCorrectamente As Integer = c.GrabacionBD("relanzar")

                        ' The second entry is written only when ConexionNet's connection string
                        ' differs, ignoring case, from the provider string built for the selected
                        ' file.
                        If c._conexion.ToString.ToLower <> direc_selec.ToLower Then
                            Dim LogAct As Integer = c.GrabacionBD("Intermedia 6　データベース変更：" & direcionAbrir & "へ変更 （管理者ログイン）")
                        End If

                        BD_abierta = True

                    Else
                        MsgBox("Esta Base de Datos ya esta abierta!", MsgBoxStyle.Information, "APRICOT")
                    End If

                End If


            Catch ex As Exception
                ' Any failure after the dialog is only reported to the user, and BD_abierta keeps
                ' its False value.
                Dim result As DialogResult = MessageBox.Show("Error al Conectar con base de datos" & ex.Message)
            End Try

        End If

        Return BD_abierta

    End Function

    Private Sub OnChooseDatabaseClick(sender As Object, e As EventArgs) Handles Button8.Click
        ' The Boolean result is discarded, so the button gives no further feedback beyond the
        ' dialogs inside ChooseDatabaseFile.
        Dim bla As Boolean = ChooseDatabaseFile(_accessConnection)
    End Sub

#End Region

#Region "lanzar formularios"

    ''' <summary>
    ''' Creates the shared form on first access. Later calls ignore all four arguments and only
    ''' activate the existing instance.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
        Get
            If _instance Is Nothing Then
                _instance = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get

    End Property

#End Region

#Region "Control BBDD"

    ''' <summary>
    ''' Reads path_codigo from the first empresa row and appends "CODIGO.ACCDB" with no separator,
    ''' so the stored path must end in one. Example: "D:\Datos\" gives Data
    ''' Source=D:\Datos\CODIGO.ACCDB. If empresa has no rows, nothing changes.
    ''' </summary>
    Private Sub ReconnectMainDatabase()
        Dim sentencia As New ConexionNet(_accessConnection)
        Dim dr As OleDbDataReader

        dr = sentencia.ConsultaBD("Select path_codigo FROM empresa")

        If dr.Read Then

            Dim Path_Codigo As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & dr!path_codigo & "CODIGO.ACCDB"

            If Path_Codigo.ToLower <> _currentConnectionString.ToLower Then

                ' The old connection is closed and _currentConnectionString is updated before Open
                ' is tried. A failed open therefore leaves the new string stored and
                ' _isConfigChanged False.
                _accessConnection.Close()

                _currentConnectionString = Path_Codigo
                _accessConnection = New OleDbConnection(_currentConnectionString)
                Try
                    _accessConnection.Open()
                    _isConfigChanged = True

                Catch ex As Exception
                    Dim a = MsgBox(ex.Message)
                    _isConfigChanged = False
                    Exit Sub
                End Try

            End If

        End If

        dr.Close()

    End Sub

#End Region

#Region "Obtener Nombre programaPrincipal"

    ''' <summary>
    ''' Probes nine file names in a fixed order, each appended to StartupPath without adding a
    ''' separator. It returns the value paired with the first one that exists, so earlier entries
    ''' win when several are present, and "" when none exists.
    ''' </summary>
    Public Function ObtenerNombrePrograma() As String
        Dim progPrincipal As String = ""

        If IO.File.Exists(Application.StartupPath & StringResources.ReadString(14119)) Then
            progPrincipal = StringResources.ReadString(14164)
        ElseIf IO.File.Exists(Application.StartupPath & StringResources.ReadString(14195)) Then
            progPrincipal = StringResources.ReadString(14236)
        ElseIf IO.File.Exists(Application.StartupPath & StringResources.ReadString(14263)) Then
            progPrincipal = StringResources.ReadString(14298)
        ElseIf IO.File.Exists(Application.StartupPath & StringResources.ReadString(14319)) Then
            progPrincipal = StringResources.ReadString(14356)
        ElseIf IO.File.Exists(Application.StartupPath & StringResources.ReadString(14379)) Then
            progPrincipal = StringResources.ReadString(14412)
        ElseIf IO.File.Exists(Application.StartupPath & StringResources.ReadString(14431)) Then
            progPrincipal = StringResources.ReadString(14458)
        ElseIf IO.File.Exists(Application.StartupPath & StringResources.ReadString(14471)) Then
            progPrincipal = StringResources.ReadString(14512)
        ElseIf IO.File.Exists(Application.StartupPath & StringResources.ReadString(14539)) Then
            progPrincipal = StringResources.ReadString(14576)
        ElseIf IO.File.Exists(Application.StartupPath & StringResources.ReadString(14599)) Then
            progPrincipal = StringResources.ReadString(14630)
        End If

        Return progPrincipal

    End Function
#End Region


#Region "Lanzar_principal"

    ''' <summary>
    ''' InitializeComponent must come first because the resizer and translation act on the created
    ''' controls. The scaled size then becomes the base that later ResizeEnd scaling starts from.
    ''' </summary>
    Public Sub lanzarPrincipal()
        Call InitializeComponent()
        _resizer.ObtenerDimensiones(_baseWidth, _baseHeight)

        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, _baseWidth, _baseHeight, True)

        _baseWidth = Me.Width
        _baseHeight = Me.Height

        ApplyTranslation()

        _colorBarInactive = _colorizer.Obtenercolorletra
        _buttonBorderColor = _colorizer.ObtenerColor_MarcoBoton

    End Sub

#End Region

#Region "Comprobación de Idiomas"

    Private Sub ApplyTranslation()
        ' The comparison is case-sensitive, so any code other than exactly "ES", including "es",
        ' triggers translation with a new IdiomasNet.
        If Me._translationLanguage <> "ES" Then
            Me._languages = New IdiomasNet
            _languages.TraducirFormulario(_accessConnection, Me)
        End If
    End Sub

#End Region

#Region "Seleccion Conexion Informes"

    Sub AbroConexionInformes()
        ' The connection is only constructed here, not opened; callers must open _backupConnection
        ' themselves.
        Dim direc_selec As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + IO.Path.Combine(Application.StartupPath, "IntermedaInformesA.mdb")
        _backupConnection = New OleDbConnection(direc_selec)
    End Sub

#End Region


#Region "Seleccion Base de Datos"

    ''' <summary>
    ''' Replaces _accessConnection with a connection to the chosen file. An error from Open is
    ''' swallowed, leaving the field pointing at the new file but not open. Cancelling leaves
    ''' _accessConnection as it was.
    ''' </summary>
    Private Sub ChooseMainDatabase()

        Dim Abrirdb As New OpenFileDialog
        Dim respuesta As DialogResult

        Abrirdb.Title = "Selecciona Base de Datos"

        Abrirdb.InitialDirectory = "C:\"

        Abrirdb.Filter = "Bases de Datos (*.mdb;*.accdb)|*.mdb;*.accdb|Todos los Archivos (*.*)|*.*"

        Abrirdb.FilterIndex = 2
        Abrirdb.RestoreDirectory = True
        respuesta = Abrirdb.ShowDialog

        If respuesta = Windows.Forms.DialogResult.OK Then
            Try

                Dim direcionAbrir As String = Abrirdb.FileName
                If direcionAbrir.Length > 0 Then


                    Dim direc_selec As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + direcionAbrir

                    _accessConnection = New OleDbConnection(direc_selec)

                    Try

                        _accessConnection.Open()

                    Catch ex As Exception

                    End Try

                End If


            Catch ex As Exception
                Dim result As DialogResult = MessageBox.Show("Error al Conectar con base de datos" & ex.Message)
            End Try
        Else

        End If

    End Sub


    Public Function obtenerNombreBD() As String

        Dim NombreBD As String = ""

        ' Keeps the file name up to its first dot and upper-cases it, so "C:\x\Codigo.v2.accdb"
        ' yields "CODIGO".
        NombreBD = Split(IO.Path.GetFileName(_accessConnection.DataSource), ".")(0)

        ' When the connection string contains "admin", the Database property is used as the name
        ' instead and _isAccessDatabase is set.
        If LCase(_accessConnection.ConnectionString).Contains("admin") = True Or LCase(_accessConnection.ConnectionString).Contains("adminpc") = True Then
            NombreBD = _accessConnection.Database
            _isAccessDatabase = True
        End If

        Return UCase(NombreBD)

    End Function

#End Region

#Region "Obtener Disco del pc y Procesador"

    ''' <summary>
    ''' Both outputs are cleared first and stay "" if empresa has no rows. Open sits outside the
    ''' Try, so an open failure propagates with the outputs already cleared, while the Finally
    ''' closes the reader and connection after a query.
    ''' </summary>
    Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)

        Dim direc_selec As String
        Dim conOLE As OleDbConnection
        Dim sentencia As ConexionNet
        Dim resul As OleDbDataReader
        disco = ""
        procesador = ""
        direc_selec = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + IO.Path.Combine(Application.StartupPath, "IntermedaInformesA.mdb")
        conOLE = New OleDbConnection(direc_selec)

        conOLE.Open()
        resul = Nothing
        Try
            sentencia = New ConexionNet(conOLE)
            resul = sentencia.ConsultaBD("select * from empresa")
            If resul.Read Then
                disco = resul("discoDuro")
                procesador = resul("procesador")
            End If
        Finally
            If resul IsNot Nothing Then resul.Close()
            conOLE.Close()
        End Try

    End Sub

#End Region

#Region "REDIMENSIONAR"
    ''' <summary>
    ''' Stores the size at the start of a drag so ResizeEnd knows the dimensions to scale from.
    ''' </summary>
    Private Sub RememberSize(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        _baseWidth = Me.Width
        _baseHeight = Me.Height

    End Sub

    ''' <summary>
    ''' Example: dragging from 800x600 to 1000x750 restores the form to 800x600 and calls
    ''' CambiarTamaño with 800, 600, 1000, 750. The size the form ends up with becomes the next
    ''' base.
    ''' </summary>
    Private Sub ResizeForm(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim ancho As Double = Me.Width
        Dim alto As Double = Me.Height
        Me.Width = CInt(_baseWidth)
        Me.Height = CInt(_baseHeight)

        _resizer.CambiarTamaño(Me, _baseWidth, _baseHeight, ancho, alto, True)
        _baseWidth = Me.Width
        _baseHeight = Me.Height

    End Sub

    ''' <summary>
    ''' Resize fires on every size change, but this handler does nothing, so only drags bracketed by
    ''' ResizeBegin/ResizeEnd rescale the controls.
    ''' </summary>
    Private Sub HandleBlankEvent(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub

#End Region

    Private Sub OnTranslationTimerTick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        ' Disabling the timer on its first tick makes it fire once per enabling.
        tmrIdiomas.Enabled = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing _components throws.
        Try
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
