' Sets up the main form's start screen from the loaded configuration. PantallaInicial stores the
' configured company name in _databaseName and translates the form's texts. It then chooses a
' panel layout by looking for substrings in that name. Next it calls RestriccionesXPrograma, which
' reads the same _databaseName, and then CargarDatos. Last, it enables the feature buttons and
' their labels from configuration flags and colours them according to _fullAccess. _databaseName
' must be assigned before any of the name checks run.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole start-up sequence; only the panel branch and the button colours depend on the
    ''' company name and on _fullAccess.
    ''' </summary>
    Public Sub PantallaInicial()
        ' Assigned first because the branch below and RestriccionesXPrograma both test this field
        ' with Contains.
        _databaseName = MiConfiguracion.Inicio.NombreEmpresa
        Utilidades.Idioma.GenerarLiterales(Me)
        ' Branches are tested in order with a case-sensitive substring match, so a name containing
        ' both "MelsaRex" and "Servicio" takes the MelsaRex branch. Outside the MelsaRex and Solver
        ' branches, panel layout and visibility stay as already set on the form.
        If Me._databaseName.Contains("MelsaRex") Then
            ' Puts the MelsaRex panel at the TPV panel's position, so both share one slot and only
            ' the flags below decide which of them shows.
            PanelMelsaRex.Location = PanelTPV.Location
            ' The numeric flags count as on when they are not zero; for example, 2 shows the panel
            ' and 0 hides it.
            PanelTPV.Visible = MiConfiguracion.Inicio.MostrarTPV <> 0
            PanelMelsaRex.Visible = MiConfiguracion.Inicio.MostrarMelsaRex <> 0
            ' In this branch and the Servicio branch the label text comes from GetNombre rather
            ' than from the configured name.
            lblNomComercialGS.Text = GetNombre()
        ElseIf Me._databaseName.Contains("Servicio") Then
            Label1.Text = GetNombre()
        Else
            ' Any name that matches neither earlier substring, including an empty one, falls
            ' through to the Solver layout.
            PanelSolver.Location = PanelTPV.Location
            PanelTPV.Visible = MiConfiguracion.Inicio.MostrarTPV <> 0
            PanelSolver.Visible = MiConfiguracion.Inicio.MostrarSolver <> 0
            ' The Solver label shows the configured company name exactly as read.
            lblNomComercialSolver.Text = _databaseName
        End If
        ' Runs after the layout step and may override the visibility of the reservation-template
        ' button and label.
        RestriccionesXPrograma()
        ' Loading data comes before the Enabled flags below, so those flags decide the controls'
        ' final enabled state.
        CargarDatos()
        ' Both branches copy the same configuration flags into Enabled, so the access level never
        ' changes which controls work; it only changes their background colour.
        If _fullAccess = True Then
            btnEnvioPuntual.Enabled = MiConfiguracion.Inicio.btnEnvioPuntual
            lblEnvioPuntual.Enabled = MiConfiguracion.Inicio.lblEnvioPuntual
            btnEstadisticas.Enabled = MiConfiguracion.Inicio.btnEstadisticas
            lblEstadisticas.Enabled = MiConfiguracion.Inicio.lblEstadisticas
            btnPlantillas.Enabled = MiConfiguracion.Inicio.btnPlantillas
            lblPlantilas.Enabled = MiConfiguracion.Inicio.lblPlantillas
            btnPlantillaReservas.Enabled = MiConfiguracion.Inicio.btnPlantillaReservas
            lblPlantillaReservas.Enabled = MiConfiguracion.Inicio.lblPlantillaReservas
            btnEnvioPromocion.Enabled = MiConfiguracion.Inicio.btnEnvioPromocion
            lblEnvioPromocion.Enabled = MiConfiguracion.Inicio.lblEnvioPromocion
            btnCorreosEnviados.Enabled = MiConfiguracion.Inicio.btnCorreosEnviados
            lblCorreosEnviados.Enabled = MiConfiguracion.Inicio.lblCorreosEnviados
            btnGrafico.Enabled = MiConfiguracion.Inicio.btnGrafico
            lblGrafico.Enabled = MiConfiguracion.Inicio.lblGrafico
            btnEnvioPuntual.Enabled = MiConfiguracion.Inicio.btnEnvioPuntual
            lblEnvioPuntual.Enabled = MiConfiguracion.Inicio.lblEnvioPuntual
            cmdCumples.Enabled = MiConfiguracion.Inicio.cmdCumples
            lblCumples.Enabled = MiConfiguracion.Inicio.lblCumples

            ' Full access gives every button and label the background colour from
            ' _buttonColorizer, read once for each control.
            btnEnvioPuntual.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            lblEnvioPuntual.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            btnEstadisticas.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            lblEstadisticas.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            btnPlantillas.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            lblPlantilas.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            btnPlantillaReservas.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            lblPlantillaReservas.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            btnEnvioPromocion.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            lblEnvioPromocion.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            btnCorreosEnviados.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            lblCorreosEnviados.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            btnGrafico.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            lblGrafico.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            btnEnvioPuntual.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            lblEnvioPuntual.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            cmdCumples.BackColor = _buttonColorizer.ObtenercolorFondoBoton
            lblCumples.BackColor = _buttonColorizer.ObtenercolorFondoBoton
        Else
            btnEnvioPuntual.Enabled = MiConfiguracion.Inicio.btnEnvioPuntual
            lblEnvioPuntual.Enabled = MiConfiguracion.Inicio.lblEnvioPuntual
            btnEstadisticas.Enabled = MiConfiguracion.Inicio.btnEstadisticas
            lblEstadisticas.Enabled = MiConfiguracion.Inicio.lblEstadisticas
            btnPlantillas.Enabled = MiConfiguracion.Inicio.btnPlantillas
            lblPlantilas.Enabled = MiConfiguracion.Inicio.lblPlantillas
            btnPlantillaReservas.Enabled = MiConfiguracion.Inicio.btnPlantillaReservas
            lblPlantillaReservas.Enabled = MiConfiguracion.Inicio.lblPlantillaReservas
            btnEnvioPromocion.Enabled = MiConfiguracion.Inicio.btnEnvioPromocion
            lblEnvioPromocion.Enabled = MiConfiguracion.Inicio.lblEnvioPromocion
            btnCorreosEnviados.Enabled = MiConfiguracion.Inicio.btnCorreosEnviados
            lblCorreosEnviados.Enabled = MiConfiguracion.Inicio.lblCorreosEnviados
            btnGrafico.Enabled = MiConfiguracion.Inicio.btnGrafico
            lblGrafico.Enabled = MiConfiguracion.Inicio.lblGrafico
            btnEnvioPuntual.Enabled = MiConfiguracion.Inicio.btnEnvioPuntual
            lblEnvioPuntual.Enabled = MiConfiguracion.Inicio.lblEnvioPuntual
            lblCumples.Enabled = MiConfiguracion.Inicio.lblCumples
            cmdCumples.Enabled = MiConfiguracion.Inicio.cmdCumples

            ' Without full access the same controls get a fixed light grey background, whatever
            ' their enabled state.
            btnEnvioPuntual.BackColor = Color.LightGray
            lblEnvioPuntual.BackColor = Color.LightGray
            btnEstadisticas.BackColor = Color.LightGray
            lblEstadisticas.BackColor = Color.LightGray
            btnPlantillas.BackColor = Color.LightGray
            lblPlantilas.BackColor = Color.LightGray
            btnPlantillaReservas.BackColor = Color.LightGray
            lblPlantillaReservas.BackColor = Color.LightGray
            btnEnvioPromocion.BackColor = Color.LightGray
            lblEnvioPromocion.BackColor = Color.LightGray
            btnCorreosEnviados.BackColor = Color.LightGray
            lblCorreosEnviados.BackColor = Color.LightGray
            btnGrafico.BackColor = Color.LightGray
            lblGrafico.BackColor = Color.LightGray
            btnEnvioPuntual.BackColor = Color.LightGray
            lblEnvioPuntual.BackColor = Color.LightGray
            cmdCumples.BackColor = Color.LightGray
            lblCumples.BackColor = Color.LightGray
        End If

    End Sub

    ''' <summary>
    ''' Shows the reservation-template controls only for some company names; for any other name
    ''' their visibility stays as it was.
    ''' </summary>
    Public Sub RestriccionesXPrograma()
        ' Or evaluates all four tests. Any name that contains "LiveSwitch" already matches the
        ' first test, and that includes the two longer LiveSwitch names.
        If Me._databaseName.Contains("LiveSwitch") Or Me._databaseName.Contains("Eldenia") Or _
            Me._databaseName.Contains("RestaurantLiveSwitch") Or Me._databaseName.Contains("SuperLiveSwitch") Then
            ' The configuration values are used as the Visible state directly, so a false flag
            ' hides the control even when the name matches.
            lblPlantillaReservas.Visible = MiConfiguracion.Inicio.lblPlantillaReservas
            btnPlantillaReservas.Visible = MiConfiguracion.Inicio.btnPlantillaReservas
        End If


    End Sub

End Class
