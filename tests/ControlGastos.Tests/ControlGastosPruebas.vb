''' <summary>
''' 062_ControlGastos.frmPrincipal como lo abre el arranque (Inicio.exe ControlGastos): sin argumentos, sobre su propia
''' base GastosCasa.mdb junto al programa (en la carpeta de datos), creada desde el esquema. La carga de la rejilla
''' y la elección de credenciales leen cadenas ocultas de MessageCatalog y no se prueban.
''' </summary>
Public Class ControlGastosPruebas
    Implements IDisposable

    Private ReadOnly gastos As OleDbConnection
    Private ReadOnly formulario As frmPrincipal

    Public Sub New()
        NuevaBase().Close()
        gastos = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\GastosCasa.mdb")
        gastos.Open()
        Ejecutar(gastos, Esquema())
        Ejecutar(gastos, "INSERT INTO categoria (cod_categoria, descripcion) VALUES (3, 'Luz')")
        Ejecutar(gastos, "INSERT INTO datos_mensuales (cod_categoria, importe, mes) VALUES (3, 45.5, '2026-03-01')")
        formulario = New frmPrincipal()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        formulario.con.Close()
        formulario.Dispose()
        gastos.Close()
    End Sub

    <Fact>
    Public Sub AbreSuBaseYPoneLosMesesDesdeElAnterior()
        Assert.Equal(ConnectionState.Open, formulario.con.State)
        Assert.EndsWith("GastosCasa.mdb", formulario.con.DataSource)
        Dim columna = Function(nombre As String) CType(GetType(frmPrincipal).GetProperty(nombre, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(formulario), DataGridViewColumn)
        Dim meses = {"ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO", "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"}
        Assert.Equal(meses(Now.AddMonths(-1).Month - 1), columna("colGastoMes01").HeaderText)
        Assert.Equal(meses(Now.AddMonths(10).Month - 1), columna("colTotalMes12").HeaderText)
    End Sub

    <Fact>
    Public Sub DescripcionEImporteDeUnaCategoria()
        Dim mes As Integer = 0
        Assert.Equal("Luz", formulario.ObtenerDescripcion(3))
        Assert.Equal(45.5, formulario.ObtenerImporte(3, mes))
        Assert.Equal(3, mes)
        Assert.Equal("", formulario.ObtenerDescripcion(9))
        Assert.Equal(0.0, formulario.ObtenerImporte(9, mes))
    End Sub

End Class
