' Sets up a form. Both constructors store the given size, two identifying strings and the OleDb
' connection, build the connection, resizing and key helpers from them, and then call
' lanzarPrincipal. lanzarPrincipal creates the controls, colors and rescales the form, records the
' resulting size and translates the form unless the language field is "es". The shared Instance
' property hands out a single cached form: it creates it on first use and only activates it
' afterwards.
Imports System.ComponentModel
Imports UtilidadesNet

Partial Public Class frm_CambioPWDireccion
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Private _isLoaded As Boolean = False
    Private _isBusy As Boolean = False
    Private _migrationValue As String = ""
    Private _recordId As Long = -1
    Private _lastInput As String = ""

    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal ancho As Double, ByVal alto As Double,
                   ByVal _disco_num As String, ByVal _procesador As String)
        ' The size is stored before lanzarPrincipal runs because CambiarTamaño uses _originalWidth
        ' and _originalHeight as its reference size.
        Me._originalWidth = ancho
        Me._originalHeight = alto

        Me._diskNumber = _disco_num
        Me._newPassword = _procesador

        Me._dbConnection = conexion
        _connection = New ConexionNet(Me._dbConnection)
        ' The key is a plain concatenation of the two strings; for example, "A" and "B" give "AB".
        _machineKey = Me._diskNumber & Me._newPassword
        _resizer = New RedimensionarNet(Me._dbConnection, Me._diskNumber, Me._newPassword)
        lanzarPrincipal()
    End Sub

    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal ancho As Double, ByVal alto As Double,
                   ByVal _disco_num As String, ByVal _procesador As String, ByVal _recordando As Boolean)
        ' This overload differs from the first only in setting _isLoaded from the extra flag.
        _isLoaded = _recordando
        Me._originalWidth = ancho
        Me._originalHeight = alto

        Me._diskNumber = _disco_num
        Me._newPassword = _procesador

        Me._dbConnection = conexion
        _connection = New ConexionNet(Me._dbConnection)
        _machineKey = Me._diskNumber & Me._newPassword
        _resizer = New RedimensionarNet(Me._dbConnection, Me._diskNumber, Me._newPassword)
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' The arguments only matter when no form is cached yet. Later calls ignore them and bring the
    ''' existing form forward.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal ancho As Double, ByVal alto As Double, ByVal _disco_num As String, ByVal _procesador As String) As frm_CambioPWDireccion
        Get
            If _instance Is Nothing Then
                _instance = New frm_CambioPWDireccion(conexion, ancho, alto, _disco_num, _procesador)
            Else
                _instance.Activate()
            End If

            Return _instance
        End Get
    End Property


    Public Sub lanzarPrincipal()
        InitializeComponent()

        ' ColorearNet is keyed by the assembly name, a ".", and the form's full type name.
        _colorer = New ColorearNet(Me._dbConnection, Me._diskNumber, Me._newPassword, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString())
        _colorer.ColorearFormulario(Me)
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, _originalWidth, _originalHeight, False)

        ' After scaling, the form's actual size replaces the passed values, so any later use of
        ' these fields sees the scaled size.
        Me._originalWidth = Me.Width
        Me._originalHeight = Me.Height


        ApplyTranslation()
    End Sub

    Private Sub ApplyTranslation()

        ' IdiomasNet is created and applied only when this field differs from "es".
        If Me._confirmPassword <> "es" Then
            _languages = New IdiomasNet()
            _languages.TraducirFormulario(Me._dbConnection, Me)

        End If
    End Sub


    Private Sub HandleResize(sender As System.Object, e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub HandleResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin

    End Sub

    Private Sub HandleResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub HandleTimerTick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        ' The tick disables its own timer, so it fires at most once each time the timer is
        ' enabled.
        tmrIdiomas.Enabled = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal. The Finally block still runs the
            ' base Dispose if releasing them throws.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
