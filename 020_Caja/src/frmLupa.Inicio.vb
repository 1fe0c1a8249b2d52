' Builds and opens a form sized and placed by the caller, then fills it from one grid row. The
' constructor's order matters: the colouring helper is created first, then InitializeComponent
' builds the controls that colouring, resizing and translation act on, and TragetGrid loads the
' row.
Imports System.ComponentModel

Partial Public Class frmLupa
    Inherits System.Windows.Forms.Form

    Private cajatotales As TextBox
    Dim colorear As UtilidadesNet.ColorearNet
    Private filasGris As New List(Of Object)
    Private comprobacion As New UtilidadesNet.ComprobacionesNet
    Private _dineroentregado, _dineroadevolver, _otros As Double
    Private indiceSeleccionado As Integer = -1

    Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal filaGrid As DataGridViewRow, ByVal cajatotales As TextBox)

        ' Must run before lanzarPrincipal, which calls colorear.ColorearFormulario and
        ' ObtenerColor_Foco.
        colorear = New UtilidadesNet.ColorearNet(A.Variables.conexionPrincipal, A.Variables.colorSkin, A.Variables.tipoSkin, Reflection.Assembly.GetExecutingAssembly.GetName.Name & A.Constantes.Constantes_1(7335) & Me.GetType.ToString)
        lanzarPrincipal(tamaño, posicion)

        CargarIdiomas()

        TragetGrid(filaGrid)

        ' The field is assigned only after TragetGrid returns, so it is still Nothing while
        ' TragetGrid runs.
        Me.cajatotales = cajatotales


    End Sub

    ''' <summary>
    ''' Función que crea los cuadros de texto de la ventana
    ''' </summary>
    Public Sub lanzarPrincipal(tamaño As Size, posicion As Point)

        InitializeComponent()

        colorear.ColorearFormulario(Me)

        ' Scales the form from its designer size to the requested size before placing it at the
        ' caller's position.
        A.Variables.cambiaFormulario.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X

        A.Variables.ColorFoco = colorear.ObtenerColor_Foco

    End Sub

    Private Sub CargarIdiomas()

        'Carga de idiomas
        If A.Variables.idiomaPorDefecto <> A.Constantes.Constantes_1(2123) Then

            '/ /METODO PARA TRADUCIR EL FORMULARIO/ /
            A.Variables.traducirForm = New UtilidadesNet.IdiomasNet
            A.Variables.traducirForm.TraducirFormulario(A.Variables.conexionPrincipal, Me)


        End If

    End Sub

#Region "Finalización"

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try

    End Sub

#End Region

End Class
