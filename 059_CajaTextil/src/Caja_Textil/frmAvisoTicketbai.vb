' Builds a small notice window: the constructor prepares appearance settings, lanzarPrincipal
' creates, colors, rescales and places the controls, then Traducir translates them before the
' title becomes the caption.
Imports Billing

Namespace Caja_Textil
Public Class frmAvisoTicketbai
    Dim Apariencia As Utilidades.Colorear
    Sub New(posicion As Point, tamaño As Size)

        ' Apariencia must exist before lanzarPrincipal runs, because that method colors the form
        ' with it.
        Apariencia = New Utilidades.Colorear(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber, Reflection.Assembly.GetExecutingAssembly.GetName.Name + StringTable.GetString(7922) + Me.GetType.ToString)
        lanzarPrincipal(tamaño, posicion)
        Traducir()
        ' Set after Traducir so the caption shows the translated title.
        Me.Text = lblTitulo.Text

    End Sub
    Private Sub Traducir()
        ' Spanish skips translation; otherwise a new shared Language object replaces the previous
        ' one.
        If GlobalState.ReceiptType <> Constantes.IdiomaES Then
            GlobalState.Language = New Utilidades.Idiomas
            GlobalState.Language.TraducirFormulario(GlobalState.Connection, Me)
        End If
    End Sub
    Sub lanzarPrincipal(ByVal tamaño As Size, posicion As Point)
        Call InitializeComponent()
        Apariencia.ColorearFormulario(Me)
        ' Rescales from the designer size, so it must follow InitializeComponent.
        GlobalState.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, True)
        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub

    Private Sub cmd_Salir_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub
    Private Sub frmAvisoTicketbai_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Apariencia.ObtenerColor_Barras
    End Sub
End Class
End Namespace
