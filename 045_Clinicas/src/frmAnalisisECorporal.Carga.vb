' Builds a body-composition analysis screen that, on load, opens two database connections, loads
' application data and then prepares the initial view. That view shows the active client when one
' is set and otherwise goes through the new-client handler. Five result panels are stacked at the
' same corner, and each tab button shows one panel by hiding all of them and then making its own
' visible. The pressed button is marked with the focus colour.
Partial Public Class frmAnalisisECorporal
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtCambrenoELAnt As System.Windows.Forms.TextBox
    Friend WithEvents txtCambrenoILAnt As System.Windows.Forms.TextBox
    Friend WithEvents txtCambrenoELAct As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtCambrenoILAct As System.Windows.Forms.TextBox
    Friend WithEvents txtBrazoAnt As System.Windows.Forms.TextBox
    Friend WithEvents txtBrazoAct As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtMusloAnt As System.Windows.Forms.TextBox
    Friend WithEvents txtMusloAct As System.Windows.Forms.TextBox
    Friend WithEvents txtGemeloAnt As System.Windows.Forms.TextBox
    Friend WithEvents txtGemeloAct As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtAbdomenAnt As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtAbdomenAct As System.Windows.Forms.TextBox
    Friend WithEvents InformesDataSet As InformesDataSet
    Friend WithEvents btnCerrar As System.Windows.Forms.Button

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Both connections must exist before gCargardatosAplicacion and PantallaInicial run,
        ' because the data load receives ConDatosClientes.
        ConDatosClientes = New Utilidades.ConexionBD(MDIPrincipal.acceso_BD)
        ConDatos = New Utilidades.ConexionBD(MDIPrincipal.acceso_BDDatos)
        gCargardatosAplicacion(ConDatosClientes)
        PantallaInicial()
    End Sub
    Sub PantallaInicial()
        ' Any value of -1 or below means no active client, so the new-client handler is invoked
        ' directly with cmdClienteNuevo as sender.
        If IdCliente > -1 Then
            CargardatosdeClienteActivo()
        Else
            CargarDatosdeClientenew(cmdClienteNuevo, Nothing)
        End If
        ' Panels are positioned before the grasa tab is clicked, so the form always opens showing
        ' pnlGrasa with cmdGrasa highlighted.
        PosicionarBotones()
        cmdGrasa_Click(cmdGrasa, Nothing)
        IniciarPulsaciones(pnlTactil)
    End Sub


    ''' <summary>
    ''' Every panel is placed at (0,0), so they overlap and only Visible decides which one is seen.
    ''' </summary>
    Private Sub PosicionarBotones()
        pnlGrasa.Top = 0
        pnlGrasa.Left = 0
        pnlCintaM.Location = pnlGrasa.Location
        pnlImc.Location = pnlGrasa.Location
        pnlCaderaM.Location = pnlGrasa.Location
        pnlArterial.Location = pnlGrasa.Location

    End Sub

    ''' <summary>
    ''' Clears every panel and button highlight so that a tab handler can then mark exactly one.
    ''' </summary>
    Private Sub OcultarPaneles()
        pnlGrasa.Visible = False
        pnlCintaM.Visible = False
        pnlImc.Visible = False
        pnlCaderaM.Visible = False
        pnlArterial.Visible = False
        cmdGrasa.BackColor = usoColores.ObtenercolorFondoBoton
        cmdCintura.BackColor = usoColores.ObtenercolorFondoBoton
        cmdArterial.BackColor = usoColores.ObtenercolorFondoBoton
        cmdIMC.BackColor = usoColores.ObtenercolorFondoBoton
        cmdCaderaCintura.BackColor = usoColores.ObtenercolorFondoBoton
        cmdGrasa.ResetForeColor()
        cmdCintura.ResetForeColor()
        cmdArterial.ResetForeColor()
        cmdIMC.ResetForeColor()
        cmdCaderaCintura.ResetForeColor()

    End Sub

    Private Sub cmdGrasa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrasa.Click
        OcultarPaneles()
        pnlGrasa.Visible = True
        ' The sender parameter is typed Object, so forecolor is resolved late-bound at run time on
        ' whichever button raised the click.
        sender.forecolor = usoColores.ObtenerColor_Foco
    End Sub

    Private Sub cmdCintura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCintura.Click
        OcultarPaneles()
        pnlCintaM.Visible = True
        sender.forecolor = usoColores.ObtenerColor_Foco
    End Sub


End Class
