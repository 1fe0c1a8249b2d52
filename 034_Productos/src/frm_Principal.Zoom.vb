' Handles the main form's window resizing, hover hints, icon colouring and a one-shot layout
' adjustment. For a manual drag, ResizeBegin records the size. ResizeEnd, or the Resize handler
' when maximizing or restoring, puts the form back to that recorded size and passes both the old
' and new sizes to Redimension.CambiarTamaño, then stores the resulting size. AnchoAnterior and
' AltoAnterior are the state these handlers share, so each rescale starts from the size left by
' the previous one. The hover handlers only toggle the visibility of their matching info labels.
Imports System.Data.SqlClient
Imports ConfRegional
Imports Plantillas
Imports Utilidades

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "Redimensionar"
    ''' <summary>
    ''' Records the starting size of a drag so that ResizeEnd has the dimensions to scale from.
    ''' </summary>
    Private Sub Principal_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        AnchoAnterior = Me.Width
        AltoAnterior = Me.Height
    End Sub
    Private Sub Principal_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim anchoOriginal As Double = Me.Width
        Dim altoOriginal As Double = Me.Height
        ' The new size is saved first and the form is then returned to its earlier size, so
        ' CambiarTamaño gets both sizes. For example, a drag from 800x600 to 1000x750 passes 800,
        ' 600, 1000 and 750.
        Me.Width = CInt(AnchoAnterior)
        Me.Height = CInt(AltoAnterior)
        Redimension.CambiarTamaño(Me, AnchoAnterior, AltoAnterior, anchoOriginal, altoOriginal, True)
        ' The size left by CambiarTamaño becomes the baseline for the next resize.
        AnchoAnterior = Me.Width
        AltoAnterior = Me.Height
    End Sub
    Private EstadoAnterior As FormWindowState = FormWindowState.Normal
    Private Sub Principal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Maximizing and restoring raise no ResizeBegin or ResizeEnd, so the same steps run here,
        ' scaling from the size left by the last completed resize.
        Dim estadoPrevio As FormWindowState = EstadoAnterior
        ' Minimized is never recorded, so a form minimized from Maximized and then restored to
        ' Normal still counts as leaving Maximized.
        If Me.WindowState <> FormWindowState.Minimized Then EstadoAnterior = Me.WindowState
        ' Rescaling happens here only on entering Maximized or on going from Maximized back to
        ' Normal. The many Resize events of an ordinary drag in the Normal state skip this block
        ' and are handled once by ResizeEnd.
        If Me.WindowState = FormWindowState.Maximized OrElse (Me.WindowState = FormWindowState.Normal AndAlso estadoPrevio = FormWindowState.Maximized) Then
            Dim anchoOriginal As Double = Me.Width
            Dim altoOriginal As Double = Me.Height
            Me.Width = CInt(AnchoAnterior)
            Me.Height = CInt(AltoAnterior)
            Redimension.CambiarTamaño(Me, AnchoAnterior, AltoAnterior, anchoOriginal, altoOriginal, True)
            AnchoAnterior = Me.Width
            AltoAnterior = Me.Height
        End If
    End Sub
    Private Sub fr_Zoom1_Click(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        Redimension.ReducirResolucion(Me)
    End Sub
#End Region

#Region "Informacion zoom"
    ''' <summary>
    ''' Each info label shows while the pointer is over its control and hides when the pointer
    ''' leaves.
    ''' </summary>
    Private Sub fr_Zoom1_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub
    Private Sub fr_Zoom1_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub
    Private Sub fr_Zoom2_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub
    Private Sub fr_Zoom2_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub
    Private Sub fr_Zoom3_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub
    Private Sub fr_Zoom3_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub
    Private Sub fr_Zoom4_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub
    Private Sub fr_Zoom4_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub fr_Zoom4_Click(sender As Object, e As EventArgs) Handles fr_Zoom4.Click

    End Sub

#End Region

#Region "Color Iconos"
    Private Sub Bandera_MouseMove(sender As Object, e As MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub
    Private Sub Bandera_MouseLeave(sender As Object, e As EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub
    Private Sub fr_Zoom2_Click(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        ' The index is advanced before recolouring, so ColorearFormulario works from the updated
        ' index.
        Colores.AumentarIndicecol()
        Colores.ColorearFormulario(Me)
    End Sub


#End Region

#Region "Tooltips"


    Private Sub fr_Zoom3_Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click

    End Sub
#End Region

#Region "Idiomas"
    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        ' Disabling the timer first makes the adjustment run once each time the timer is enabled.
        ' The frame is then shortened to end one pixel above lbIdiomas.
        tmrIdiomas.Enabled = False
        Frame4.Height = lbIdiomas.Top - 1
    End Sub
#End Region
End Class
