' Sets up a form for one order: the constructor runs lanzarPrincipal to create, colour, resize and
' place the controls, then translates them and fills the table, room, employee and order labels.
Imports System.Data.OleDb

Partial Public Class FrmObservacionesCocina
    Inherits System.Windows.Forms.Form

    Dim cajatotal As TextBox
    Dim pagado As Boolean = False
    Dim PedidosUnión As New List(Of Object)
    Dim comp As New UtilidadesNet.ComprobacionesNet
    Dim MiColor As UtilidadesNet.ColorearNet = New UtilidadesNet.ColorearNet(p01_ConexionPrincipal, p04_ColorFormulario, p05_ColorGrid, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & ":" & Me.GetType().ToString)

    'Requerido por el Diseñador de Windows Forms

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal mesa As String, ByVal salon As String, ByVal pedido As String, ByVal empleado As String, ByVal cajatotales As TextBox)
        ' This must come first, because InitializeComponent inside it creates the labels written
        ' below.
        lanzarPrincipal(tamaño, posicion)
        TraducirFormulario()
        lbl_mesa.Text = mesa
        lbl_Empleado.Text = empleado
        LblNumFacturaInfo.Text = pedido
        lbl_salon.Text = salon
        ' This keeps a reference to the caller's text box, so later writes through cajatotal show
        ' up there.
        cajatotal = cajatotales
    End Sub

    Public Sub lanzarPrincipal(tamaño As Size, ByVal posicion As Point)
        InitializeComponent()
        MiColor.ColorearFormulario(Me)
        ' The form is scaled from its designer size to the requested size.
        p016_Propiedades.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)

        Me.Top = posicion.Y
        Me.Left = posicion.X

        ' This sets a shared global, which any later reader of p019_ColorBoton sees.
        p019_ColorBoton = MiColor.ObtenerColor_Foco
    End Sub

#Region "Idiomas"
    ''' <summary>
    ''' Funcion que lee el idioma y lo aplica a los controles
    ''' </summary>
    Private Sub TraducirFormulario()
        ' With Spanish selected, the designer texts are left unchanged.
        If p015_NombreIdioma <> "ESPAÑOL" Then
            p017_Idiomas = New UtilidadesNet.IdiomasNet
            p017_Idiomas.TraducirFormulario(p01_ConexionPrincipal, Me)
        End If
    End Sub
#End Region

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
