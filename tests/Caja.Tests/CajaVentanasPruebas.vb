''' <summary>
''' Las cajas de 020 abiertas como las abre el arranque (Inicio.exe Caja y CajaTpv): la de estética (frm_Caja) y la
''' de restaurante (frmCajaTpv).
''' </summary>
Public Class CajaVentanasPruebas
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own fresh
    ''' base from NuevaBase, and Dispose closes it.
    ''' </summary>
    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    Public Sub Dispose() Implements IDisposable.Dispose
        conexion.Close()
    End Sub

    <Fact>
    Public Sub AbrirCajaEsteticaCuentaLasVentasAbiertas()
        ' Two open sales are stored and the caption of cmd_VentasActivas must then contain "(2)",
        ' so the button shows how many rows MovimAbiertos holds.
        Ejecutar(conexion, "INSERT INTO MovimAbiertos (NumVenta, Nombre) VALUES (1, 'Ana')")
        Ejecutar(conexion, "INSERT INTO MovimAbiertos (NumVenta, Nombre) VALUES (2, 'Luis')")
        Ejecutar(conexion, "INSERT INTO ConfiguracionRegional (Decimales) VALUES (2)")
        ' Every test builds the cash form the same way: the shared connection, "C" and "1", a
        ' Redimensionar over the same connection and values, and "SPANISH". Using disposes the
        ' form when the test ends.
        Using ventana As New frm_Caja(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "SPANISH")
            ventana.Show()
            Assert.Contains("(2)", Control(Of Button)(ventana, "cmd_VentasActivas").Text)
            ' FormatNumber follows the current culture, so the expected empty payment adapts to
            ' it, for example "0,00" with a comma separator.
            Assert.Equal(FormatNumber(0, 2), Control(Of TextBox)(ventana, "CajaText_Pago").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CerrarLaCajaLaCierra()
        ' There is no Using here because closing a shown modeless WinForms form disposes it, and
        ' IsDisposed is what the test checks.
        Dim ventana As New frm_Caja(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "SPANISH")
        ventana.Show()
        ventana.Close()
        Assert.True(ventana.IsDisposed)
    End Sub

    <Fact>
    Public Sub LaBanderaAbreLaConfiguracionRegional()
        Using ventana As New frm_Caja(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "SPANISH")
            ventana.Show()
            ' La bandera se ve para pulsarla; una imagen sin manejador sigue oculta.
            Assert.True(Control(Of PictureBox)(ventana, "Bandera").Visible)
            ' PictureBox1 stays hidden while Bandera is visible, as the comment above says.
            Assert.False(Control(Of PictureBox)(ventana, "PictureBox1").Visible)
            Pulsar(ventana, "Bandera_Click")
            ' Single throws unless exactly one regional-settings form is open, so this line also
            ' proves that the click opened one. Closing it keeps it out of Application.OpenForms
            ' in later tests.
            Dim regional = Application.OpenForms.OfType(Of ConfiguracionRegional.frmPrincipal)().Single()
            regional.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ElRelojPoneLaHora()
        Using ventana As New frm_Caja(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "SPANISH")
            ventana.Show()
            ' The tick handler is called directly instead of waiting for the timer. The label is
            ' compared at ToShortTimeString precision.
            Pulsar(ventana, "tmrHora_Tick")
            Assert.Equal(DateTime.Now.ToShortTimeString, Control(Of Label)(ventana, "lblHora").Text)
        End Using
    End Sub

    <Fact>
    Public Sub LaCajaMuestraSusVentasActivasYTraeLaElegida()
        ' Sale 4 has codAlmacen 0 and sale 2 has codAlmacen 5. With gblTerminal set to "0", the
        ' assertion below expects only sale 4 in the list.
        Ejecutar(conexion, "INSERT INTO MovimAbiertos (NumVenta, Intro, Nombre, baseImp, codAlmacen) VALUES (4, 'Mesa 1', 'Ana', 10, 0)")
        Ejecutar(conexion, "INSERT INTO MovimAbiertos (NumVenta, Intro, Nombre, baseImp, codAlmacen) VALUES (2, 'Mesa 2', 'Luis', 20, 5)")
        Ejecutar(conexion, "INSERT INTO ConfiguracionRegional (Decimales) VALUES (2)")
        ' These are Shared values, so they stay set for any test that runs afterwards.
        VariablesCaja.Compartido = False : VariablesCaja.gblTerminal = "0" ' como los deja el arranque
        Using ventana As New frm_Caja(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "SPANISH")
            ventana.Show()
            ' A client name and a detail row are put in first, so the final check shows that
            ' choosing a sale replaces them: the name becomes Ana and the grid ends with 0 rows.
            Control(Of TextBox)(ventana, "txtnomCliente").Text = "Eva"
            Control(Of DataGridView)(ventana, "grid_Detalles").Rows.Add()
            ' En la lista (solo las ventas de este terminal) se pulsa la primera venta.
            Dim ventas As New List(Of String)
            ' The list opens modally inside Pulsar, so the test cannot go on until it closes. A
            ' WinForms Timer ticks through the message loop that the modal form pumps, so this
            ' handler runs while the list is open. It records the button captions, clicks the
            ' first button, and closes the list if it is still visible.
            Dim elegir As New Timer With {.Interval = 300}
            AddHandler elegir.Tick,
                Sub()
                    For Each lista In Application.OpenForms.OfType(Of frmVentasActivas).ToList()
                        Dim botones = lista.Controls.Find("cmdBoton", True).Cast(Of Button).ToList()
                        ventas.AddRange(botones.Select(Function(b) b.Text))
                        If botones.Any Then botones(0).PerformClick()
                        If lista.Visible Then lista.Close()
                    Next
                End Sub
            elegir.Start()
            Pulsar(ventana, "cmd_VentasActivas_Click")
            ' Disposing after Pulsar returns stops the timer, so it cannot act on forms opened
            ' later.
            elegir.Dispose()
            ' The only caption expected is sale number, Intro, Nombre and baseImp with two
            ' decimals, joined by CRLF. Sale 2 (codAlmacen 5) is absent.
            Assert.Equal({"4" & vbCrLf & "Mesa 1" & vbCrLf & "Ana" & vbCrLf & "10,00"}, ventas)
            ' La elegida pasa a la caja, sin las líneas de antes: su número, su cliente y su importe.
            Assert.Equal("4|Ana|" & FormatNumber(10, 2) & "|0", String.Join("|", ventana.GetType().GetField("NroVenta", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(ventana),
                         Control(Of TextBox)(ventana, "txtnomCliente").Text, Control(Of TextBox)(ventana, "CajaText_Pago").Text, Control(Of DataGridView)(ventana, "grid_Detalles").Rows.Count))
        End Using
    End Sub

    <Fact>
    Public Sub BuscarClienteConSusDatosCompletosLoPoneEnElTicket()
        Ejecutar(conexion, "INSERT INTO Clientes (CODIGO, nombre, email, razon, dni, cp, direccion) VALUES (7, 'Ana', 'ana@correo.es', 'Ana SL', '12345678Z', '28001', 'Sol 3')")
        Using ventana As New frm_Caja(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "SPANISH")
            ventana.Show()
            ' La búsqueda pide el código del cliente: se escribe 7 y se acepta.
            Dim escribir As New Timer With {.Interval = 300}
            AddHandler escribir.Tick,
                Sub()
                    For Each modal In Application.OpenForms.Cast(Of Form).Where(Function(v) v.Modal).ToList()
                        modal.Controls.OfType(Of TextBox).First().Text = "7"
                        modal.DialogResult = DialogResult.OK
                    Next
                End Sub
            escribir.Start()
            Pulsar(ventana, "cmdBuscar_Click")
            escribir.Dispose()
            Assert.Equal("Ana", Control(Of TextBox)(ventana, "txtnomCliente").Text)
            ' The visible name is Ana and the client code 7 travels in the Tag.
            Assert.Equal("7", Control(Of TextBox)(ventana, "txtnomCliente").Tag)
        End Using
    End Sub
End Class
