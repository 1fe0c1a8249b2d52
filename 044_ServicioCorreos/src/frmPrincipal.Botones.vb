''' <summary>
''' El resto del menú de correos: lo que los dos constructores y PantallaInicial llaman, y los botones del menú, que
''' abren las ventanas de la parte (listado de clientes y envío, plantillas, estadísticas, gráfico) y las de alta y
''' estadísticas de 006_EnvioCarta.
''' </summary>
Partial Public Class frmPrincipal

    ''' <summary>Los dos constructores acaban aquí, con el colorizador y el redimensionador ya hechos.</summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        _buttonColorizer.ColorearFormulario(Me)
        _resizer.ObtenerDimensiones(_scaleWidth, _scaleHeight)
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, _scaleWidth, _scaleHeight, True)
        _scaleWidth = Me.Width
        _scaleHeight = Me.Height
        If _translationLanguage <> Helpers.Generated.StringLiterals.GetString(6348) Then
            _languages = New Utilidades.Idiomas()
            _languages.TraducirFormulario(_oleConnection, Me)
        End If
        If MiConfiguracion.Inicio.NombreEmpresa = "" Then MiConfiguracion.Inicio.NombreEmpresa = _databaseName
    End Sub

    ''' <summary>Sólo crea la conexión de informes (informes32.mdb junto al programa); no la abre.</summary>
    Public Sub AbroConexionInformes()
        _reportsConnection = New OleDbConnection("PROVIDER=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\informes32.mdb")
    End Sub

    Public Function obtenerNombreBD() As String
        Return _dbConnection.obtenerNombreBD()
    End Function

    ''' <summary>El disco y el procesador de la licencia, de la tabla memorias de informes32.mdb.</summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Using informes As New OleDbConnection("PROVIDER=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\informes32.mdb")
            informes.Open()
            Dim lector As DataTableReader = New Utilidades.ConexionBD(informes).ConsultaBD_DataTableReader("select servidor,procesador from memorias")
            If lector.Read Then
                disco = lector("servidor")
                procesador = lector("procesador")
            End If
        End Using
    End Sub

    ''' <summary>Los datos de la cuenta del servicio (fila de Configuracion): identificador, créditos y enviados.</summary>
    Public Sub CargarDatos()
        Dim lector As DataTableReader = _dbConnection.ConsultaBD_DataTableReader("select * from Configuracion")
        If lector.Read Then
            lblID.Text = IIf(IsDBNull(lector("ID_Configuracion")), "", lector("ID_Configuracion"))
            lblDisponibles.Text = IIf(IsDBNull(lector("CorreosDisponibles")), "No tiene Correos Disponibles.", lector("CorreosDisponibles"))
            lblEnviados.Text = IIf(IsDBNull(lector("CorreosEnviados")), "No tiene Correos Disponibles.", lector("CorreosEnviados"))
            For Each control As Control In {lblID, lblDisponibles, lblEnviados, Label5, Label7, Label9}
                control.Visible = True
            Next
        End If
        lector.Close()
    End Sub

    ''' <summary>El nombre comercial que se muestra para los nombres de base de datos conocidos; los demás, tal cual.</summary>
    Friend Function GetNombre() As String
        Select Case _databaseName
            Case "GRUPO_TELMEVIK" : Return "GRUPO TELMEVIK"
            Case "MELVIVEL_PDA" : Return "MELVIVEL"
            Case "SPEED_CLEAN_PDA" : Return "SPEED CLEAN"
            Case "DORDARIO_PDA" : Return "DORDARIO"
            Case "BUZON_CENTRO" : Return "BUZÓN CENTRO"
            Case "PRENDAS_NOVIAS" : Return "PRENDAS NOVIAS"
            Case Else : Return _databaseName
        End Select
    End Function

    ' La consulta de los clientes a los que se puede escribir, con las columnas de la rejilla de frmListadoClientes.
    Private Const SqlClientes As String = "select cliente_codigo as cliente, nombre as Nombre, Apellidos, email from clientes"

    ''' <summary>El listado de clientes para un envío con la plantilla dada (Html\plantilla.html).</summary>
    Private Sub AbrirListado(titulo As String, plantilla As String, Optional cumple As Boolean = False)
        Dim listado As New frmListadoClientes(_oleConnection, _diskName, _processorName, _translationLanguage, SqlClientes, False, False, titulo, plantilla, cumple)
        listado.Show()
    End Sub

    Private Sub btnEnvioPuntual_Click(sender As Object, e As EventArgs) Handles btnEnvioPuntual.Click, lblEnvioPuntual.Click
        AbrirListado("Envío puntual", "Puntual")
    End Sub

    Private Sub btnEnvioPromocion_Click(sender As Object, e As EventArgs) Handles btnEnvioPromocion.Click, lblEnvioPromocion.Click
        AbrirListado("Envío de promoción", "Promocion")
    End Sub

    Private Sub cmdCumples_Click(sender As Object, e As EventArgs) Handles cmdCumples.Click, lblCumples.Click
        AbrirListado("Felicitaciones de cumpleaños", "Cumples", True)
    End Sub

    Private Sub btnPlantillas_Click(sender As Object, e As EventArgs) Handles btnPlantillas.Click, lblPlantilas.Click
        Dim editor As New frmPlantillas(_oleConnection, _scaleWidth, _scaleHeight, _diskName, _processorName)
        editor.Show()
    End Sub

    ''' <summary>La plantilla de las reservas, en el editor, para modificarla.</summary>
    Private Sub btnPlantillaReservas_Click(sender As Object, e As EventArgs) Handles btnPlantillaReservas.Click, lblPlantillaReservas.Click
        Dim editor As New frmPlantillas(_oleConnection, _scaleWidth, _scaleHeight, _diskName, _processorName, True, "Reservas")
        editor.Show()
    End Sub

    Private Sub btnEstadisticas_Click(sender As Object, e As EventArgs) Handles btnEstadisticas.Click, lblEstadisticas.Click
        Dim opciones As New EnvioCarta.FrmOpcionesEstadisticas(_oleConnection, _scaleWidth, _scaleHeight, _diskName, _processorName)
        opciones.Show()
    End Sub

    Private Sub btnCorreosEnviados_Click(sender As Object, e As EventArgs) Handles btnCorreosEnviados.Click, lblCorreosEnviados.Click
        Dim fechas As New EnvioCarta.FrmFechas(_oleConnection, _scaleWidth, _scaleHeight, _diskName, _processorName)
        If fechas.ShowDialog() = DialogResult.OK Then
            Dim estadisticas As New FrmEstadisticas(_oleConnection, _scaleWidth, _scaleHeight, _diskName, _processorName, fechas.FechaInicio, fechas.FechaFin)
            estadisticas.Show()
        End If
    End Sub

    Private Sub btnGrafico_Click(sender As Object, e As EventArgs) Handles btnGrafico.Click, lblGrafico.Click
        Dim grafico As New FrmGrafico(_oleConnection, _scaleWidth, _scaleHeight, _diskName, _processorName)
        grafico.Show()
    End Sub

    ''' <summary>Alta en el servicio de correo (también Configuración: los datos de la cuenta); si el servicio la acepta, el menú vuelve a leer la cuenta.</summary>
    Private Sub bt_Alta_Click(sender As Object, e As EventArgs) Handles bt_Alta.Click, lblAlta.Click, btnConf.Click, lblConf.Click
        Dim alta As New EnvioCarta.FrmAltaServicio(_oleConnection, _scaleWidth, _scaleHeight, _diskName, _processorName)
        If alta.ShowDialog() = DialogResult.OK Then PantallaInicial()
    End Sub

    ''' <summary>La página de compra; el logotipo (PictureBox2), la de su Tag.</summary>
    Private Sub btnComprar_Click(sender As Object, e As EventArgs) Handles btnComprar.Click, lblComprar.Click, PictureBox2.Click
        Dim url As String = If(sender Is PictureBox2, PictureBox2.Tag, If(_databaseName.Contains("MelsaRex"), "https://www.melsarex.es/carta-melsarex.html", "https://www.melsarex.es/carta.html"))
        ' Mono no abre una dirección con Process.Start(url): fuera de Windows la abre xdg-open.
        If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", """" & url & """") Else Process.Start(url)
    End Sub

    ''' <summary>Los créditos que quedan, preguntados al servicio de créditos de correo y guardados en Configuracion.</summary>
    Private Sub btnActualizar_Click(sender As Object, e As EventArgs) Handles btnActualizar.Click, lblActualizar.Click
        Try
            Dim fabrica As New System.ServiceModel.ChannelFactory(Of ServicioCorreosWCF.IService1)(New System.ServiceModel.BasicHttpBinding, New System.ServiceModel.EndpointAddress(My.Settings.ServicioCreditosCorreo))
            Dim servicio As ServicioCorreosWCF.IService1 = fabrica.CreateChannel
            If servicio.EstaActivo Then
                Dim disponibles As Integer = servicio.CorreosDisponibles(lblID.Text)
                _dbConnection.GrabacionBD("UPDATE Configuracion SET [CorreosDisponibles] = ? WHERE ((ID_Configuracion)=1)", disponibles)
                lblDisponibles.Text = disponibles
            End If
            CType(servicio, System.ServiceModel.IClientChannel).Close()
        Catch ex As Exception
            MsgBox("Se produjo un error recuperando los datos. Inténtelo de nuevo en unos instantes.", vbInformation, "Melsarex")
        End Try
    End Sub

    ''' <summary>El asistente ChatBot_IA.exe junto al programa, si está: cierra el que corra y lo vuelve a abrir.</summary>
    Private Sub cmdAsistenteIA_Click(sender As Object, e As EventArgs) Handles cmdAsistenteIA.Click
        Dim url As String = Application.StartupPath + "\ChatBot_IA.exe"
        If File.Exists(url) Then
            For Each pr As Process In Process.GetProcessesByName("ChatBot_IA")
                Try
                    pr.Kill()
                    pr.WaitForExit()
                Catch exp As Exception
                End Try
            Next
            Threading.Thread.Sleep(1500)
            Process.Start(url)
        End If
    End Sub

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        Me.Close()
    End Sub

    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        tmrIdiomas.Enabled = False
    End Sub

    Private Sub frmPrincipal_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        _scaleWidth = Me.Width
        _scaleHeight = Me.Height
    End Sub

    ''' <summary>Como en las demás ventanas de la parte, nada: se escala al soltar el borde (ResizeEnd). La ventana
    ''' empieza maximizada, y escalar aquí cambiaría su tamaño y volvería a lanzar Resize.</summary>
    Private Sub frmPrincipal_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub

    ''' <summary>Al soltar el borde: vuelve al tamaño de antes y escala cada control de ese tamaño al nuevo.</summary>
    Private Sub frmPrincipal_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim anchura As Double = Me.Width, altura As Double = Me.Height
        Me.Width = _scaleWidth
        Me.Height = _scaleHeight
        _resizer.CambiarTamaño(Me, _scaleWidth, _scaleHeight, anchura, altura, True)
        _scaleWidth = Me.Width
        _scaleHeight = Me.Height
    End Sub
End Class
