''' <summary>
''' Modal prompt that asks whether to delete or keep the records already in a destination table. The
''' constructor fills in the message, Button1 returns Yes (delete) or No (keep) depending on the
''' selected option, and cmdSalir returns Cancel.
''' </summary>
Public Class frmAvisoInfoDestino
    Sub New(ByVal tabla As String, ByVal registros As String)
        InitializeComponent()

        ' Both placeholders are replaced in the text Label1 was designed with, and the record
        ' count is shown exactly as passed.
        Label1.Text = Label1.Text.Replace("[[tabla]]", tabla)
        Label1.Text = Label1.Text.Replace("[[numerotabla]]", registros)

    End Sub
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Giving a modal form a DialogResult closes it and returns that value to the caller.
        If optEliminar.Checked Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        ElseIf optConservar.Checked Then
            Me.DialogResult = Windows.Forms.DialogResult.No
        Else
            ' DialogResult is left unset here, so the form stays open until an option is chosen.
            MsgBox("Indique una acción.", MsgBoxStyle.Information, "Pulse eliminar o conservar.")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
