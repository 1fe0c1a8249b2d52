''' <summary>
''' 022_CrearSalones.frmNuevoSalon sobre la base de prueba, abierto como lo abre el menú de ajustes (058): Instance con
''' la conexión, salones (no barras).
''' </summary>
Public Class CrearSalonesPruebas
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own new database and the window built on it.
    ''' </summary>
    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private formulario As frmNuevoSalon

    Public Sub New()
        ' Terraza has order 2 and two tables, and Comedor has order 1. Barra is marked tipoSalon
        ' True, so it must not appear as a tile.
        Ejecutar(conexion, "INSERT INTO sala (codigo, descripcion, orden, nromesas, recargo, activo, tipoSalon) VALUES (1, 'Terraza', 2, 2, 10, True, False)")
        Ejecutar(conexion, "INSERT INTO sala (codigo, descripcion, orden, nromesas, recargo, activo, tipoSalon) VALUES (2, 'Comedor', 1, 0, 0, True, False)")
        Ejecutar(conexion, "INSERT INTO sala (codigo, descripcion, orden, nromesas, recargo, activo, tipoSalon) VALUES (3, 'Barra', 1, 0, 0, True, True)")
        Ejecutar(conexion, "INSERT INTO mesa (codigo, numero, idSalon) VALUES (1, 1, 1)")
        Ejecutar(conexion, "INSERT INTO mesa (codigo, numero, idSalon) VALUES (2, 2, 1)")
        ' The final False asks for halls rather than bars.
        formulario = frmNuevoSalon.Instance(conexion, "C", "1", "CAS", False)
        formulario.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Pulsar(formulario, "bt_salir_Click")
        conexion.Close()
    End Sub

    Private Function Mosaicos() As List(Of PanelTactil2017.ObjetoPanel)
        Dim lista As New List(Of PanelTactil2017.ObjetoPanel)
        ' Search from the touch panel: tiles are collected without looking inside them, and every
        ' other control is pushed so its children get searched.
        Dim pendientes As New Stack(Of Control)({Control(Of Control)(formulario, "PanelTactilSalones")})
        While pendientes.Count > 0
            For Each hijo As Control In pendientes.Pop().Controls
                If TypeOf hijo Is PanelTactil2017.ObjetoPanel Then lista.Add(hijo) Else pendientes.Push(hijo)
            Next
        End While
        ' Sorted by each tile's position within its parent. The first test sorts the texts again,
        ' so it does not depend on this order.
        Return lista.OrderBy(Function(o) o.Parent.Controls.GetChildIndex(o)).ToList()
    End Function

    <Fact>
    Public Sub MuestraLosSalonesPorOrdenSinLasBarrasYElPrimero()
        Assert.Equal({"Comedor", "Terraza"}, Mosaicos().Select(Function(o) o.TextoLabel).OrderBy(Function(t) t))
        ' Comedor, with order 1, is the hall shown when the window opens.
        Assert.Equal("Comedor", Control(Of TextBox)(formulario, "txt_nombre").Text)
    End Sub

    <Fact>
    Public Sub AlPulsarUnSalonMuestraSusDatos()
        Dim terraza = Mosaicos().First(Function(o) o.TextoLabel = "Terraza")
        Control(Of Button)(terraza, "cmdBoton").PerformClick()
        Assert.Equal("Terraza", Control(Of TextBox)(formulario, "txt_nombre").Text)
        Assert.Equal(2D, Control(Of NumericUpDown)(formulario, "selNroMesas").Value)
        Assert.Equal(10D, Control(Of NumericUpDown)(formulario, "selRecargo").Value)
    End Sub

    <Fact>
    Public Sub UnSalonNuevoSeGrabaConSusMesas()
        Control(Of Button)(formulario, "bt_nuevo").PerformClick()
        Assert.True(Control(Of TextBox)(formulario, "txt_nombre").Enabled)
        Control(Of TextBox)(formulario, "txt_nombre").Text = "Patio"
        Control(Of NumericUpDown)(formulario, "selNroMesas").Value = 3
        Control(Of Button)(formulario, "bt_aceptar").PerformClick()
        ' The new hall takes code 4, the next after the existing codes 1 to 3.
        Assert.Equal(4L, Valor(conexion, "SELECT codigo FROM sala WHERE descripcion = 'Patio' AND nromesas = 3 AND tipoSalon = False"))
        ' The three new tables are numbered 3, 4 and 5. Numbering continues after the existing
        ' tables 1 and 2 instead of starting again at 1.
        Assert.Equal("3,4,5", Valor(conexion, "SELECT group_concat(numero) FROM (SELECT numero FROM mesa WHERE idSalon = 4 ORDER BY numero)"))
        Assert.False(Control(Of TextBox)(formulario, "txt_nombre").Enabled)
    End Sub

    <Fact>
    Public Sub AlModificarConMenosMesasQuitaLasDeMas()
        Control(Of Button)(Mosaicos().First(Function(o) o.TextoLabel = "Terraza"), "cmdBoton").PerformClick()
        Control(Of Button)(formulario, "bt_modificar").PerformClick()
        Control(Of NumericUpDown)(formulario, "selNroMesas").Value = 1
        Control(Of Button)(formulario, "bt_aceptar").PerformClick()
        ' The only table left has code 2, so cutting Terraza to one table removes the table with
        ' code 1.
        Assert.Equal(2L, Valor(conexion, "SELECT codigo FROM mesa WHERE idSalon = 1"))
        Assert.Equal(1L, Valor(conexion, "SELECT nromesas FROM sala WHERE codigo = 1"))
    End Sub

    <Fact>
    Public Sub SinNombreNoSeGraba()
        Control(Of Button)(formulario, "bt_nuevo").PerformClick()
        Using CerrarModales()
            Control(Of Button)(formulario, "bt_aceptar").PerformClick()
        End Using
        ' Still 3 rows: a hall without a name is not saved.
        Assert.Equal(3L, Valor(conexion, "SELECT count(*) FROM sala"))
    End Sub

    <Fact>
    Public Sub EliminarQuitaElSalonYSusMesas()
        Control(Of Button)(Mosaicos().First(Function(o) o.TextoLabel = "Terraza"), "cmdBoton").PerformClick()
        ' Delete is clicked inside AceptarModales. The hall, both its tables and its tile are then
        ' expected to be gone.
        Using AceptarModales()
            Control(Of Button)(formulario, "bt_eliminar").PerformClick()
        End Using
        Assert.Equal(0L, Valor(conexion, "SELECT count(*) FROM sala WHERE codigo = 1"))
        ' Counts every table, which is 0 because both tables belonged to Terraza.
        Assert.Equal(0L, Valor(conexion, "SELECT count(*) FROM mesa"))
        Assert.Equal({"Comedor"}, Mosaicos().Select(Function(o) o.TextoLabel))
    End Sub

    <Fact>
    Public Sub ElColorElegidoSeGuarda()
        Control(Of Button)(formulario, "bt_modificar").PerformClick()
        Using AceptarModales()
            ' Color is chosen inside AceptarModales, then saved for Comedor, code 2, the hall
            ' shown at start. The stored value must be black's ARGB.
            Control(Of Button)(formulario, "btnColor").PerformClick()
        End Using
        Control(Of Button)(formulario, "bt_aceptar").PerformClick()
        Assert.Equal(CLng(Color.Black.ToArgb), Valor(conexion, "SELECT color FROM sala WHERE codigo = 2"))
    End Sub

    <Fact>
    Public Sub ElTecladoEscribeEnLaCajaConElFoco()
        Control(Of Button)(formulario, "bt_nuevo").PerformClick()
        Dim nombre = Control(Of TextBox)(formulario, "txt_nombre")
        ' The private focus handler is invoked through reflection, which makes the name box the
        ' keypad's target.
        formulario.GetType().GetMethod("TextBox_GotFocus", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(formulario, {nombre, EventArgs.Empty})
        Control(Of Button)(formulario, "Button32").PerformClick()
        Control(Of Button)(formulario, "bt_1").PerformClick()
        ' The expected "Q6" is the combined output of Button32 followed by bt_1.
        Assert.Equal("Q6", nombre.Text)
    End Sub

End Class
