''' <summary>
''' 024_Zonas.frmPrincipal sobre la base de prueba, abierto como lo abre 014_Mantenimiento. Solo el tamaño, los colores
''' y el idioma al construir la ventana no dependen de las cadenas ocultas de Lookup.StringPool; lo demás sí.
''' </summary>
Public Class ZonasPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private formulario As frmPrincipal

    Public Sub New()
        Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('C1', 600, 400)")
        Ejecutar(conexion, "INSERT INTO Idiomas (Español, Valor) VALUES ('Nombre', 'Name')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If formulario IsNot Nothing Then Pulsar(formulario, "ExitForm")
        conexion.Close()
    End Sub

    <Fact>
    Public Sub DesdeMantenimientoTomaTamañoColoresEIdiomaDelEquipo()
        Ejecutar(conexion, "INSERT INTO Tconfig (id_config, Color_Resalto, Color_FondoBoton) VALUES (1, '10_20_30', '40_50_60')")
        Dim bd As New Utilidades.ConexionBD.ConexionBD(conexion)
        formulario = frmPrincipal.Instance(bd, New Utilidades.Utilidades1(bd, "C", "1", "", ""))
        Assert.Equal(New Size(600, 400), formulario.Size)
        Assert.Equal(Color.FromArgb(10, 20, 30), formulario.color_resalto)
        Assert.Equal(Color.FromArgb(40, 50, 60), formulario.color_boton)
        Assert.Equal("Name", Control(Of Label)(formulario, "lb_nombre").Text)
    End Sub

    <Fact>
    Public Sub EnCastellanoNoTraduce()
        formulario = frmPrincipal.Instance(conexion, "C", "1", "CAS")
        Assert.Equal("Nombre", Control(Of Label)(formulario, "lb_nombre").Text)
    End Sub

End Class
