''' <summary>
''' Envío de promoción: elige una plantilla guardada y la manda como cuerpo (plantillas\nombre.txt, con su imagen img1
''' incrustada donde el HTML dice "puntual") a los destinatarios escritos, por EnviarCorreo.EnviarSendGridPromo.
''' </summary>
Public Class FrmSelPlantilla
    Inherits FormularioMenu

    Friend ReadOnly lstPlantillas As ListBox = Campo("Plantilla", New ListBox)
    Friend ReadOnly txtDestinatarios As TextBox = Campo("Destinatarios", New TextBox)
    Friend ReadOnly txtAsunto As TextBox = Campo("Asunto", New TextBox)

    Public Sub New(conexion As OleDbConnection, ancho As Double, alto As Double, disco As String, proc As String, idiomaTraducir As String)
        MyBase.New(conexion, ancho, alto, disco, proc)
        Text = "Envío de promoción"
        Boton("Enviar", AddressOf btnEnviar_Click)
        Preparar()
        ' Any language other than the exact text "Español" has the form's texts translated through
        ' the connection. This happens after Preparar, once the controls are coloured and resized.
        If idiomaTraducir <> "Español" Then
            Dim traductor As New UtilidadesNet.IdiomasNet()
            traductor.TraducirFormulario(Cn, Me)
        End If
        CargarPlantillas(lstPlantillas)
    End Sub

    Friend Sub btnEnviar_Click(sender As Object, e As EventArgs)
        If lstPlantillas.SelectedItem Is Nothing Then Return
        Dim nombre As String = lstPlantillas.SelectedItem.ToString
        Dim imagen As String = ""
        ' OleDb binds parameters by position, so the single value fills the one ? placeholder
        ' whatever its name.
        Using orden As New OleDbCommand("SELECT img1 FROM PLANTILLAS_CONFIGURACION WHERE NOMBRE_PLANTILLA = ?", Cn)
            orden.Parameters.AddWithValue("@nombre", nombre)
            Dim valor As Object = orden.ExecuteScalar()
            ' A missing row or a NULL img1 leaves the image name empty.
            If valor IsNot Nothing AndAlso Not IsDBNull(valor) Then imagen = valor
        End Using
        ' The body comes from the plantillas folder under the startup folder, named after the
        ' template. A missing file makes ReadAllText throw, and nothing is sent.
        Dim mensaje As String = IO.File.ReadAllText(Application.StartupPath & "\plantillas\" & nombre & ".txt")
        ' The sender is passed empty, and the template name travels with the image name.
        Dim correo As New ServicioCorreos.EnviarCorreo(Conex, "", txtAsunto.Text, mensaje, txtDestinatarios.Text, Nothing, imagen, nombre)
        correo.EnviarSendGridPromo()
    End Sub
End Class
