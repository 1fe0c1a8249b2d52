' Confirms an SMS send to one client or a bulk send before it happens. Both constructors open a
' connection wrapper, then call lanzarPrincipal to build, color, size, place and translate the
' form, and then fill the fields for their mode. Each mode's frame shows only when the shared
' access control grants its permission. The buttons set DialogResult and close the form.
Imports Utilidades.Cadenas
Imports Utilidades.Formatos
Imports Utilidades.ConexionBaseDatos
Imports System.Data.OleDb
Imports PanelTactil
Imports Utilidades
Imports AppGlobals

Public Class frmConfirmarEnvio

    Private COLOR_ORIGEN As Double
    Private COLOR_SELECCIONADO As Double

    Private ObjetoConexion As Utilidades.ConexionBD

    ''' <summary>
    ''' Envio Unico
    ''' </summary>
    Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal nomCliente As String, ByVal telefono As String, ByVal mensaje As String)
        ObjetoConexion = New Utilidades.ConexionBD(AppGlobals2.Connection)
        Call lanzarPrincipal(posicion, tamaño)
        lblNomCliente.Text = nomCliente
        lblTelCliente.Text = telefono
        txtMensaje.Text = mensaje
        ' Without the single-send permission this frame is hidden.
        frConfirmacionIndividual.Visible = AppGlobals2.gc.ExisteControlAcceso(acc.EnvioRapido.PermitirEnviosUnicos)
    End Sub

    ''' <summary>
    ''' Envio Masivo
    ''' </summary>
    Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal numEnvios As Long)
        ObjetoConexion = New Utilidades.ConexionBD(AppGlobals2.Connection)
        Call lanzarPrincipal(posicion, tamaño)
        txtNumEnvios.Text = numEnvios
        ' The bulk frame takes the single-send frame's position, so either mode appears in the
        ' same spot.
        frConfirmacionMasivo.Location = frConfirmacionIndividual.Location
        frConfirmacionMasivo.Visible = AppGlobals2.gc.ExisteControlAcceso(acc.EnvioRapido.PermitirEnviosMasivos)
    End Sub

    ''' <summary>
    ''' Must run before the constructors fill any field, because InitializeComponent creates the
    ''' labels, text boxes and frames they set.
    ''' </summary>
    Sub lanzarPrincipal(ByVal posicion As Point, ByVal tamaño As Size)
        InitializeComponent()

        AppGlobals2.Colorizer = New Utilidades.Colorear(AppGlobals2.Connection, AppGlobals2.MailHost, AppGlobals2.MailUser, Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType.ToString)
        AppGlobals2.Colorizer.ColorearFormulario(Me)
        AppGlobals2.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, AppGlobals2.gc.ExisteControlAcceso(acc.PermitirCambiarTamañoVentanas))
        Me.Top = posicion.Y
        Me.Left = posicion.X
        Call traducir()

        ' The shared colors are overwritten from this form after it is colored, so later readers
        ' of AppGlobals2 get this form's values.
        AppGlobals2.SecondaryColor = AppGlobals2.Colorizer.Obtenercolorletra
        AppGlobals2.PrimaryColor = cmdCancelar.FlatAppearance.BorderColor

    End Sub

    Private Sub traducir()

        ' Translation is skipped when MailSender equals the Spanish literal.
        If AppGlobals2.MailSender <> LITERALES.esp Then


            AppGlobals2.Language = New Utilidades.Idiomas
            AppGlobals2.Language.TraducirFormulario(AppGlobals2.Connection, Me)

        End If

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' Confirming returns OK, the result its callers test for.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        ' Cancel tells the caller not to send.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub

End Class
