' Tests the employee form end to end on a fresh database seeded by the constructor with employees
' 1 and 2. Each test opens the form through Abrir, picks employee cards with Ficha, then clicks
' buttons or calls the form's own methods and checks both the database and the controls. Dialogs
' the form opens are accepted by the AceptarModales timer, scoped by Using so it stops right after
' the call. Dispose goes through the form's exit handler only when a test opened it.
Imports Empleados

''' <summary>Los trabajos de 054_Empleados.frmPrincipal sobre la base de prueba, abierto como lo abre 058_Configuracion.</summary>
Public Class EmpleadosPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    ''' <summary>
    ''' Stays Nothing until Abrir runs, which is why Dispose checks it.
    ''' </summary>
    Private formulario As frmPrincipal

    Public Sub New()
        ' Employee 2 is a delivery person without time control and employee 1 the reverse. The
        ' selection and edit tests read these flags back.
        Ejecutar(conexion, "INSERT INTO empleados (cod_empleado, nombre_empleado, apellido_empleado, nif, repartidor, control_horario, acceso_total, datadeleted) VALUES " &
                           "(1, 'Ana', 'Gil', '111A', 0, 1, 1, 0), (2, 'Luis', 'Mora', '222B', 1, 0, 1, 0)")
    End Sub

    Private Sub Abrir()
        formulario = frmPrincipal.Instance(conexion, "D", "P", "Spanish")
        formulario.Show()
    End Sub

    ''' <summary>Las fichas del panel táctil, por el nombre que muestran.</summary>
    Private Function Ficha(nombre As String) As PanelTactil2017.ObjetoPanel
        ' Depth-first search with an explicit stack, starting at the form. It returns the first
        ' ObjetoPanel whose label matches, or Nothing when there is none, which is what the
        ' NotNull checks rely on.
        Dim pendientes As New Stack(Of Control)({formulario})
        While pendientes.Count > 0
            Dim control = pendientes.Pop()
            Dim objeto = TryCast(control, PanelTactil2017.ObjetoPanel)
            If objeto IsNot Nothing AndAlso objeto.TextoLabel = nombre Then Return objeto
            For Each hijo As Control In control.Controls : pendientes.Push(hijo) : Next
        End While
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes through the form's own exit handler instead of Close, and only if a test opened
        ' it.
        If formulario IsNot Nothing Then Pulsar(formulario, "bt_salir_Click")
        conexion.Close()
    End Sub

    <Fact>
    Public Sub ListaLosEmpleadosYMuestraElPulsado()
        Abrir()
        Assert.NotNull(Ficha("Ana"))
        ' The click handler is called directly, with the card as sender, to select that employee.
        formulario.objPanel_empleado_Click(Nothing, Ficha("Luis"))
        Assert.Equal("Mora", Control(Of TextBox)(formulario, "txt_apellido").Text)
        Assert.True(Control(Of CheckBox)(formulario, "chek_repartidor").Checked)
        Assert.False(Control(Of CheckBox)(formulario, "chkControlHorario").Checked)
    End Sub

    <Fact>
    Public Sub ModificarYAceptarGuardaLaFicha()
        Abrir()
        formulario.objPanel_empleado_Click(Nothing, Ficha("Luis"))
        ' cmdmodificar unlocks the fields, which the Enabled check confirms before any typing.
        Control(Of Button)(formulario, "cmdmodificar").PerformClick()
        Assert.True(Control(Of TextBox)(formulario, "txt_nombre").Enabled)
        Control(Of TextBox)(formulario, "txt_nombre").Text = "Luisa"
        Control(Of CheckBox)(formulario, "chkControlHorario").Checked = True
        Control(Of Button)(formulario, "bt_aceptar").PerformClick()
        Assert.Equal("Luisa", Valor(conexion, "SELECT nombre_empleado FROM empleados WHERE cod_empleado = 2"))
        Assert.Equal(1L, Valor(conexion, "SELECT control_horario FROM empleados WHERE cod_empleado = 2"))
        ' After the save the card is rebuilt under the new name.
        Assert.NotNull(Ficha("Luisa"))
    End Sub

    ' cmdnuevo y cmdeliminar pasan antes por la licencia (Utilidades1.ComprobarLimiteItems y ObtenerTipoLic), que
    ' lee cadenas ocultas: las pruebas empiezan detrás de esa comprobación.
    <Fact>
    Public Sub NuevoEmpleadoTomaElCodigoSiguiente()
        Abrir()
        ' limpiarcajas and habilitardatos put the form in the state a new record starts from. The
        ' accept handler then inserts with the next code: codes 1 and 2 exist, so Eva gets 3.
        formulario.limpiarcajas()
        formulario.habilitardatos()
        Control(Of TextBox)(formulario, "txt_nombre").Text = "Eva"
        Pulsar(formulario, "Bt_lic_Aceptar_dato_cliente_Click")
        Assert.Equal("Eva", Valor(conexion, "SELECT nombre_empleado FROM empleados WHERE cod_empleado = 3"))
        Assert.NotNull(Ficha("Eva"))
    End Sub

    <Fact>
    Public Sub SinNombreNoSeGuarda()
        Abrir()
        formulario.limpiarcajas()
        ' With an empty name the accept handler inserts nothing, so the count stays at the two
        ' seeded rows.
        Pulsar(formulario, "Bt_lic_Aceptar_dato_cliente_Click")
        Assert.Equal(2L, Valor(conexion, "SELECT COUNT(*) FROM empleados"))
    End Sub

    <Fact>
    Public Sub LaBajaConfirmadaMarcaAlEmpleado()
        Abrir()
        formulario.objPanel_empleado_Click(Nothing, Ficha("Luis"))
        ' The timer accepts the confirmation question. The deletion only marks the row, so
        ' employee 2 is still found with datadeleted = 1.
        Using AceptarModales()
            formulario.EliminarEmpleado()
        End Using
        Assert.Equal(2L, Valor(conexion, "SELECT cod_empleado FROM empleados WHERE datadeleted = 1"))
    End Sub

    ''' <summary>Cada ventana modal que aparece (la pregunta, el diálogo de color) se acepta con OK.</summary>
    Private Shared Function AceptarModales() As Timer
        ' Every 300 ms each modal form gets DialogResult OK, which closes it. The timer keeps
        ' firing until disposed, so a second dialog in the same call is accepted too. Ticks arrive
        ' because the modal loop pumps messages.
        Dim temporizador As New Timer With {.Interval = 300}
        AddHandler temporizador.Tick, Sub()
                                          For Each v In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                              v.DialogResult = DialogResult.OK
                                          Next
                                      End Sub
        temporizador.Start()
        Return temporizador
    End Function

    <Fact>
    Public Sub ElColorElegidoSeGuarda()
        Abrir()
        formulario.objPanel_empleado_Click(Nothing, Ficha("Luis"))
        Control(Of Button)(formulario, "cmdmodificar").PerformClick()
        ' El diálogo de color se acepta con el color que trae (negro).
        Using AceptarModales()
            Control(Of Button)(formulario, "bt_color_empleado").PerformClick()
        End Using
        Control(Of Button)(formulario, "bt_aceptar").PerformClick()
        ' The colour is stored as its ARGB integer and comes back as a Long, hence the conversion
        ' of Color.Black.ToArgb.
        Assert.Equal(CLng(Color.Black.ToArgb), Valor(conexion, "SELECT color_boton_fondo FROM empleados WHERE cod_empleado = 2"))
    End Sub

    <Fact>
    Public Sub CancelarDescartaLosCambios()
        Abrir()
        formulario.objPanel_empleado_Click(Nothing, Ficha("Luis"))
        Control(Of Button)(formulario, "cmdmodificar").PerformClick()
        Control(Of TextBox)(formulario, "txt_nombre").Text = "Otro"
        Control(Of Button)(formulario, "bt_cancelar").PerformClick()
        ' Cancel leaves the row untouched, so the database still has the old name.
        Assert.Equal("Luis", Valor(conexion, "SELECT nombre_empleado FROM empleados WHERE cod_empleado = 2"))
        ' Vuelve a la pantalla inicial: la ficha del empleado 1, bloqueada.
        Assert.Equal("Ana", Control(Of TextBox)(formulario, "txt_nombre").Text)
        Assert.False(Control(Of TextBox)(formulario, "txt_nombre").Enabled)
    End Sub
    ' Con 20 empleados, en una pantalla guardada mayor que la ventana, el panel táctil pasa páginas de 2x2: cada
    ' página se ve con sus cuatro fichas enteras y la flecha derecha, a la vista, trae la siguiente.
    <Fact>
    Public Sub ConVeinteEmpleadosLasFlechasPasanPaginasEnteras()
        ' Codes 3 to 20 get names E03 to E20 in two-digit form, giving 20 employees in all.
        For i = 3 To 20
            Ejecutar(conexion, "INSERT INTO empleados (cod_empleado, nombre_empleado, repartidor, control_horario, acceso_total, datadeleted) VALUES (" & i & ", 'E" & i.ToString("00") & "', 0, 0, 1, 0)")
        Next
        ' A saved screen of 1280x1000, larger than the window, is what makes the panel lay its
        ' cards out in 2x2 pages.
        Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('DP', 1280, 1000)")
        Abrir()
        Dim tactil = Control(Of Control)(formulario, "PanelTactil_empleados")
        ' Asserts that the control's screen rectangle lies wholly inside the touch panel's client
        ' area, with the control's name as the failure message.
        Dim aLaVista = Sub(c As Control) Assert.True(tactil.RectangleToScreen(tactil.ClientRectangle).Contains(c.RectangleToScreen(c.ClientRectangle)), c.Name)
        ' The current page is whichever of Panel_1 to Panel_3 is visible with Left at 0, and
        ' Nothing while none is.
        Dim pagina = Function() {"Panel_1", "Panel_2", "Panel_3"}.Select(Function(n) Control(Of Control)(formulario, n)).FirstOrDefault(Function(p) p.Visible AndAlso p.Left = 0)
        Dim primera = pagina()
        Assert.Equal(4, primera.Controls.Count)
        For Each ficha As Control In primera.Controls : aLaVista(ficha) : Next
        aLaVista(Control(Of Button)(formulario, "cmd_Der"))
        Control(Of Button)(formulario, "cmd_Der").PerformClick()
        ' Pumps messages with 5 ms sleeps for up to 10 seconds, until a page other than the first
        ' sits at Left 0.
        Dim limite = Now.AddSeconds(10)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop Until (pagina() IsNot Nothing AndAlso pagina() IsNot primera) OrElse Now > limite
        Assert.Equal("E06", CType(pagina().Controls(0), PanelTactil2017.ObjetoPanel).TextoLabel)
    End Sub
End Class
