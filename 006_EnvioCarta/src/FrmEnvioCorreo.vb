''' <summary>
''' Envío puntual: un correo HTML a los destinatarios escritos (separados por comas) por EnviarCorreo.EnviarSendGrid,
''' que antes pregunta los créditos al servicio de correo y después lo apunta en REGISTRO_CORREOS como "Puntual".
''' </summary>
Public Class FrmEnvioCorreo
    Inherits FormularioMenu

    Friend ReadOnly txtRemitente As TextBox = Campo("Remitente", New TextBox)
    Friend ReadOnly txtDestinatarios As TextBox = Campo("Destinatarios", New TextBox)
    Friend ReadOnly txtAsunto As TextBox = Campo("Asunto", New TextBox)
    Friend ReadOnly txtMensaje As TextBox = Campo("Mensaje", New TextBox With {.Multiline = True, .Height = 200})

    Public Sub New(conexion As OleDbConnection, ancho As Double, alto As Double, disco As String, proc As String)
        MyBase.New(conexion, ancho, alto, disco, proc)
        Text = "Envío puntual"
        Boton("Enviar", AddressOf btnEnviar_Click)
        Preparar()
    End Sub

    Friend Sub btnEnviar_Click(sender As Object, e As EventArgs)
        Dim correo As New ServicioCorreos.EnviarCorreo(Conex, txtRemitente.Text, txtAsunto.Text, txtMensaje.Text, txtDestinatarios.Text, Nothing)
        correo.EnviarSendGrid()
    End Sub
End Class
