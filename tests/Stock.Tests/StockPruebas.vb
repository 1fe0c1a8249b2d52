' Runs the Stock forms (main menu, movements window, report window) against a fresh database. The
' constructor fills the shared AppState with this test's connection, resizer and theme before any
' form is built. Dispose closes every open form, then the connection. VentanaModal lets a test
' trigger an action that shows a modal dialog: a timer closes the dialog and hands it back, so the
' action can return. Because AppState is shared across tests, a test that changes one of its
' fields puts it back in Finally.
Imports Stock

''' <summary>009 sobre una base nueva, con el estado compartido (AppState) como lo llena el arranque.</summary>
Public Class StockPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    Public Sub New()
        AppState.Connection = conexion
        AppState.Redimensionar = New Utilidades.Redimensionar(conexion, "", "")
        AppState.ProgramName = conexion : AppState.ConfigName = AppState.Redimensionar
        AppState.ServerName = "" : AppState.DatabaseName = "" : AppState.ConfigKey = ""
        AppState.Theme = New Utilidades.Colorear(conexion, "", "", "Stock")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the list first, since closing a form removes it from Application.OpenForms
        ' during the loop.
        For Each ventana As Form In Application.OpenForms.Cast(Of Form).ToList()
            ventana.Close()
        Next
        conexion.Close()
    End Sub

    ''' <summary>Hace la acción y devuelve la ventana modal que abre (cerrada ya).</summary>
    Private Function VentanaModal(accion As Action) As Form
        Dim modal As Form = Nothing
        ' A Windows Forms timer ticks on the UI thread, so it fires while the action's modal loop
        ' is running, and closing the dialog lets that call return. If no modal window opens,
        ' Nothing is returned. If several open, the last one closed is returned.
        Dim temporizador As New Timer With {.Interval = 200}
        AddHandler temporizador.Tick,
            Sub()
                For Each ventana As Form In Application.OpenForms.Cast(Of Form).Where(Function(v) v.Modal).ToList()
                    modal = ventana : ventana.Close()
                Next
            End Sub
        temporizador.Start()
        accion()
        temporizador.Stop()
        Return modal
    End Function

    <Fact>
    Public Sub MenuSinLicenciaAvisaDelModuloCaducadoYSeCierraSinAbrirLosMovimientos()
        Dim menu As New frmPrincipalTPV()
        menu.Show()
        Assert.IsType(Of Avisos.frmModCaducado)(VentanaModal(Sub() Pulsar(menu, "OpenMovements")))
        Assert.True(menu.IsDisposed)
        Assert.Empty(Application.OpenForms.OfType(Of frmMovimientos))
    End Sub

    <Fact>
    Public Sub MovimientosDeConsumoInternoEsUnaSolaVentanaHastaCerrarse()
        Dim movimientos = frmMovimientos.Instance(True, "Consumo interno")
        movimientos.Show()
        Assert.Equal("Consumo interno", Control(Of Label)(movimientos, "ProductLabel").Text)
        ' While the window is open, Instance returns it again and ignores the new arguments. After
        ' Close it builds a new one.
        Assert.Same(movimientos, frmMovimientos.Instance(False, "Otro"))
        movimientos.Close()
        Assert.NotSame(movimientos, frmMovimientos.Instance(False, "Otro"))
    End Sub

    <Fact>
    Public Sub BuscarPorNombreEnLosMovimientosMuestraLaVentaEncontrada()
        Ejecutar(conexion, "INSERT INTO sales_mobile (cod_sale_mobile, order_status_ref, first_name) VALUES (7, 'Finalizado', 'Ana')")
        Dim movimientos = frmMovimientos.Instance(True, "Consumo interno")
        movimientos.Show()
        Control(Of TextBox)(movimientos, "SearchTextBox2").Text = "Ana"
        Assert.Equal("7", Control(Of Label)(movimientos, "InfoLabel").Text)
    End Sub

    ' Para los clientes de ventas pendientes la búsqueda por nombre mira las ventas Pendiente.
    <Fact>
    Public Sub BuscarPorNombreConLasVentasPendientesMuestraLaEncontrada()
        Ejecutar(conexion, "INSERT INTO sales_mobile (cod_sale_mobile, order_status_ref, first_name) VALUES (8, 'Pendiente', 'Ana')")
        AppState.NombreCliente = "Singer"
        Try
            Dim movimientos = frmMovimientos.Instance(True, "Consumo interno")
            movimientos.Show()
            Control(Of TextBox)(movimientos, "SearchTextBox2").Text = "Ana"
            Assert.Equal("8", Control(Of Label)(movimientos, "InfoLabel").Text)
        Finally
            ' AppState is shared, so the customer name goes back to empty for the tests that run
            ' after this one.
            AppState.NombreCliente = ""
        End Try
    End Sub

    <Fact>
    Public Sub InformeMuestraLasFilasDeInformes()
        Ejecutar(conexion, "INSERT INTO Informes (Descripcion, Valor) VALUES ('Entradas', 12)")
        Dim informe As New frmGrafico()
        informe.Show()
        ' Single fails the test if ReportViewer1 holds no grid or more than one.
        Dim filas = Control(Of Control)(informe, "ReportViewer1").Controls.OfType(Of DataGridView).Single().Rows
        Assert.Equal("Entradas", filas(0).Cells("Descripcion").Value)
    End Sub
End Class
