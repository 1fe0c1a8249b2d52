''' <summary>Las comandas de 005 (ProcesarComanda) sobre la base de prueba.</summary>
Public Class ComandasPruebas
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own fresh database and
    ''' data folder; Dispose closes that connection.
    ''' </summary>
    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    Public Sub Dispose() Implements IDisposable.Dispose
        conexion.Close()
    End Sub

    <Fact>
    Public Sub SinImpresoraYConVisorLaComandaVaAlVisorDeCocina()
        Ejecutar(conexion, "INSERT INTO terminales (disco, Caracteres, Codigo, Impresora) VALUES ('DP', '42', 'T1', NULL)")
        Ejecutar(conexion, "INSERT INTO OPCIONES_VISOR (terminal) VALUES ('T1')")
        ' Order 7 has one line still to send (CAFE, 2 ordered, 0 sent) and one already fully sent
        ' (TOSTADA, 1 of 1). Order 8 also has a pending line, but it belongs to another order.
        Ejecutar(conexion, "INSERT INTO pedidos (numpedido, codzona, codarticulo, cantidad, cantenviada, enviada) VALUES (7, 5, 'CAFE', 2, 0, NULL), (7, 5, 'TOSTADA', 1, 1, 1), (8, 5, 'ZUMO', 1, 0, NULL)")
        Dim comanda As New ConexionAndroid.ProcesarComanda(New UtilidadesNet.ConexionNet(conexion), "D", "P")

        comanda.ImprimirPedido("7", "2", "3", "Mesa 3", "Salón", "Ana")

        Assert.Equal("orden recibida", Valor(conexion, "SELECT nomzona FROM envios_cocina WHERE idventa=7 AND id=2"))
        Assert.Equal("CAFE", Valor(conexion, "SELECT codigo FROM lineas_envios_cocina WHERE idenvio=2 AND unidades=2"))
        ' A count of 1 means only CAFE reached the kitchen. TOSTADA had nothing left to send, and
        ' order 8 was not part of the call. The next two checks show order 7 marked fully sent
        ' while order 8's line stays pending.
        Assert.Equal(1L, Valor(conexion, "SELECT COUNT(*) FROM lineas_envios_cocina"))
        Assert.Equal(0L, Valor(conexion, "SELECT COUNT(*) FROM pedidos WHERE numpedido=7 AND cantidad <> cantenviada"))
        Assert.Equal(1L, Valor(conexion, "SELECT COUNT(*) FROM pedidos WHERE numpedido=8 AND cantidad <> cantenviada"))
    End Sub
End Class
