' Shows a dialog with today's date that is colored, scaled to a caller-given size and translated
' when the default language is not Castellano. The caller reads the choice from DialogResult,
' which one button sets to OK and the other to Cancel.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports Clientes
Imports App
Public Class frmActivarComandero
    Dim ColorSettings As ColorearNet
    Dim Id_Cliente As Integer
    Public Sub New(posicion As Point, tamaño As Size)

        ' ColorSettings must be built before lanzarPrincipal, because that method colors the form
        ' with it.
        ColorSettings = New ColorearNet(Connection, BranchCode, LicenseSerial, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        lanzarPrincipal(tamaño, posicion)
        Traducir()
    End Sub
    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()


        ColorSettings.ColorearFormulario(Me)
        ' Scales the form from its designer size to the requested size.
        Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)


    End Sub

    Private Sub Traducir()
        If Idioma_Defecto <> "Castellano" Then
            Traduccion = New IdiomasNet
            Traduccion.TraducirFormulario(Connection, Me)
        End If
    End Sub

    Private Sub frmActivarComandero_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        BackColor = ColorSettings.ObtenerColor_Barras()

        Label1.Text = "Hoy es el dia " & Date.Now.Date.ToString("dd/MM/yyyy")
    End Sub

    Private Sub bt_aceptar_Click(sender As Object, e As EventArgs) Handles bt_aceptar.Click
        ' Setting DialogResult closes a form shown with ShowDialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
