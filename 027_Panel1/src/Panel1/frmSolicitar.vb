Namespace Panel1
''' <summary>
''' Solicitar la licencia (botón Solicitar de frm_Principal y de frm_Registro): muestra el código de instalación de
''' este equipo, que es lo que se envía para pedir la licencia, para poder copiarlo.
''' </summary>
Public Class frmSolicitar
    Inherits Form

    Friend WithEvents txtCodigo As New TextBox With {.Name = "txtCodigo", .Location = New Point(20, 45), .Size = New Size(380, 24), .ReadOnly = True}
    Friend WithEvents cmd_Salir As New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(305, 90), .Size = New Size(95, 32)}

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String, codigo As String)
        Text = "Solicitar licencia"
        ClientSize = New Size(420, 140)
        StartPosition = FormStartPosition.CenterScreen
        txtCodigo.Text = codigo
        Controls.AddRange(New Control() {New Label With {.Text = "Código de instalación para solicitar la licencia:", .Location = New Point(20, 20), .AutoSize = True}, txtCodigo, cmd_Salir})
        CancelButton = cmd_Salir
        Preparar(Me, conexion, disco, proc, tamaño, idiomaTrad)
    End Sub

    ''' <summary>Colorea, ajusta al tamaño de pantalla del equipo y traduce la ventana, como frm_Registro.</summary>
    Friend Shared Sub Preparar(ventana As Form, conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String)
        Dim colores As New Utilidades.Colorear(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly().GetName.Name & ventana.GetType().ToString())
        colores.ColorearFormulario(ventana)
        Dim ancho, alto As Integer
        tamaño.ObtenerDimensiones(ancho, alto)
        tamaño.CambiarTamaño(ventana, ventana.Width, ventana.Height, ancho, alto, False)
        If idiomaTrad <> "esp" Then
            Dim idiomas As New Utilidades.Idiomas
            idiomas.TraducirFormulario(conexion, ventana)
        End If
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
End Namespace
