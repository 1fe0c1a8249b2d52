Imports Comun
Imports ServidorCorreo

''' <summary>
''' 044_ServicioCorreos sobre una base nueva: el menú de correos como lo abre quien lo llama (conexión, disco,
''' procesador, idioma), sus ventanas, y el servicio de créditos de stubs/ServidorCorreo (sin pagar) en esta máquina.
''' </summary>
Public Class ServicioCorreosPruebas

    Private Shared Function Valor(conexion As OleDbConnection, sql As String) As Object
        Using orden As New OleDbCommand(sql, conexion)
            Return orden.ExecuteScalar()
        End Using
    End Function

    Private Shared Function Menu(conexion As OleDbConnection) As frmPrincipal
        Valor(conexion, "INSERT INTO Configuracion (ID_Configuracion, CorreosDisponibles, CorreosEnviados) VALUES (1, 50, 7)")
        Dim principal As New frmPrincipal(conexion, "D", "P", "Español")
        principal.Show()
        Return principal
    End Function

    Private Shared Function Cuadro(ventana As Form, nombre As String) As LiveSwitch.TextControl.Editor
        Return CType(ventana.Controls.Find(nombre, True)(0), LiveSwitch.TextControl.Editor)
    End Function

    <Fact>
    Public Sub ElMenuMuestraLaCuentaYAbreSusVentanas()
        Dim principal = Menu(BaseDatosPrueba.NuevaBase())
        Try
            Assert.Equal("50", principal.lblDisponibles.Text)
            Assert.Equal("7", principal.lblEnviados.Text)
            Assert.True(principal.PanelSolver.Visible)
            Assert.Equal("SUITE", principal.lblNomComercialSolver.Text)
            ' Sin acceso completo (su marca está oculta) los botones se ven grises, pero se pueden pulsar.
            Assert.Equal(Drawing.Color.LightGray, principal.btnPlantillas.BackColor)
            Assert.True(principal.btnPlantillas.Enabled)
            Dialogos.Pulsar(principal, "btnPlantillas_Click")
            Dialogos.Pulsar(principal, "btnEstadisticas_Click")
            Dim abiertas = Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType()).ToList()
            Assert.Contains(GetType(frmPlantillas), abiertas)
            Assert.Contains(GetType(EnvioCarta.FrmOpcionesEstadisticas), abiertas)
        Finally
            For Each ventana In Application.OpenForms.Cast(Of Form)().ToList()
                ventana.Close()
            Next
        End Try
    End Sub

    ' El gráfico cuenta por mes las consultas de violacion 'Correos' cuya fecha acaba en año-mes: un mes con una
    ' sola va a la primera serie (Pendiente), uno con otro número a la segunda (Defecto).
    <Fact>
    Public Sub ElGraficoMuestraLasCuentasDeCadaMes()
        Dim conexion = BaseDatosPrueba.NuevaBase()
        Dim anterior = Date.Now.AddMonths(-1)
        Valor(conexion, "INSERT INTO consultas (violacion, fecha) VALUES ('Correos', '1/" & Date.Now.Year & "-" & Date.Now.Month & "'), " &
                        "('Correos', '2/" & anterior.Year & "-" & anterior.Month & "'), ('Correos', '3/" & anterior.Year & "-" & anterior.Month & "')")
        Dim principal = Menu(conexion)
        Try
            Dialogos.Pulsar(principal, "btnGrafico_Click")
            Dim ventana = Application.OpenForms.OfType(Of FrmGrafico)().Single()
            Dim rejilla = Dialogos.Control(Of Control)(ventana, "grafico").Controls.OfType(Of DataGridView)().Single()
            Assert.Equal(12, rejilla.Rows.Count)
            Dim fila = Function(n As Integer) rejilla.Rows(n).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray()
            Assert.Equal({MonthName(anterior.Month, True), "0", "1"}, fila(10))
            Assert.Equal({MonthName(Date.Now.Month, True), "1", "0"}, fila(11))
        Finally
            For Each ventana In Application.OpenForms.Cast(Of Form)().ToList()
                ventana.Close()
            Next
        End Try
    End Sub

    <Fact>
    Public Sub ActualizarTraeLosCreditosDelServicioQueNoEstaPagado()
        Dim servicio = ServicioCreditos.Alojar("http://localhost:25555/")
        Dim conexion = BaseDatosPrueba.NuevaBase()
        Dim principal = Menu(conexion)
        Try
            Using Dialogos.CerrarModales() ' si el servicio no responde, su aviso no detiene la prueba
                Dialogos.Pulsar(principal, "btnActualizar_Click")
                ' Mono deja a veces sin respuesta una petición a un servicio alojado en el mismo proceso (vence su minuto
                ' y avisa): la persona vuelve a pulsar.
                If principal.lblDisponibles.Text <> "0" Then Dialogos.Pulsar(principal, "btnActualizar_Click")
            End Using
            Assert.Equal("0", principal.lblDisponibles.Text)
            Assert.Equal(0L, Valor(conexion, "SELECT CorreosDisponibles FROM Configuracion"))
        Finally
            principal.Close()
            servicio.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LaPlantillaSeGuardaYSeVuelveACargar()
        Dim conexion = BaseDatosPrueba.NuevaBase()
        Dim nombre = "Oferta" & Guid.NewGuid().ToString("N")
        Dim editor As New frmPlantillas(conexion, 800, 600, "D", "P")
        editor.Show()
        editor.txtNomPlantilla.Text = nombre
        Cuadro(editor, "EditorTituloP1").BodyHtml = "<h1>Oferta</h1>"
        Cuadro(editor, "editorCuerpoP1").BodyHtml = "<p>Hola</p>"
        Cuadro(editor, "EditorPieP1").BodyHtml = "<small>Tienda</small>"
        Dialogos.Pulsar(editor, "bt_aceptar_Click")
        Dialogos.Pulsar(editor, "bt_aceptar_Click")
        editor.Close()
        Dim html = Path.Combine(Application.StartupPath, "Html", nombre & ".html")
        Try
            Assert.Equal("<html><body><h1>Oferta</h1><p>Hola</p><small>Tienda</small></body></html>", File.ReadAllText(html))
            Assert.Equal(1L, Valor(conexion, "SELECT COUNT(*) FROM PLANTILLA_HTML WHERE PLANTILLA_DE = 1"))

            Dim modificar As New frmPlantillas(conexion, 800, 600, "D", "P", True, nombre)
            modificar.Show()
            Dialogos.Pulsar(modificar, "btnCargaSi_Click")
            Assert.Equal("<p>Hola</p>", Cuadro(modificar, "editorCuerpoP1").BodyHtml)
            Assert.Equal("<small>Tienda</small>", Cuadro(modificar, "EditorPieP1").BodyHtml)
            modificar.Close()
        Finally
            For Each fichero In Directory.GetFiles(Path.GetDirectoryName(html), nombre & "*")
                File.Delete(fichero)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub LasEstadisticasCuentanLosCorreosDelIntervalo()
        Dim conexion = BaseDatosPrueba.NuevaBase()
        Valor(conexion, "INSERT INTO Mensajes (Destinatario, Fecha, Estado) VALUES ('ana@correo.es', '2026-03-02', '202'), ('luis@correo.es', '2026-03-03', ''), ('eva@correo.es', '2026-05-01', '202')")
        Valor(conexion, "INSERT INTO Notificaciones (ID, disco_num, Disponibles, procesador, Enviados) VALUES (3, 'D', 40, 'P', 9)")
        Dim estadisticas As New FrmEstadisticas(conexion, 800, 600, "D", "P", #3/1/2026#, #3/31/2026#)
        estadisticas.Show()
        Try
            Assert.Equal(2, estadisticas.gridEstadisticas.Rows.Count)
            Assert.Equal("1", estadisticas.lblEnviados.Text)
            Assert.Equal("1", estadisticas.lblRechazados.Text)
            ' La fila de este equipo en Notificaciones se lee (por posición) y sus datos quedan ocultos.
            Assert.Equal("9", estadisticas.Label4.Text)
            Assert.False(estadisticas.lblDisponibles.Visible)
        Finally
            estadisticas.Close()
        End Try
    End Sub
End Class
