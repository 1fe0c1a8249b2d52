Imports VisorCocina

''' <summary>Los trabajos de 001_VisorCocina.frmPrincipal sobre la base de prueba, creado como lo crea el arranque.</summary>
Public Class VisorCocinaPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    Private ReadOnly formulario As frmPrincipal

    Public Sub New()
        formulario = New frmPrincipal(conexion, "D", "P", "ES")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        formulario.Dispose()
        conexion.Close()
    End Sub

    <Fact>
    Public Sub LosSalonesSonLosQueMuestraLaCaja()
        ' Un salón como lo guarda y lo muestra la caja (038): sólo ID, valor, descripcion, color...
        Ejecutar(conexion, "INSERT INTO Salones (ID, valor, tipoCta, color, descripcion, disponible, Visible, orden) VALUES (4, 'T', 0, '', 'Terraza', 1, True, 1)")
        Dim privado = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        GetType(frmPrincipal).GetMethod("cargarsalones", privado).Invoke(formulario, {False})
        Dim salon = CType(GetType(frmPrincipal).GetProperty("objPanel_salones", privado).GetValue(formulario), PanelTactil2017.ObjetoPanel)
        Assert.Equal(4L, salon.Valor)
        Assert.Equal("Terraza", salon.TextoBoton)
    End Sub

    <Fact>
    Public Sub LasLlamadasDeHoyYLaMediaDe30Dias()
        Dim hoy = Date.Now.ToString("dd/MM/yy HH:mm:ss")
        Ejecutar(conexion, "INSERT INTO llamar_comenta (ContadorLlamadas, falsi, Fecha_grabacion) VALUES (10, 5, '" & hoy & "'), (20, 40, '" & hoy & "'), " &
                           "(50, 5, '" & Date.Now.AddDays(-3).ToString("dd/MM/yy HH:mm:ss") & "'), (99, 5, '" & Date.Now.AddDays(-40).ToString("dd/MM/yy HH:mm:ss") & "')")
        formulario.CargarGridPlatos()
        Dim fila = formulario.gridPlatos.Rows(0)
        Assert.Equal(10.0, CDbl(fila.Cells("colApertura").Value))
        Assert.Equal(FormatNumber(60 / 30, 2), fila.Cells("colCierre").Value)
    End Sub

    ''' <summary>Las unidades pendientes se listan; al pulsar una, su alta en ServidosSc lleva una lista de valores
    ''' ilegible ("You(...)"), que Insert_BD_Local no lee: se detiene ahí sin grabarla.</summary>
    <Fact>
    Public Sub PulsarUnaUnidadPendienteSeDetieneEnSuAltaIlegible()
        Ejecutar(conexion, "INSERT INTO Productos (IdProducto, Producto, nombre) VALUES (7, 7, 'Paella')")
        Ejecutar(conexion, "INSERT INTO PedidosTemp (idProducto, Cantidad, numpedido, idEnvio, Observaciones) VALUES (7, 2, 15, 1, 'sin sal')")
        formulario.Valor = 15
        formulario.valorEnvio = 1
        formulario.ObtenerDatosDetalle(15, formulario.grid_Detalles, 1, 2)
        ' Dos unidades pendientes, cada una con su fila de observaciones debajo.
        Assert.Equal(4, formulario.grid_Detalles.Rows.Count)
        Assert.Equal("Paella", formulario.grid_Detalles.Rows(0).Cells("Entregado").Value)
        Assert.Equal("sin sal", formulario.grid_Detalles.Rows(1).Cells("Entregado").Value)

        ' Una fila de observaciones (producto -1) no cambia nada.
        Pulsar(formulario, "GridDetallesCellClick", New DataGridViewCellEventArgs(0, 1))
        Assert.Equal(4, formulario.grid_Detalles.Rows.Count)
        Dim fallo = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Pulsar(formulario, "GridDetallesCellClick", New DataGridViewCellEventArgs(0, 0)))
        Assert.IsType(Of ArgumentException)(fallo.InnerException)
        Assert.Equal(0L, Valor(conexion, "SELECT count(*) FROM ServidosSc"))
    End Sub

    <Fact>
    Public Sub ElVisorTomaElTamañoDeSuPantallaYSeTraduceFueraDelEspañol()
        Ejecutar(conexion, "INSERT INTO Pantallas (disco, ancho, alto) VALUES ('DP', 800, 600)")
        Ejecutar(conexion, "INSERT INTO Idiomas (Español, Valor) VALUES ('Salir', 'Exit')")
        Using ingles As New frmPrincipal(conexion, "D", "P", "EN")
            Assert.Equal(New Drawing.Size(800, 600), ingles.Size)
            Assert.Equal("Exit", Control(Of Button)(ingles, "bt_salir_salones").Text)
        End Using
        Assert.Equal("Salir", Control(Of Button)(formulario, "bt_salir_salones").Text)
    End Sub

    <Fact>
    Public Sub AjustesDelTerminalOLosDeSerieHastaElSQLOculto()
        Dim cargar As Action = Sub() GetType(frmPrincipal).GetMethod("LoadTerminalSettings", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(formulario, Nothing)
        ' Sin ajustes para el terminal se graban los de serie (zona 5); la consulta siguiente está oculta y falla.
        Dim fallo = Assert.Throws(Of Reflection.TargetInvocationException)(cargar)
        Assert.IsType(Of NullReferenceException)(fallo.InnerException)
        Assert.Equal(5L, Valor(conexion, "SELECT cod_zona FROM OPCIONES_VISOR"))
        Assert.Equal("20", Control(Of Label)(formulario, "lblSegundos").Text)

        Ejecutar(conexion, "INSERT INTO terminales (disco, Caracteres) VALUES ('DP', 'T1'); INSERT INTO ZONAS (Cod_Zona, Cod_Punto) VALUES (3, 1); " &
                           "INSERT INTO PuntoDeVenta (Cod_Punto) VALUES (1); INSERT INTO OPCIONES_TERMINALES (cod_zona, tiempo_retardo, Cod_AmPm, cod_modulo, cod_terminal, pedir_password_envio) VALUES (3, 45, 2, 2, 'T1', 1)")
        Assert.Throws(Of Reflection.TargetInvocationException)(cargar)
        Assert.Equal(3L, formulario.ValorZona)
        Assert.Equal("45", Control(Of Label)(formulario, "lblSegundos").Text)
        Assert.True(Control(Of btnOnOff)(formulario, "BtnOnOffPwd").Valor)
    End Sub

    <Fact>
    Public Sub SalirCierraElVisorQueAbreLaCaja()
        ' Como lo abre la caja de copas (038, PEDIDOS TPV): Instance y Show. Su carga se detiene en el SQL oculto de los
        ' ajustes del terminal y el error va al manejador del programa; la ventana queda abierta.
        Dim visor = frmPrincipal.Instance(conexion, "D", "P", "ES")
        Dim errorDeCarga As Exception = Nothing
        Dim manejador As Threading.ThreadExceptionEventHandler = Sub(s, e) errorDeCarga = e.Exception
        AddHandler Application.ThreadException, manejador
        visor.Show()
        RemoveHandler Application.ThreadException, manejador
        Assert.IsType(Of NullReferenceException)(errorDeCarga)
        Control(Of Button)(visor, "bt_salir_salones").PerformClick()
        Assert.True(visor.IsDisposed)
        Using otro = frmPrincipal.Instance(conexion, "D", "P", "ES")
            Assert.NotSame(visor, otro)
        End Using
    End Sub
End Class
