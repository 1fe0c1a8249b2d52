' A wait form that stores the connection and display settings, then colours, resizes and
' optionally translates itself before showing a label built from the program type. The constructor
' must assign every field before calling lanzarPrincipal, which reads them all.
Imports Utilidades
Namespace Panel1
Public Class frmEspera

#Region "Declaraciones"
    Private _disco As String
    Private _proc As String

    Private _tamaño As Utilidades.Redimensionar
    Private _colorear As Utilidades.Colorear
    Private _idiomaTrad As String
    Private _FORM_WIDTH As Double
    Private _FORM_HEIGHT As Double
    Private _con As System.Data.OleDb.OleDbConnection

    Private idiomas As Utilidades.Idiomas
#End Region

    Public Sub New(_con As OleDb.OleDbConnection, disco As String, proc As String, tipo_programa As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String)
        Me._con = _con
        Me._disco = disco
        Me._proc = proc
        Me._tamaño = tamaño
        Me._idiomaTrad = idiomaTrad
        ' InitializeComponent runs inside lanzarPrincipal, so Label2 exists only after this call.
        lanzarPrincipal()

        ' The label's designer text is combined with a string-table entry and tipo_programa.
        Label2.Text = Numbering.KeyBuilder.Build(Label2.Text, Numbering.StringTable.GetString(844), tipo_programa)
    End Sub

    Public Sub lanzarPrincipal()
        InitializeComponent()

        'Colorear Formulario
        _colorear = New Utilidades.Colorear(_con, _disco, _proc, Numbering.KeyBuilder.Build(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, Numbering.StringTable.GetString(136), Me.GetType.ToString))
        _colorear.ColorearFormulario(Me)
        'Posicionar y redimensionar
        _tamaño.ObtenerDimensiones(Me._FORM_WIDTH, Me._FORM_HEIGHT)
        _tamaño.CambiarTamaño(Me, Me.Width, Me.Height, _FORM_WIDTH, _FORM_HEIGHT, Numbering.IntConstants.GetInt32(0) <> 0)

        ' After resizing, these fields hold the form's resulting size rather than the values
        ' passed to CambiarTamaño.
        Me._FORM_WIDTH = Me.Width
        Me._FORM_HEIGHT = Me.Height
        traducir()

    End Sub

    Private Sub traducir()
        ' Translation is skipped when the language equals this string-table entry.
        If _idiomaTrad <> Numbering.StringTable.GetString(139) Then
            idiomas = New Utilidades.Idiomas
            idiomas.TraducirFormulario(_con, Me)
        End If
    End Sub

    Friend Sub CloseForm()
        Me.Close()
    End Sub

End Class
End Namespace
