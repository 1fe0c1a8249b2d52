Imports System.ServiceModel
Imports EnvioCarta.ServicioCorreosWCF

''' <summary>
''' Alta en el servicio de correo de pago: manda los datos de contacto al servicio de créditos (AltaCliente, con el
''' disco y el procesador de este equipo). Sólo si el servicio acepta el alta se cierra con OK y el menú vuelve a leer
''' la configuración; si no, lo dice y sigue abierta.
''' </summary>
Public Class FrmAltaServicio
    Inherits FormularioMenu

    Friend ReadOnly txtNombre As TextBox = Campo("Nombre", New TextBox)
    Friend ReadOnly txtEmail As TextBox = Campo("Correo electrónico", New TextBox)
    Friend ReadOnly txtTelefono As TextBox = Campo("Teléfono", New TextBox)
    Friend ReadOnly txtDireccion As TextBox = Campo("Dirección", New TextBox)
    Friend ReadOnly txtCiudad As TextBox = Campo("Ciudad", New TextBox)
    Friend ReadOnly txtPais As TextBox = Campo("País", New TextBox)

    Public Sub New(conexion As OleDbConnection, ancho As Double, alto As Double, disco As String, proc As String)
        MyBase.New(conexion, ancho, alto, disco, proc)
        Text = "Alta del servicio"
        CancelButton = Boton("Cancelar", Sub() DialogResult = DialogResult.Cancel)
        Boton("Dar de alta", AddressOf btnAlta_Click)
        Preparar()
    End Sub

    Friend Sub btnAlta_Click(sender As Object, e As EventArgs)
        Dim alta As Boolean = False
        Try
            Dim fabrica As New ChannelFactory(Of IService1)(New BasicHttpBinding, New EndpointAddress(My.Settings.ServicioCreditosCorreo))
            Dim servicio As IService1 = fabrica.CreateChannel
            alta = servicio.AltaCliente(disco_num & procesador, disco_num, procesador, 0, txtEmail.Text, txtNombre.Text, txtTelefono.Text, txtPais.Text, txtCiudad.Text, txtDireccion.Text)
            CType(servicio, IClientChannel).Close()
        Catch ex As Exception
        End Try
        If alta Then
            DialogResult = DialogResult.OK
        Else
            MsgBox("No se ha podido dar de alta el servicio.", vbInformation, "Melsarex")
        End If
    End Sub
End Class
