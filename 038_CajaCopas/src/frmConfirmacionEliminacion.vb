' Confirmation dialog that shows a sale's date, number and amount. The user's choice to delete or
' exit reaches the caller through DialogResult.
Option Strict On
Option Explicit On

Imports UtilidadesNet
Imports App

Public Class frmConfirmacionEliminacion
    ''' <summary>
    ''' Field initializers run before the constructor body, so clrF exists when lanzarPrincipal
    ''' colours the form.
    ''' </summary>
    Dim clrF As New UtilidadesNet.ColorearNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial,
                                              Reflection.Assembly.GetExecutingAssembly().GetName().Name + "." + Me.GetType.ToString)


    Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal numFactura As String, ByVal Fecha As String, ByVal Importe As String)

        ' Must come first because InitializeComponent creates the labels filled below.
        lanzarPrincipal(tamaño, posicion)

        Idiomas()


        ' Labels are filled after translation, so the passed-in values are what stay shown.
        lblFecha.Text = Fecha
        lblNumVenta.Text = numFactura
        lblImporte.Text = Importe


    End Sub


    Private Sub Idiomas()
        'TRADUCCIÓN
        If CashDeskHelpers.MiIdioma <> "ES" Then
            CashDeskHelpers.idiomaNet = New IdiomasNet
            CashDeskHelpers.idiomaNet.TraducirFormulario(CashDeskHelpers.Connection, Me)
        End If
    End Sub

    Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()
        clrF.ColorearFormulario(Me)

        ' Scales the form from its designer size to the caller's requested size.
        CashDeskHelpers.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)

        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub

    Private Sub btnEliminarVenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminarVenta.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub bt_saliropciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_saliropciones.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
