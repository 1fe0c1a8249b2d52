''' <summary>
''' Las cajas de 020 abiertas como las abre el arranque (Inicio.exe Caja y CajaTpv): la de estética (frm_Caja) y la
''' de restaurante (frmCajaTpv).
''' </summary>
Public Class CajaVentanasPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    Public Sub Dispose() Implements IDisposable.Dispose
        conexion.Close()
    End Sub

    <Fact>
    Public Sub J1_AbrirCajaEsteticaCuentaLasVentasAbiertas()
        Ejecutar(conexion, "INSERT INTO MovimAbiertos (NumVenta, Nombre) VALUES (1, 'Ana')")
        Ejecutar(conexion, "INSERT INTO MovimAbiertos (NumVenta, Nombre) VALUES (2, 'Luis')")
        Using ventana As New frm_Caja(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "SPANISH")
            ventana.Show()
            Assert.Contains("(2)", Control(Of Button)(ventana, "cmd_VentasActivas").Text)
            Assert.Equal(FormatNumber(0, 2), Control(Of TextBox)(ventana, "CajaText_Pago").Text)
        End Using
    End Sub

    <Fact>
    Public Sub J2_CerrarLaCajaLaCierra()
        Dim ventana As New frm_Caja(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "SPANISH")
        ventana.Show()
        ventana.Close()
        Assert.True(ventana.IsDisposed)
    End Sub

    <Fact>
    Public Sub J7_LaBanderaAbreLaConfiguracionRegional()
        Using ventana As New frm_Caja(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "SPANISH")
            ventana.Show()
            Pulsar(ventana, "Bandera_Click")
            Dim regional = Application.OpenForms.OfType(Of ConfiguracionRegional.frmPrincipal)().Single()
            regional.Close()
        End Using
    End Sub

    <Fact>
    Public Sub J9_ElRelojPoneLaHora()
        Using ventana As New frm_Caja(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "SPANISH")
            ventana.Show()
            Pulsar(ventana, "tmrHora_Tick")
            Assert.Equal(DateTime.Now.ToShortTimeString, Control(Of Label)(ventana, "lblHora").Text)
        End Using
    End Sub

    <Fact>
    Public Sub J10_CajaRestauranteLeeElCajonDeSusPreferencias()
        Ejecutar(conexion, "INSERT INTO PREFERENCIAS (FOTO_FONDO, ABRIR_CAJON_TICKET) VALUES ('', 'si')")
        Using ventana = frmCajaTpv.Instance(conexion, "C", "1", "SPANISH")
            ventana.Show()
            Assert.True(VariablesCaja.g_ABRIR_CAJON)
            Assert.Equal("si", VariablesCaja.g_ABRIR_CAJON_TICKET)
        End Using
    End Sub

    <Fact>
    Public Sub J13_LaCajaAbreSusVentasActivas()
        Ejecutar(conexion, "INSERT INTO MovimAbiertos (NumVenta, Intro, Nombre, baseImp, codAlmacen) VALUES (1, 'Mesa 1', 'Ana', 10, 0)")
        Using ventana As New frm_Caja(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "SPANISH")
            ventana.Show()
            Using CerrarModales()
                Pulsar(ventana, "cmd_VentasActivas_Click")
            End Using
        End Using
    End Sub
End Class
