' Drives the configuration menu and the windows it opens against a fresh database per test,
' checking what each window shows and what it writes back. The constructor adds the CP parameter
' table with a stored kitchen letter value of 95. Mostrar records every window it shows, so
' Dispose can first close all open forms, then dispose the recorded ones, and only then close the
' connection. Clicks that may raise message boxes run inside a CerrarModales block. The
' security-question steps go through Responder, which enters a fixed year, month, day and surname
' and then confirms.
Imports Configuracion

''' <summary>
''' Los trabajos de 058_Configuracion sobre la base de prueba: el menú frmPrincipal como lo abre el arranque y sus
''' ventanas como las abre el menú. El terminal es el disco "C" y el procesador "P": su tabla de parámetros es CP, con
''' su letra de cocina (sin ella el menú no carga: 999 queda fuera del selector).
''' </summary>
Public Class ConfiguracionPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    ''' <summary>
    ''' Windows created by the tests, all disposed at the end; this includes one obtained from
    ''' Instance that is never shown.
    ''' </summary>
    Private ReadOnly abiertas As New List(Of Form)

    Public Sub New()
        ' The table name joins disk "C" and processor "P". The stored 95 is ten times the shown
        ' size, as the first test checks against 9.5.
        Ejecutar(conexion, "CREATE TABLE CP (IdProyParametros INTEGER PRIMARY KEY, NomParametro TEXT, ValParametro TEXT)")
        Ejecutar(conexion, "INSERT INTO CP (NomParametro, ValParametro) VALUES ('ValorLetraCocina', '95')")
    End Sub

    Private Function Mostrar(Of T As Form)(ventana As T) As T
        abiertas.Add(ventana)
        ventana.Show()
        Return ventana
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a snapshot, because closing a form removes it from OpenForms during the
        ' loop. This also closes windows the menu opened itself, such as the regional settings
        ' window.
        For Each ventana In Application.OpenForms.Cast(Of Form).ToList() : ventana.Close() : Next
        For Each ventana In abiertas : ventana.Dispose() : Next
        conexion.Close()
    End Sub

    <Fact>
    Public Sub ElMenuMuestraLaEmpresaYLaLetraDeCocinaGuardada()
        ' The user row holds letracocina 3, yet the selector is expected to show 95, the CP value.
        Ejecutar(conexion, "INSERT INTO Usuarios (idUsuario, letracocina) VALUES (0, 3)")
        Dim menu = Mostrar(frmPrincipal.Instance(conexion, "C", "P", "Español"))
        ' Expected to show the test database's file name in capitals.
        Assert.Equal("SUITE.MDB", Control(Of Label)(menu, "Label1").Text)
        Assert.Equal(95, Control(Of TrackBar)(menu, "SelectorTamCocina").Value)
        ' FormatNumber ties the expected text to the current culture's decimal separator.
        Assert.Equal(FormatNumber(9.5, 1), Control(Of Label)(menu, "lblTamLetraCocina").Text)
    End Sub

    <Fact>
    Public Sub ElBotonAbreLaConfiguracionRegional()
        Dim menu = Mostrar(New frmPrincipal(conexion, "C", "P", "Español"))
        Control(Of Button)(menu, "btnConfRegional").PerformClick()
        ' Assert.Single also checks that one click opens exactly one regional settings window.
        Assert.Single(Application.OpenForms.OfType(Of ConfiguracionRegional.frmPrincipal))
    End Sub

    <Fact>
    Public Sub AceptarGuardaUnaSolaFilaDeLetraDeCocinaQueElMenuVuelveALeer()
        Dim menu = Mostrar(New frmPrincipal(conexion, "C", "P", "Español"))
        Control(Of Button)(menu, "btnLetraCocina").PerformClick()
        ' Following the 95 to 9.5 scale, 120 is shown as 12.0.
        Control(Of TrackBar)(menu, "SelectorTamCocina").Value = 120
        Using CerrarModales()
            Control(Of Button)(menu, "btnAceptarLetra").PerformClick()
        End Using
        ' Accept must update the existing CP row rather than add a second one. The new menu then
        ' reads 120 back.
        Assert.Equal(1L, Valor(conexion, "SELECT COUNT(*) FROM CP WHERE NomParametro='ValorLetraCocina'"))
        Dim otro = Mostrar(New frmPrincipal(conexion, "C", "P", "Español"))
        Assert.Equal(120, Control(Of TrackBar)(otro, "SelectorTamCocina").Value)
    End Sub

    Private Sub Responder(ventana As Form, apellido As String)
        Control(Of NumericUpDown)(ventana, "numAnyo").Value = 1980
        Control(Of NumericUpDown)(ventana, "numMes").Value = 5
        Control(Of NumericUpDown)(ventana, "numDia").Value = 4
        Control(Of TextBox)(ventana, "txtApellidoMadre").Text = apellido
        Control(Of Button)(ventana, "cmdAceptarFin").PerformClick()
    End Sub

    <Fact>
    Public Sub CambiaLaContraseñaYLaRecuperaConLaPreguntaDeSeguridad()
        ' The current password that the old-password box is compared against.
        Ejecutar(conexion, "INSERT INTO Configuracion (nombre, valor) VALUES ('PWDIR', 'vieja')")
        Using CerrarModales()
            Dim cambio = Mostrar(New frm_CambioPWDireccion(conexion, 1024, 768, "C", "P"))
            Control(Of TextBox)(cambio, "txtPWAnt").Text = "vieja"
            Control(Of TextBox)(cambio, "txtPwNueva").Text = "nueva"
            Control(Of TextBox)(cambio, "txtPwConf").Text = "nueva"
            Control(Of Button)(cambio, "cmdAceptar").PerformClick()
            ' After the password step, the security question must be answered before the new
            ' password is stored.
            Responder(cambio, "Ruiz")
            Assert.Equal("nueva", Valor(conexion, "SELECT valor FROM Configuracion WHERE nombre='PWDIR'"))

            Dim recuerdo = Mostrar(New frm_CambioPWDireccion(conexion, 1024, 768, "C", "P"))
            Control(Of Button)(recuerdo, "cmdRecuerdaPW").PerformClick()
            Responder(recuerdo, "Gil")
            ' A wrong surname shows the error panel instead of the password.
            Assert.True(Control(Of Panel)(recuerdo, "panelError").Visible)
            ' Lower-case "ruiz" still matches the saved "Ruiz", so the answer is compared without
            ' regard to case.
            Responder(recuerdo, "ruiz")
            Assert.Equal("nueva", Control(Of TextBox)(recuerdo, "txtPWRecordatorio").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ElTecladoEscribeEnLaCasillaConFoco()
        Dim cambio = Mostrar(New frm_CambioPWDireccion(conexion, 1024, 768, "C", "P"))
        Control(Of TextBox)(cambio, "txtPwNueva").Focus()
        ' The expected "84.K" shows that, on this window's keypad, bt_ce and Button24 each add a
        ' character rather than erase one.
        For Each tecla In {"bt_8", "bt_4", "bt_ce", "Button24"}
            Control(Of Button)(cambio, tecla).PerformClick()
        Next
        Assert.Equal("84.K", Control(Of TextBox)(cambio, "txtPwNueva").Text)
    End Sub

    <Fact>
    Public Sub ElAvisoDeDatosEnDestinoSoloPideBorrarConContinuar()
        Dim respuestas As New List(Of DialogResult)
        ' The same dialog is shown twice, once per button, with the delete option checked each
        ' time.
        For Each boton In {"cmdSalir", "Button1"}
            Dim pulsar = Sub(ventana As Form)
                             Control(Of RadioButton)(ventana, "optEliminar").Checked = True
                             Control(Of Button)(ventana, boton).PerformClick()
                         End Sub
            ' The dialog is modal, so its clicks must come from the AlAbrirse helper while
            ' ShowDialog blocks the test thread.
            Using aviso As New frmAvisoInfoDestino("prod", "30"), temporizador = AlAbrirse(pulsar, "frmAvisoInfoDestino")
                respuestas.Add(aviso.ShowDialog())
            End Using
        Next
        ' Con "Eliminar" marcado, Cancelar no borra (Cancel) y Continuar pide borrar los datos del destino (Yes).
        Assert.Equal({DialogResult.Cancel, DialogResult.Yes}, respuestas.ToArray())
    End Sub

    <Fact>
    Public Sub AceptarDejaEnElTerminalLosEmpleadosDeLaLista()
        ' The terminal's code is 7, the value given to employees assigned to this terminal.
        Ejecutar(conexion, "CREATE TABLE CPTerminales (Codigo INTEGER); INSERT INTO CPTerminales VALUES (7)")
        Ejecutar(conexion, "INSERT INTO empleados (Codigo, Nombre, Apellidos, CodigoCliente) VALUES (1, 'Ana', 'Gil', 7), (2, 'Luis', 'Mora', 0), (3, 'Eva', 'Sanz', 0)")
        Dim seleccion = Mostrar(New frmSelEmpleados(conexion, "C", "P", "Español"))
        ' Only Ana, already linked to 7, starts in the list. Her item text is the first name, then
        ' "¡", then the surname's first letter.
        Assert.Equal(New Object() {"Ana¡G"}, Control(Of ListBox)(seleccion, "List1").Items.Cast(Of Object).ToArray())
        Dim luis = seleccion.Controls.Find("PanelTactilEmpleados", True)(0)
        ' A depth-first search of the touch panel finds Luis's tile. The test then calls the click
        ' handler directly, passing the tile as sender.
        Dim pendientes As New Stack(Of Control)({luis})
        While pendientes.Count > 0
            Dim control = pendientes.Pop()
            Dim objeto = TryCast(control, PanelTactil2017.ObjetoPanel)
            If objeto IsNot Nothing AndAlso CType(objeto.Valor, frmSelEmpleados.Empleado).codigo = "2" Then seleccion.objPanel_empleados_movil_Click(Nothing, objeto)
            For Each hijo As Control In control.Controls : pendientes.Push(hijo) : Next
        End While
        Control(Of Button)(seleccion, "btnAceptar").PerformClick()
        ' Luis is moved to terminal 7, Ana keeps 7, and Eva, who was never picked, stays at 0.
        Assert.Equal(7L, Valor(conexion, "SELECT CodigoCliente FROM empleados WHERE Codigo=2"))
        Assert.Equal(7L, Valor(conexion, "SELECT CodigoCliente FROM empleados WHERE Codigo=1"))
        Assert.Equal(0L, Valor(conexion, "SELECT CodigoCliente FROM empleados WHERE Codigo=3"))
    End Sub

    <Fact>
    Public Sub LaInstanciaDeLaSeleccionDeEmpleadosEsEsaVentana()
        ' Declared as Object so that IsType checks the runtime type that Instance actually
        ' returns.
        Dim seleccion As Object = frmSelEmpleados.Instance(conexion, "C", "P", "Español")
        abiertas.Add(seleccion)
        Assert.IsType(Of frmSelEmpleados)(seleccion)
    End Sub

    <Fact>
    Public Sub ElAvisoDeSqlServerEscribeLaCadenaYQuitarLaMarcaLaBorra()
        Dim aviso = Mostrar(New frmAvisoBaseDatos(conexion, "C", "P", New UtilidadesNet.RedimensionarNet(conexion, "C", "P"), "Español"))
        ' The connection-string file is expected next to the program.
        Dim cadena = IO.Path.Combine(Application.StartupPath, "sqlserverString.txt")
        Control(Of CheckBox)(aviso, "chkSqlServer").Checked = True
        Control(Of TextBox)(aviso, "txtServidorSqlServer").Text = "servidor1"
        Control(Of Button)(aviso, "cmdAceptarSqlServer").PerformClick()
        ' El catálogo es la base del fichero de la conexión (suite.mdb), no la ruta entera.
        Assert.StartsWith("Server=servidor1;Initial Catalog=SUITE;", IO.File.ReadAllText(cadena))
        Dim otro = Mostrar(New frmAvisoBaseDatos(conexion, "C", "P", New UtilidadesNet.RedimensionarNet(conexion, "C", "P"), "Español"))
        Assert.Equal("servidor1", Control(Of TextBox)(otro, "txtServidorSqlServer").Text)
        ' Unchecking the box alone deletes the file, without pressing accept.
        Control(Of CheckBox)(otro, "chkSqlServer").Checked = False
        Assert.False(IO.File.Exists(cadena))
    End Sub
End Class
