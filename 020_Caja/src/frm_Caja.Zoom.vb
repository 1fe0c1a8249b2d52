' Keeps the form's controls in step with changes to its size and offers buttons that rescale,
' recolor and refresh the form, plus a running clock. A size is recorded when a drag starts. When
' the drag ends, or the form is maximized or restored from maximized, the form is put back to that
' size. AjusteForm.CambiarTamaño then gets both the old and new sizes, and the resulting size
' becomes the next baseline.
Imports Utilidades
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing.Graphics


Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' pintAltoInicial receives the width and pintAnchoInicial the height; every handler below
    ''' keeps this same pairing.
    ''' </summary>
    Private Sub Form_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        pintAltoInicial = Me.Width
        pintAnchoInicial = Me.Height
    End Sub

    Private Sub Form_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd


        Dim intAltoActual As Double
        Dim intAnchoActual As Double
        intAltoActual = Me.Width
        intAnchoActual = Me.Height


        ' The form is set back to the recorded size before the call, so CambiarTamaño starts from
        ' the starting size while also being given the target size.
        Me.Width = pintAltoInicial
        Me.Height = pintAnchoInicial
        AjusteForm.CambiarTamaño(Me, pintAltoInicial, pintAnchoInicial, intAltoActual, intAnchoActual, g_blnMantenerProporcionAjusteForm)

        pintAltoInicial = Me.Width
        pintAnchoInicial = Me.Height
    End Sub

    ''' <summary>
    ''' Lets Form_Resize handle the restore exactly once: maximizing sets this True, and the restore
    ''' to Normal clears it, so later Normal resizes during drags are skipped.
    ''' </summary>
    Private _estabaMaximizada As Boolean

    ''' <summary>
    ''' Resize fires many times during a drag. Only the maximized state, and the restore from it,
    ''' are handled here.
    ''' </summary>
    Private Sub Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Maximized Or (Me.WindowState = FormWindowState.Normal And _estabaMaximizada) Then
            _estabaMaximizada = (Me.WindowState = FormWindowState.Maximized)
            Dim intAltoActual As Double
            Dim intAnchoActual As Double
            intAltoActual = Me.Width
            intAnchoActual = Me.Height
            Me.Width = pintAltoInicial
            Me.Height = pintAnchoInicial
            AjusteForm.CambiarTamaño(Me, pintAltoInicial, pintAnchoInicial, intAltoActual, intAnchoActual, g_blnMantenerProporcionAjusteForm)

            pintAltoInicial = Me.Width
            pintAnchoInicial = Me.Height
        End If
    End Sub

    Private Sub fr_Zoom1_Click(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        AjusteForm.ReducirResolucion(Me)
    End Sub

    Private Sub fr_Zoom4_Click(sender As Object, e As EventArgs) Handles fr_Zoom4.Click

    End Sub

    ''' <summary>
    ''' The color index advances before recoloring; the employee combo, NroVenta and the language
    ''' are then refreshed.
    ''' </summary>
    Private Sub fr_Zoom2_Click(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        Colorear.AumentarIndicecol()
        Colorear.ColorearFormulario(Me)
        CargarComboEmpleado()
        NroVenta = DevolverNumVenta(g_dtbConexionVentas)
        AplicarIdioma()
    End Sub

    Private Sub fr_Zoom3_Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click

    End Sub
    Private Sub CargarIdiomaFrm()
        ' Translation is skipped when g_Usuario.Mode is an empty string.
        If g_Usuario.Mode <> "" Then
            Dim Idioma As Idiomas
            Idioma = New Idiomas

            Idioma.TraducirFormulario(g_dtbConexion, Me)
        End If
    End Sub

    Private Sub tmrHora_Tick(sender As Object, e As EventArgs) Handles tmrHora.Tick
        ' Refreshed on each timer tick.
        lblHora.Text = DateTime.Now.ToShortTimeString
    End Sub

End Class
