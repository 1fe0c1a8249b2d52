' Prepares the cash-register form for use: it loads exchange rates and parameters for the current
' company and branch, then sets up keys, buttons, colours, labels and the sale-date picker from
' configuration flags and database counts. Button visibility depends on how LISTACAJAS compares to
' several entry modes. colorearBotones fills shared colour variables from colorPantalla and from
' colours already on the form's controls. utilidadesLic and colorPantalla are declared without
' New, so they must be assigned before PantallaInicial or ComprobarLic runs.
Imports Utilidades

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    Dim utilidadesLic As Utilidades.Utilidades1
    Dim colorPantalla As Utilidades.Colorear

    Public Sub PantallaInicial()

        CrearTipoCambio(EmpresaActual)
        CrearParametros(EmpresaActual, Sucursal)
        lblUltimaFactura.Text = dbINTRA.ObtenerUltimoNumFacReal(EmpresaActual)
        ConfigurarTeclas()
        ConfiguraBotones()
        colorearBotones()
        PonerTextoTecla(cmdServicios, Teclas.FSERVICIOS)
        CajaText_Pago.Text = FormatNumber(0, MONEDA_DECIMALES, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        ' The button's current text works as a template, and codigoCliente in it is replaced by
        ' the active-sales count; once replaced, a second call finds no placeholder and leaves the
        ' text unchanged.
        Me.cmd_VentasActivas.Text = Me.cmd_VentasActivas.Text.Replace(codigoCliente, dbINTRA.ObtenerCantidadVentasActivas(EmpresaActual))
        FORMSDEVENTAS = NumFormasdeVentas(EmpresaActual)

        DameConfiguracionPantalla(Me.Frame4)

        If ModuloTactil Then
            Dim t As Boolean = ut.MostrarTexto(ModuloTactil_Panel, ModuloTactil_MSGTamBoton)
        End If

        ' Contains matches when the mode appears anywhere inside LISTACAJAS, while the test below
        ' needs an exact match.
        If LISTACAJAS.Contains(ENTRADASENCAJA) Or LISTACAJAS.Contains(ENTRADASENCAJASERVICIOS) Or LISTACAJAS.Contains(ENTRADASENCAJACREACION) Then
            Me.Button3.Visible = CAJASVALORINICIAL
        End If

        If LISTACAJAS = ENTRADASENCAJASERVICIOS Or LISTACAJAS = ENTRADASENCAJA Or LISTACAJAS = ENTRADASENCAJACREACION Then
            Me.cmdFichaTecnica.Text = NOIMPORTAR
        End If

        ' Both help buttons share one spot; in AGENDA mode the visibility of cmd_Ayuda is left as
        ' it was.
        cmdAyudaHtml.Location = cmd_Ayuda.Location
        If LISTACAJAS = AGENDA Then
            Me.cmdAyudaHtml.Visible = AGENDA_BOTONAYUDAHTML
        Else
            cmd_Ayuda.Visible = BOTONAYUDA
        End If


        If VistaAparcados Then Me.txtnomCliente.Text = "Cliente Anterior"

        VENTAMULTITPV = VENTAMULTITPV_NUMERO


        Me.cmdTarjetaRegalo.Visible = NUEVATARJETAREGALO


        Me.fr_UltimaVenta.BackColor = colorPantalla.ObtenerColor_Barras


        If datosVenta Then
            Me.dtpFechaVenta.Value = DateTime.Now
            Me.dtpFechaVenta.Enabled = CAMBIAFECHA
            ' The picker shrinks to make room for picInfoTB, for example width 200, icon 24 and
            ' gap 4 give 172, and the icon's Left becomes picker Left + 172 + 4.
            Me.dtpFechaVenta.Width -= Me.picInfoTB.Width + CAJAANCHODIF

            Me.picInfoTB.Top = Me.dtpFechaVenta.Top
            Me.picInfoTB.Left = Me.dtpFechaVenta.Left + Me.dtpFechaVenta.Width + CAJAANCHODIF
            Me.picInfoTB.Visible = CAJATALLAJE
        Else
            Me.dtpFechaVenta.Enabled = CBool(FECHAVENTA)
        End If

    End Sub

    Private Function ComprobarLic() As Boolean
        'buscando la licencia
        Dim s As String = utilidadesLic.ObtenerTipoLic
        ' FECHAVENTABLOQUEADA is the result unless the license type, read as a number, equals
        ' LICENCIAPROF; a non-numeric type makes CDbl throw.
        ComprobarLic = FECHAVENTABLOQUEADA
        If CDbl(s) = LICENCIAPROF Then
            ComprobarLic = utilidadesLic.ComprobarFechas(CInt(s))
        End If
    End Function

    Private Sub colorearBotones()
        'Nuevos colores de la pantalla
        colorZoom1 = colorPantalla.ObtenercolorZoom1
        colorZoom2 = colorPantalla.ObtenercolorZoom2
        colorZoom3 = colorPantalla.ObtenercolorZoom3
        colorZoom4 = colorPantalla.ObtenercolorZoom4

        ' These colours are taken from controls as they are now, so this must run after
        ' ConfiguraBotones, as it does in PantallaInicial.
        Color_Letra_Boton = Me.lblHora.ForeColor
        ColorBoton = Me.cmd_Salir.FlatAppearance.BorderColor
        ColorFoco = colorPantalla.ObtenerColor_Foco
        ColorPanelFoco = Me.Panel2.BackColor
        ColorTransparente = colorPantalla.ObtenerColor_Color_Letra_Boton_Panel


    End Sub
    Private Sub cmd_Ayuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click
        Dim ayudafija As String = ""
        If LISTACAJAS = AGENDA Then
            ayudafija = AgendaPDF
        End If
        ayu.AbrirAyuda(ayudafija, Application.StartupPath & APAY)
    End Sub

    Private Sub Bandera_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bandera.Click
        Dim frm As ConfRegional.frm_Principal = ConfRegional.frm_Principal.Instance(pfTP, nuevoPadre, utilidadTP, ayu, conColores)
        frm.Show()
    End Sub
End Class
