''' <summary>
''' Aviso modal que 014_Mantenimiento y 066_Servicios abren cuando la acción está en la lista de
''' restricciones del empleado. Nada en el código dice qué cambia para un administrador, así que
''' esAdministrador no altera el aviso.
''' </summary>
Public Class frmPermisoDenegado
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMensaje As Label
    Friend WithEvents cmdAceptar As Button

    Public Sub New(esAdministrador As Boolean)
        lblMensaje = New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Text = "Permiso denegado"}
        cmdAceptar = New Button With {.Dock = DockStyle.Bottom, .Height = 40, .Text = "Aceptar", .DialogResult = DialogResult.OK}
        Controls.Add(lblMensaje)
        Controls.Add(cmdAceptar)
        AcceptButton = cmdAceptar
        ClientSize = New Size(360, 140)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        Text = "Permiso denegado"
    End Sub
End Class
