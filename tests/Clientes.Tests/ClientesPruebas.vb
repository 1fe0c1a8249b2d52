''' <summary>
''' La ficha de clientes abierta como la abre Mantenimiento (frmClientes.Instance), sobre una base nueva con dos clientes.
''' </summary>
Public Class ClientesPruebas
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new instance, so each test has its own database.
    ''' </summary>
    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly frm As Clientes.frmClientes

    Public Sub New()
        ' Both customers have phones starting with 600, and codes 1 and 2 make 3 the expected code
        ' for the next one added.
        Ejecutar(conexion, "INSERT INTO Clientes (CODIGO, nombre, apellidos, telefono) VALUES (1, 'Ana', 'Ruiz', '600111222');
            INSERT INTO Clientes (CODIGO, nombre, apellidos, telefono) VALUES (2, 'Luis', 'Gómez', '600333444')")
        ' The form is obtained through Instance and shown before any test runs, so its grid and
        ' controls are already loaded.
        frm = Clientes.frmClientes.Instance(New ConexionBD.ConexionBD(conexion), New Utilidades1(conexion, "DISCO", "PROC", "", Application.StartupPath), Nothing, False, 0, "")
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Close()
        conexion.Close()
    End Sub

    ''' <summary>Los manejadores son de frmPrincipal, la clase base de frmClientes.</summary>
    Private Sub Pulsar(manejador As String, Optional argumentos As EventArgs = Nothing)
        ' The lookup uses frmPrincipal because the handlers are declared there, and NonPublic only
        ' finds methods declared on the type searched; when no arguments are given,
        ' EventArgs.Empty is passed.
        GetType(Clientes.frmPrincipal).GetMethod(manejador, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, {frm, If(argumentos, EventArgs.Empty)})
    End Sub

    <Fact>
    Public Sub AltaModificacionYBusqueda()
        Pulsar("cmdnuevo_Click")
        Control(Of TextBox)(frm, "txt_nombre").Text = "Marta"
        Control(Of TextBox)(frm, "txt_apellidos").Text = "Gil"
        Control(Of TextBox)(frm, "txt_descuento").Text = "5"
        Pulsar("bt_aceptar_Click")
        ' The new customer must get code 3 with the typed discount, and the grid must show three
        ' rows.
        Assert.Equal(3L, Valor(conexion, "SELECT CODIGO FROM Clientes WHERE nombre = 'Marta' AND apellidos = 'Gil' AND descuento = 5"))
        Assert.Equal(3, Control(Of DataGridView)(frm, "grid_Clientes").Rows.Count)

        ' Modify works on the customer just saved, so the new phone is checked on code 3.
        Pulsar("cmdmodificar_Click")
        Control(Of TextBox)(frm, "txt_telefono").Text = "699000000"
        Pulsar("bt_aceptar_Click")
        Assert.Equal("699000000", Valor(conexion, "SELECT telefono FROM Clientes WHERE CODIGO = 3"))

        ' Searching by the phone prefix 600 returns Ana then Luis, but not Marta (699…);
        ' double-clicking row 1 loads Luis's surname.
        Control(Of TextBox)(frm, "txt_telefono1").Text = "600"
        Pulsar("bt_buscar_Click")
        Dim resultado = Control(Of DataGridView)(frm, "grid_resultado")
        Assert.Equal({"Ana", "Luis"}, resultado.Rows.Cast(Of DataGridViewRow).Select(Function(f) CStr(f.Cells(0).Value)))
        Pulsar("grid_resultado_CellDoubleClick", New DataGridViewCellEventArgs(0, 1))
        Assert.Equal("Gómez", Control(Of TextBox)(frm, "txt_apellidos").Text)
    End Sub

    <Fact>
    Public Sub SinNombreNoSeGraba()
        ' With no name, accepting saves nothing: the count stays 2 and the accept button stays
        ' enabled.
        Using CerrarModales()
            Pulsar("cmdnuevo_Click")
            Control(Of TextBox)(frm, "txt_apellidos").Text = "Gil"
            Pulsar("bt_aceptar_Click")
        End Using
        Assert.Equal(2L, Valor(conexion, "SELECT COUNT(*) FROM Clientes"))
        Assert.True(Control(Of Button)(frm, "bt_aceptar").Enabled)
    End Sub

    ''' <summary>El historial de compras (frmHistorial, como lo abren los cobros de 038 y 061): las ventas del cliente, la
    ''' más reciente primero, sin las de otro cliente; Volver lo cierra.</summary>
    <Fact>
    Public Sub ElHistorialMuestraLasVentasDelClienteDeLaMasReciente()
        Ejecutar(conexion, "INSERT INTO Ventas (codigoVenta, codigoCliente, fechaVenta) VALUES (5, 1, '2024-01-10 00:00:00');
            INSERT INTO Ventas (codigoVenta, codigoCliente, fechaVenta) VALUES (6, 1, '2024-03-02 00:00:00');
            INSERT INTO Ventas (codigoVenta, codigoCliente, fechaVenta) VALUES (9, 2, '2024-04-01 00:00:00')")
        ' Only customer 1's sales are shown, newest first, and sale 9 (customer 2) is left out;
        ' Single also checks there is exactly one grid and one button.
        Using historial As New Clientes.frmHistorial(conexion, "DISCO", "PROC", Nothing, New Drawing.Point(0, 0), New Drawing.Size(400, 300), 0, 1, "Ana Ruiz")
            historial.Show()
            Dim filas = historial.Controls.OfType(Of DataGridView)().Single().Rows.Cast(Of DataGridViewRow)
            ' Dates are formatted with a fixed pattern, so the comparison does not depend on the
            ' machine's culture.
            Assert.Equal({"6 02/03/2024", "5 10/01/2024"}, filas.Select(Function(f) f.Cells(0).Value.ToString() & " " & CDate(f.Cells(1).Value).ToString("dd/MM/yyyy")))
            historial.Controls.OfType(Of Button)().Single().PerformClick()
            Assert.False(historial.Visible)
        End Using
    End Sub
End Class
