''' <summary>
''' Facturas rectificativas, numeración, cliente de TicketBAI y licencia de 007 sobre la base de prueba, con la conexión que crean las cajas
''' (FacturacionElectronicaPV.ConexionNet).
''' </summary>
Public Class RectificacionPruebas
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test starts on its own fresh database
    ''' from NuevaBase and never sees rows left by another test.
    ''' </summary>
    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    ''' <summary>
    ''' bd wraps the same open connection, so rows inserted with Ejecutar(conexion, ...) are visible
    ''' to the functions under test that receive bd.
    ''' </summary>
    Private ReadOnly bd As New ConexionNet(conexion)

    ''' <summary>
    ''' Only the connection is closed; bd holds no connection of its own to release.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        conexion.Close()
    End Sub

    <Fact>
    Public Sub LaRectificativaCopiaLasLineasDeLaFactura()
        ' One detail line for invoice 12: quantity 2, code 7, price 3.5, TIPOIVA 21.
        Ejecutar(conexion, "INSERT INTO DETFACTURAS (NUMFACTURA, TIPOUNIDAD, TIPOPRODUCTO, TIPOPVP, CANTIDAD, PRODUCTO, CODIGO, PRECIO, NOSUMARALAVENTA, BONO, ABONO, TIPOIVA, TIPORE, FAMILIA, SUBFAMILIA) VALUES (12, 1, 1, 1, 2, 7, 7, 3.5, 0, 0, 0, 21, 0, 1, 1)")
        FuncionesModificacionFacturas.GrabarDetalle_Rectificativa(bd, 40, 12, 1012, False)
        ' The copied row must carry NUMFACTURA 40 and NUMFACTURAREAL 1012 from the call, with the
        ' line's TIPOIVA 21 stored as IMPUESTOS.
        Assert.Equal(1L, CLng(Valor(conexion, "SELECT COUNT(*) FROM DETFACTURAS_RECT WHERE NUMFACTURA = 40 AND NUMFACTURAREAL = 1012 AND CODIGO = 7 AND IMPUESTOS = 21")))
    End Sub

    <Fact>
    Public Sub ElClienteDeTicketBaiSoloSeDaConUnNifValido()
        ' 12345678 mod 23 is 14, which maps to the check letter Z, so this DNI is valid and the
        ' one with letter A below is not.
        Ejecutar(conexion, "INSERT INTO clientes (codigo, razon, nombre, dni, cp, direccion) VALUES (1, 'Bar Pepe', 'Pepe', '12345678Z', '01001', 'Calle 1')")
        Ejecutar(conexion, "INSERT INTO clientes (codigo, razon, nombre, dni, cp, direccion) VALUES (2, 'Bar Ana', 'Ana', '12345678A', '01002', 'Calle 2')")
        ' The call fills these variables, which is how cp can be checked after it.
        Dim apellidos = "", dni = "", cp = "", direccion = ""
        Assert.Equal("Bar Pepe", FuncionesComunes.ObtenerDatosTicketBaiClienteXCodigo(bd, 1, apellidos, dni, cp, direccion))
        Assert.Equal("01001", cp)
        ' For the client with the wrong letter, the name comes back empty.
        Assert.Equal("", FuncionesComunes.ObtenerDatosTicketBaiClienteXCodigo(bd, 2, apellidos, dni, cp, direccion))
    End Sub

    <Fact>
    Public Sub TicketBaiActivadoCargaElCertificadoYVeLosEnviosPendientes()
        Ejecutar(conexion, "INSERT INTO empresa (TicketBai, CertificadoTicketbai, ClaveTicketbai, razon, cif, FACTURA_ELECTRONICA) VALUES ('S', 'emisor.pfx', '1234', 'Bar Pepe', 'B12345674', 'EN')")
        Assert.True(FuncionesComunes.TieneActivadoTicketbai(bd))
        ' The certificate name and dniTicketbai are read into shared members; dniTicketbai takes
        ' the company cif.
        FuncionesComunes.CargarDatosTicketBai(bd)
        Assert.Equal("emisor.pfx", FuncionesComunes.NombrecertificadoTicketbai)
        Assert.Equal("B12345674", FuncionesComunes.dniTicketbai)
        Assert.False(FuncionesComunes.EnviosPendientesTicketBai(bd))
        ' Before this save nothing is pending; after it, with FACTURA_ELECTRONICA 'EN', there is a
        ' pending send.
        FuncionesComunes.GuardarFacturaElectronica(bd, False, 3, 103)
        Assert.True(FuncionesComunes.EnviosPendientesTicketBai(bd))
    End Sub

    <Fact>
    Public Sub PonerEstadoPendienteDejaVerLosEnviosPendientes()
        Ejecutar(conexion, "INSERT INTO empresa (TicketBai, razon, FACTURA_ELECTRONICA) VALUES ('S', 'Bar Pepe', 'S')")
        ' With FACTURA_ELECTRONICA 'S' the same save leaves nothing pending until
        ' PonerEstadoPendiente is called.
        FuncionesComunes.GuardarFacturaElectronica(bd, False, 3, 103)
        Assert.False(FuncionesComunes.EnviosPendientesTicketBai(bd))
        FuncionesComunes.PonerEstadoPendiente(bd)
        Assert.True(FuncionesComunes.EnviosPendientesTicketBai(bd))
    End Sub

    <Fact>
    Public Sub TicketBaiSinValorNoEstaActivadoYAlActivarseCreaSuTabla()
        Ejecutar(conexion, "INSERT INTO empresa (razon) VALUES ('Bar Pepe')")
        Assert.False(FuncionesComunes.TieneActivadoTicketbai(bd))
        Ejecutar(conexion, "UPDATE empresa SET TicketBai = 'S'")
        Assert.True(FuncionesComunes.TieneActivadoTicketbai(bd))
        ' The table must exist after activation yet hold no rows.
        Assert.Equal(0L, CLng(Valor(conexion, "SELECT COUNT(*) FROM FE_DOCUMENTOS_CORRECTOS")))
    End Sub

    <Fact>
    Public Sub ElCifDeUnaSociedadPasaLaComprobacion()
        Assert.True(FuncionesComunes.Verificar_CIF("S1234567D"))
        Assert.True(FuncionesComunes.Verificar_CIF("S2800004J"))
    End Sub

    <Fact>
    Public Sub ElNumeroDeRectificativaSigueAlMayorYaGrabado()
        Assert.Equal(1L, FuncionesModificacionFacturas.ObtenerNumFactRetificativa(bd))
        Ejecutar(conexion, "INSERT INTO CABFACTURAS_RECT (NUMERO) VALUES (5)")
        ' The next number is the highest stored plus one: empty gives 1, and 5 gives 6.
        Assert.Equal(6L, FuncionesModificacionFacturas.ObtenerNumFactRetificativa(bd))
    End Sub

    <Fact>
    Public Sub ElSemaforoDeLaNumeracionSeLeeComoSePone()
        ' A 'FACREC' row with ESTADO -1 must not stop the numbering call.
        Ejecutar(conexion, "INSERT INTO SEMAFOROS (TIPO, ESTADO) VALUES ('FACREC', -1)")
        Assert.Equal(1L, FuncionesModificacionFacturas.ObtenerNumFactRetificativa(bd))
        Assert.True(FuncionesModificacionFacturas.SemaforoVerde(bd, "FACREC"))
        FuncionesModificacionFacturas.PonerSemaforoRojo(bd, "FACREC")
        Assert.False(FuncionesModificacionFacturas.SemaforoVerde(bd, "FACREC"))
    End Sub

    <Fact>
    Public Sub SinLicenciaVigenteDelTerminalNoHayTicketBaiNiVeriFactu()
        Assert.False(FuncionesComunes.TieneLicenciaActiva(bd, "C1", False))
        ' The expiry value is built from the ticks of a past date; the VeriFactu check still fails
        ' and leaves the shared licenciaActiva flag False.
        Ejecutar(conexion, "INSERT INTO licencias_dominios (dominio, fecha_caducidad) VALUES ('C1', '" & Hex(New Date(2020, 1, 1).Ticks) & "P30')")
        Assert.False(FuncionesComunes.TieneLicenciaActivaVeriFactu(bd, "C1", False))
        Assert.False(FuncionesComunes.licenciaActiva)
    End Sub
End Class
