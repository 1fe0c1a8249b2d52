Namespace Panel1
''' <summary>
''' Recuperar la licencia (botón Recuperar de frm_Principal, Recuperación de frm_Registro): pregunta al servidor de
''' licencias con qué disco y procesador se registró el número escrito; si es este equipo, la licencia se recupera
''' (OK, que frm_Principal pasa a quien lo abrió).
''' </summary>
Public Class frmRecuperar
    Inherits Form

    Private ReadOnly disco As String
    Private ReadOnly procesador As String
    Friend WithEvents txtLicencia As New TextBox With {.Name = "txtLicencia", .Location = New Point(20, 45), .Size = New Size(380, 24), .MaxLength = 40}
    Friend WithEvents cmdRecuperar As New Button With {.Name = "cmdRecuperar", .Text = "Recuperar", .Location = New Point(200, 90), .Size = New Size(95, 32)}
    Friend WithEvents cmd_Salir As New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(305, 90), .Size = New Size(95, 32)}

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String)
        Me.disco = disco
        Me.procesador = proc
        Text = "Recuperar licencia"
        ClientSize = New Size(420, 140)
        StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange(New Control() {New Label With {.Text = "Número de licencia:", .Location = New Point(20, 20), .AutoSize = True}, txtLicencia, cmdRecuperar, cmd_Salir})
        AcceptButton = cmdRecuperar
        CancelButton = cmd_Salir
        frmSolicitar.Preparar(Me, conexion, disco, proc, tamaño, idiomaTrad)
    End Sub

    Private Sub cmdRecuperar_Click(sender As Object, e As EventArgs) Handles cmdRecuperar.Click
        Dim discoLicencia As String = "", procesadorLicencia As String = ""
        ' El código de programa de esta suite no está en el repositorio.
        Dim servidor As New msCounter.BraveVik.Service1Client
        servidor.ObtenerDiscoYProcesadorXNroLicencia_Programa(Trim(txtLicencia.Text), 0, discoLicencia, procesadorLicencia)
        If discoLicencia <> "" And discoLicencia = disco And procesadorLicencia = procesador Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            MsgBox("El servidor de licencias no tiene esa licencia para este equipo.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
