' Keeps the form's layout tied to sizes held in shared globals. ResizeBegin stores the width and
' height before a drag. ResizeEnd, or a maximize or restore seen in SizeChanged, puts the form
' back at that stored size, passes both the stored size and the new size to
' Resolucion.CambiarTamaño, and then stores whatever size the form ends with. Because the globals
' are shared, each resize step starts from what the previous step left there. Two buttons pass the
' form to shared helpers for resolution and colour.
Partial Class frmCiclos
    Inherits System.Windows.Forms.Form

    Private Sub frmCiclos_ResizeBegin(sender As Object, e As EventArgs)
        ' Snapshot taken before the drag starts; ResizeEnd treats these values as the size to
        ' return to.
        Comunes.Globales.AnchoForm = Me.Width
        Comunes.Globales.AltoForm = Me.Height
    End Sub

    Private Sub frmCiclos_ResizeEnd(sender As Object, e As EventArgs)
        Dim altoAnterior As Double
        ' Despite the names, anchoAnterior and altoAnterior hold the size the user just dragged
        ' to, read before the form is set back. For example, a stored 800x600 dragged to 1000x700
        ' gives 1000 and 700 here, the form returns to 800x600, and CambiarTamaño gets 800, 600,
        ' 1000, 700.
        Dim anchoAnterior As Double = Me.Width
        altoAnterior = Me.Height
        ' Order matters: the dragged size is read first, then the form is put back at the stored
        ' size, so CambiarTamaño runs with the form at the size the globals describe.
        Me.Width = CInt(Comunes.Globales.AnchoForm)
        Me.Height = CInt(Comunes.Globales.AltoForm)
        Comunes.Globales.Resolucion.CambiarTamaño(Me, Comunes.Globales.AnchoForm, Comunes.Globales.AltoForm, anchoAnterior, altoAnterior, True)
        ' Read back after the call so the next resize step starts from the size the form actually
        ' has, whatever CambiarTamaño left.
        Comunes.Globales.AnchoForm = Me.Width
        Comunes.Globales.AltoForm = Me.Height
    End Sub

    ''' <summary>
    ''' Window state seen on the previous SizeChanged; it starts as Normal so the first event cannot
    ''' count as a restore.
    ''' </summary>
    Private estadoAnterior As FormWindowState = FormWindowState.Normal

    Private Sub frmCiclos_SizeChanged(sender As Object, e As EventArgs)
        ' Maximizing and restoring raise no ResizeBegin/ResizeEnd, so the rescale is done here instead. The
        ' globals still hold the size kept by the last resize step.
        Dim restaurado As Boolean = (estadoAnterior = FormWindowState.Maximized AndAlso WindowState = FormWindowState.Normal)
        ' Updated before the size is changed below, so a SizeChanged raised by setting Width or
        ' Height while Normal compares against Normal and is not taken as another restore.
        estadoAnterior = WindowState
        ' Only maximizing, or going from maximized back to normal, is handled here; minimizing and
        ' ordinary size changes fall through.
        If WindowState = FormWindowState.Maximized OrElse restaurado Then
            Dim altoAnterior As Double
            Dim anchoAnterior As Double = Me.Width
            altoAnterior = Me.Height
            ' Same sequence as ResizeEnd: read the new size, return to the stored size, rescale,
            ' then store the result.
            Me.Width = CInt(Comunes.Globales.AnchoForm)
            Me.Height = CInt(Comunes.Globales.AltoForm)
            Comunes.Globales.Resolucion.CambiarTamaño(Me, Comunes.Globales.AnchoForm, Comunes.Globales.AltoForm, anchoAnterior, altoAnterior, True)
            Comunes.Globales.AnchoForm = Me.Width
            Comunes.Globales.AltoForm = Me.Height
        End If
    End Sub

    Private Sub cmdResolucion_Click(sender As Object, e As EventArgs) Handles cmdResolucion.Click
        ' The whole form is handed to the shared Resolucion helper; the size globals are not
        ' touched here.
        Comunes.Globales.Resolucion.ReducirResolucion(Me)
    End Sub

    Private Sub cmdSubir_Click(sender As Object, e As EventArgs) Handles cmdSubir.Click
    End Sub

    Private Sub cmdColores_Click(sender As Object, e As EventArgs) Handles cmdColores.Click
        ' The colour index is advanced before repainting, so the repaint uses the new index.
        Colores.AumentarIndicecol()
        Colores.ColorearFormulario(Me)
    End Sub

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses above attach to cmdResolucion, cmdSubir and
    ''' cmdColores.
    ''' </summary>
    Friend WithEvents pnlDatos As System.Windows.Forms.Panel
    Friend WithEvents pnlAbc As System.Windows.Forms.Panel
    Friend WithEvents lblAbc As System.Windows.Forms.Label
    Friend WithEvents pcbTouchAbc As System.Windows.Forms.PictureBox
    Friend WithEvents pnlBotonesAbc As System.Windows.Forms.Panel
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents cmdListo As System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAgregar As System.Windows.Forms.Button
    Friend WithEvents cmdInicio As System.Windows.Forms.Button
    Friend WithEvents pnlNavegar As System.Windows.Forms.Panel
    Friend WithEvents lbDatos As System.Windows.Forms.ListBox
    Friend WithEvents cmdSubir As System.Windows.Forms.Button
    Friend WithEvents cmdBajar As System.Windows.Forms.Button
    Friend WithEvents cmdColores As System.Windows.Forms.Button
    Friend WithEvents cmdResolucion As System.Windows.Forms.Button
    Friend WithEvents pnlOrdenNombres As System.Windows.Forms.Panel
    Friend WithEvents pnlOrdenNumerico As System.Windows.Forms.Panel
    Friend WithEvents pnlBuscarAbc As System.Windows.Forms.Panel
    Friend WithEvents pnlBuscarDatos As System.Windows.Forms.Panel
    Friend WithEvents pnlOpciones As System.Windows.Forms.Panel
    Friend WithEvents rNombre As System.Windows.Forms.RadioButton
    Friend WithEvents rApellidos As System.Windows.Forms.RadioButton
    Friend WithEvents pnlVarios As System.Windows.Forms.Panel
    Friend WithEvents rCi As System.Windows.Forms.RadioButton
    Friend WithEvents rPapelero As System.Windows.Forms.RadioButton
    Friend WithEvents txtAbc As System.Windows.Forms.TextBox
    Friend WithEvents lblDosPuntos As System.Windows.Forms.Label
    Friend WithEvents lblDato As System.Windows.Forms.Label
    Friend WithEvents txtDatos As System.Windows.Forms.TextBox
    Friend WithEvents lblNumAbc As System.Windows.Forms.Label
    Friend WithEvents lblApellidoNombre As System.Windows.Forms.Label
    Friend WithEvents lblCi As System.Windows.Forms.Label
    Friend WithEvents pcbTouchAbcDown1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBuscar As System.Windows.Forms.Button
    Friend WithEvents pnlArriba As System.Windows.Forms.Panel
    Friend WithEvents pnlAbajo As System.Windows.Forms.Panel
    Friend WithEvents pnlMedio As System.Windows.Forms.Panel
End Class
