' Event handlers for a form that walks through the rows of a diagnostics table. They share state:
' dtDiagnosticos holds the rows, and posicion is the zero-based index of the current row. The
' next-row handler moves posicion forward and loads that row with cargando raised around the load.
' It then puts the form into modification mode.
Partial Class frmDiagnosticos
    Inherits System.Windows.Forms.Form

    Private colorear As Utilidades.Colorear
    Private cargando As Boolean
    Private dtDiagnosticos As System.Data.DataTable
    ''' <summary>
    ''' Zero-based, since the label shows posicion + 1.
    ''' </summary>
    Private posicion As Integer
    Private enModificacion As Boolean

    Friend WithEvents lblPosicionNavegador As System.Windows.Forms.Label
    Friend WithEvents btnSiguiente As System.Windows.Forms.Button
    Friend WithEvents btnAnterior As System.Windows.Forms.Button
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button

    Private Sub Campo_LostFocus(sender As Object, e As System.EventArgs) Handles txtCampo1.LostFocus, txtCampo2.LostFocus, txtCampo3.LostFocus, txtCampo4.LostFocus, txtCampo5.LostFocus, txtCampo6.LostFocus, txtCampo7.LostFocus, txtCampo8.LostFocus, txtCampo9.LostFocus, txtCampo10.LostFocus, txtCampo11.LostFocus, txtCampo12.LostFocus, txtCampo13.LostFocus, txtCampo14.LostFocus, txtCampo15.LostFocus, txtCampo16.LostFocus, txtCampo17.LostFocus, txtCampo18.LostFocus, txtCampo19.LostFocus
        ' A late-bound set on whichever text box raised the event, so this one handler serves all
        ' nineteen fields.
        CallByName(sender, "", CallType.Set, colorear.ObtenercolorTextBox)
    End Sub

    Private Sub txtCampo3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCampo3.KeyPress
        Dim comprobaciones As New Utilidades.Comprobaciones()
        ' The character returned by textoSoloNumeros replaces the typed one before the box
        ' receives it.
        e.KeyChar = comprobaciones.textoSoloNumeros(e.KeyChar)
    End Sub

    Private Sub btnAyuda_Click(sender As Object, e As System.EventArgs) Handles btnAyuda.Click, btnAbrir.Click
        Dim proceso As Process = Process.Start("")
    End Sub

    Private Sub btnSiguiente_Click(sender As Object, e As System.EventArgs) Handles btnSiguiente.Click, btnAvanzar.Click
        btnAnterior.Visible = True
        posicion = posicion + 1
        ' With posicion going from 0 to 1, the label text starts with "2" and ends with the
        ' table's row count.
        lblPosicionNavegador.Text = CStr(posicion + 1) & "" & CStr(dtDiagnosticos.Rows.Count)
        lblPosicionNavegador.Visible = False
        Label2.Text = ""
        ' cargando is True only while CargarDiagnostico runs.
        cargando = True
        CargarDiagnostico()
        cargando = False
        btnNuevo.Visible = False
        btnSiguiente.Visible = False
        ' enModificacion is set before ModoModificacion is called.
        enModificacion = True
        btnCancelar.Visible = False
        ModoModificacion()
    End Sub
End Class
