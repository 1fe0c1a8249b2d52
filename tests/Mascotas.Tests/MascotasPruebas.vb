''' <summary>Los trabajos de 010_Mascotas.frm_Principal sobre la base de prueba, como la abre el arranque.</summary>
Public Class MascotasPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly formulario As Mascotas.frm_Principal

    Public Sub New()
        ' The disco value 'C1' joins the "C" and "1" that are passed to Redimensionar and to the
        ' form, so both read this 800×600 row, and the resize test reads its ancho back.
        Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('C1', 800, 600)")
        formulario = Mascotas.frm_Principal.Instance(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "ENG")
        formulario.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is closed before the connection it was opened with.
        formulario.Close()
        conexion.Close()
    End Sub

    ''' <summary>
    ''' Fills a new record with every field that the two save tests check, including a breed, so
    ''' that cmdAceptar can save it.
    ''' </summary>
    Private Sub NuevaMascota(codigo As String, nombre As String)
        Control(Of Button)(formulario, "cmdNuevo").PerformClick()
        Control(Of TextBox)(formulario, "txtcodigo").Text = codigo
        Control(Of TextBox)(formulario, "txtnombre").Text = nombre
        Control(Of TextBox)(formulario, "cbEspecie").Text = "Perro"
        Control(Of ComboBox)(formulario, "cbRaza").Text = "Galgo"
        ' CerrarModales dismisses any modal box that cmdAceptar shows, so PerformClick returns
        ' instead of blocking the test.
        Using CerrarModales()
            Control(Of Button)(formulario, "cmdAceptar").PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub AceptarUnaNuevaLaDaDeAltaYUnCodigoUsadoNo()
        NuevaMascota("7", "Tobi")
        Assert.Equal("Tobi", Valor(conexion, "SELECT obnenor_nombreAnimal FROM Mascotas WHERE obnenor_animal_id = 7"))
        ' fm_boton is hidden after a successful save, whereas the failed save in SinRazaNoSeGraba
        ' leaves it visible.
        Assert.False(Control(Of Panel)(formulario, "fm_boton").Visible)
        ' Reusing code 7 must not add a second row, so the count stays at 1.
        NuevaMascota("7", "Otro")
        Assert.Equal(1L, CLng(Valor(conexion, "SELECT COUNT(*) FROM Mascotas")))
    End Sub

    <Fact>
    Public Sub SinRazaNoSeGraba()
        Control(Of Button)(formulario, "cmdNuevo").PerformClick()
        Control(Of TextBox)(formulario, "txtcodigo").Text = "8"
        Control(Of TextBox)(formulario, "txtnombre").Text = "Luna"
        Control(Of TextBox)(formulario, "cbEspecie").Text = "Gato"
        Using CerrarModales()
            Control(Of Button)(formulario, "cmdAceptar").PerformClick()
        End Using
        Assert.Equal(0L, CLng(Valor(conexion, "SELECT COUNT(*) FROM Mascotas")))
        Assert.True(Control(Of Panel)(formulario, "fm_boton").Visible)
    End Sub

    <Fact>
    Public Sub AlTerminarDeArrastrarEscalaLosControles()
        Dim salir = Control(Of Button)(formulario, "cmd_Salir")
        Dim izquierda = salir.Left
        ' The protected OnResizeBegin and OnResizeEnd are called by reflection because setting
        ' Width from code does not raise the begin and end of a drag.
        Dim evento = Function(nombre As String) GetType(Form).GetMethod(nombre, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(formulario, {EventArgs.Empty})
        evento("OnResizeBegin")
        formulario.Width = 1000
        evento("OnResizeEnd")
        Assert.Equal(1000, formulario.Width)
        ' Going from 800 to 1000 wide is a factor of 1.25, so a button at Left 100 must move to
        ' 125.
        Assert.Equal(CInt(izquierda * 1.25), salir.Left)
        ' The new width is also stored in the Pantallas row for 'C1'.
        Assert.Equal(1000L, CLng(Valor(conexion, "SELECT ancho FROM Pantallas WHERE disco = 'C1'")))
    End Sub

    <Fact>
    Public Sub NuevoVaciaLaFichaEntera()
        NuevaMascota("7", "Tobi")
        Control(Of ComboBox)(formulario, "cbSexo").Text = "Macho"
        Control(Of DateTimePicker)(formulario, "dpNacimiento").Value = New Date(2020, 5, 1)
        Control(Of TextBox)(formulario, "txtCliente_Nombre").Text = "Ana"
        Control(Of Button)(formulario, "cmdNuevo").PerformClick()
        Assert.Equal("", Control(Of ComboBox)(formulario, "cbRaza").Text)
        Assert.Equal("", Control(Of ComboBox)(formulario, "cbSexo").Text)
        ' After cmdNuevo, the birth date resets to today rather than to an empty value.
        Assert.Equal(Date.Today, Control(Of DateTimePicker)(formulario, "dpNacimiento").Value)
        Assert.Equal("", Control(Of TextBox)(formulario, "txtCliente_Nombre").Text)
    End Sub

    <Fact>
    Public Sub HistoricoAbreLaHistoriaClinicaDeLaMascota()
        NuevaMascota("7", "Tobi")
        Control(Of Button)(formulario, "cmdHistorico").PerformClick()
        Dim historia = Application.OpenForms.OfType(Of HistorialClinico.frmPrincipal).Single()
        ' The private _patientId is read by reflection and must hold the code 7 as a Long.
        Assert.Equal(7L, historia.GetType().GetField("_patientId", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(historia))
        historia.Close()
    End Sub

End Class
