' Moves the form from browsing into editing the current record: hides the browse controls, reruns
' the listing with the editing flag raised, then enters modification mode.
Partial Public Class frmAnalisisFacial2
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblResultado As System.Windows.Forms.Label
    Friend WithEvents lblRegistros As System.Windows.Forms.Label
    Friend WithEvents btnEliminar As System.Windows.Forms.Button
    Friend WithEvents btnAtras As System.Windows.Forms.Button
    Friend WithEvents btnEditar As System.Windows.Forms.Button

    Dim pEditing As Boolean
    Dim pDt As DataTable
    Dim pCursor As Integer

    Dim pBtnGSD_Activo As Boolean

    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnEditar.Click
        ' pCursor is zero-based, so cursor 0 of 5 rows shows positions 1 and 5.
        lblRegistros.Text = (pCursor + 1) & U.i(8199) & pDt.Rows.Count
        lblRegistros.Visible = False
        lblResultado.Visible = False
        Label2.Text = U.i(8209)
        ' pEditing is true only while lcProcesarListado runs.
        pEditing = True
        lcProcesarListado()
        pEditing = False

        btnAtras.Visible = False
        btnEliminar.Visible = False

        pBtnGSD_Activo = True

        btnEditar.Visible = False


        ModoModificacion()
    End Sub


End Class
