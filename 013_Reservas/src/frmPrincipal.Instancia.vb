' Lo que el cuadro de reservas llama: el constructor, Instance (como lo abre 038) y salir.
Partial Public Class frmPrincipal

    ''' <summary>
    ''' The helpers exist before InitializeComponent. Coloring, sizing and translation run after it
    ''' because they act on the created controls.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        DatabaseConnection = conexion
        MainConnection = New ConexionNet(conexion)
        ResizeHelper = New RedimensionarNet(conexion, disco, proc)
        ColoringHelper = New ColorearNet(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName().Name & "." & Me.GetType.ToString)
        SelectedLanguage = idiomaTrad
        InitializeComponent()
        ColoringHelper.ColorearFormulario(Me)
        ' ancho and alto start at the designer size before ObtenerDimensiones. CambiarTamaño then
        ' scales from the current size to them.
        Dim ancho As Integer = Me.Width, alto As Integer = Me.Height
        ResizeHelper.ObtenerDimensiones(ancho, alto)
        ResizeHelper.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        ' Translation is skipped only for "ENG", and LanguageManager stays unset in that case.
        If SelectedLanguage <> "ENG" Then
            LanguageManager = New IdiomasNet()
            LanguageManager.TraducirFormulario(conexion, Me)
        End If
        SelectedDate = Date.Today
        DateLabel.Text = SelectedDate.ToLongDateString()
    End Sub

    ''' <summary>El cuadro ya abierto, o uno nuevo.</summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmPrincipal
        Get
            ' A disposed form is rebuilt. An open one is only activated, and the new arguments are
            ' ignored.
            If _instance Is Nothing OrElse _instance.IsDisposed Then
                _instance = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property

    Private Sub ExitButton_Click(sender As Object, e As EventArgs) Handles ExitButton.Click
        Me.Close()
    End Sub

End Class
