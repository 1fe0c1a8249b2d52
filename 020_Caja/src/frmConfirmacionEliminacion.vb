' Builds a dialog that shows a sale's date, number and amount and returns OK or Cancel to the
' caller; the constructor sizes, colours and positions it from the caller's size and point,
' translates it when the language isn't Spanish, then fills the labels.
Imports System.Data.OleDb
Public Class frmConfirmacionEliminacion
    Dim colorNet As UtilidadesNet.ColorearNet = New UtilidadesNet.ColorearNet(AccesoExt.conAccess, AccesoExt.Path, AccesoExt.conServidor, Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)

    Sub New(posicion As Point, tamaño As Size, numFactura As String, Fecha As String, Importe As String)
        ' Must run before the label assignments, because it calls InitializeComponent, which
        ' creates the labels.
        lanzarPrincipal(tamaño, posicion)
        traducrTexto()
        lblFecha.Text = Fecha
        lblNumVenta.Text = numFactura
        lblImporte.Text = Importe
    End Sub

    Private Sub traducrTexto()
        If AccesoExt.Idioma <> "ES" Then
            ' A new translator replaces the shared one in AccesoExt each time this form opens in a
            ' non-Spanish language.
            AccesoExt.idiomaNet = New UtilidadesNet.IdiomasNet
            AccesoExt.idiomaNet.TraducirFormulario(AccesoExt.conAccess, Me)
        End If
    End Sub

    Sub lanzarPrincipal(tamaño As Size, posicion As Point)
        InitializeComponent()
        colorNet.ColorearFormulario(Me)
        AccesoExt.configuracion.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub

    Private Sub btnEliminarVenta_Click(sender As Object, e As EventArgs) Handles btnEliminarVenta.Click
        ' Setting DialogResult tells a caller using ShowDialog that the user confirmed; the Cancel
        ' button below reports the opposite.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub bt_saliropciones_Click(sender As Object, e As EventArgs) Handles bt_saliropciones.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
