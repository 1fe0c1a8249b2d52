Namespace msCounter
''' <summary>
''' La ventana de registro de la licencia que abre 027 (Panel1.frm_Registro.PantallaInicial) y cuyo resultado pasa a
''' quien abrió el registro: la licencia escrita se registra para este disco y procesador en el servidor de licencias
''' (BraveVik, el contrato IService1). OK si el servidor la acepta; Cancel al salir.
''' </summary>
Public Class frm_RegistroAZ
    Inherits Form

    Private ReadOnly disco As String
    Private ReadOnly procesador As String
    Private ReadOnly actividad As String
    Friend WithEvents txtLicencia As New TextBox With {.Name = "txtLicencia", .Location = New Point(20, 45), .Size = New Size(380, 24), .MaxLength = 40}
    Friend WithEvents cmdRegistrar As New Button With {.Name = "cmdRegistrar", .Text = "Registrar", .Location = New Point(200, 90), .Size = New Size(95, 32)}
    Friend WithEvents cmd_Salir As New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(305, 90), .Size = New Size(95, 32)}

    ''' <param name="desdeRegistro">True cuando la abre frm_Registro.</param>
    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, actividad As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String, desdeRegistro As Boolean)
        Me.disco = disco
        Me.procesador = proc
        Me.actividad = actividad
        Text = "Registro de la licencia"
        ClientSize = New Size(420, 140)
        StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange(New Control() {New Label With {.Text = "Número de licencia:", .Location = New Point(20, 20), .AutoSize = True}, txtLicencia, cmdRegistrar, cmd_Salir})
        AcceptButton = cmdRegistrar
        CancelButton = cmd_Salir

        Dim colores As New Utilidades.Colorear(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly().GetName.Name & Me.GetType().ToString())
        colores.ColorearFormulario(Me)
        Dim ancho, alto As Integer
        tamaño.ObtenerDimensiones(ancho, alto)
        tamaño.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, False)
        If idiomaTrad <> "esp" Then
            Dim idiomas As New Utilidades.Idiomas
            idiomas.TraducirFormulario(conexion, Me)
        End If
    End Sub

    Private Sub cmdRegistrar_Click(sender As Object, e As EventArgs) Handles cmdRegistrar.Click
        Dim datoTPV As String = ""
        If New BraveVik.Service1Client().RegistrarLicencia(Trim(txtLicencia.Text), disco, procesador, actividad, datoTPV) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            MsgBox("El servidor de licencias no ha aceptado la licencia.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
