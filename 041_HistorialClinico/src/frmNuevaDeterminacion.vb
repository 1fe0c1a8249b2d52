''' <summary>
''' Pregunta, al pulsar una caja de medidas, si se empieza una determinación nueva: Sí vuelve Yes y frmPrincipal
''' abre una en blanco; No deja las cajas como están.
''' </summary>
Public Class frmNuevaDeterminacion
    Inherits Form

    Friend WithEvents lblPregunta As New Label With {.Text = "¿Nueva determinación?", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Friend WithEvents cmdSi As New Button With {.Text = "Sí", .DialogResult = DialogResult.Yes, .Dock = DockStyle.Left}
    Friend WithEvents cmdNo As New Button With {.Text = "No", .DialogResult = DialogResult.No, .Dock = DockStyle.Right}

    Public Sub New(colorear As Utilidades.Colorear)
        Text = "Determinaciones"
        StartPosition = FormStartPosition.CenterScreen
        Size = New Size(300, 140)
        Controls.AddRange(New Control() {lblPregunta, cmdSi, cmdNo})
        AcceptButton = cmdSi
        CancelButton = cmdNo
        colorear.ColorearFormulario(Me)
    End Sub
End Class
