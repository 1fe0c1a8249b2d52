''' <summary>053: la impresora que se acepta en la ventana de impresoras (como la abre 058) es la que leen las
''' comandas de este equipo (005, ProcesarComanda.obtenerImpresora).</summary>
Public Class VentanaImpresorasPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each ventana In Application.OpenForms.Cast(Of Form).ToList() : ventana.Close() : Next
        conexion.Close()
    End Sub

    ''' <summary>
    ''' Opens the window with "C"/"P", sets the printer name and character count, and accepts.
    ''' </summary>
    Private Sub Aceptar(impresora As String, caracteres As Integer)
        Dim ventana = Impresoras.frmPrincipal.Instance(conexion, "C", "P", "Español", False)
        ventana.Show()
        Control(Of ComboBox)(ventana, "cmbImpresora").Text = impresora
        Control(Of NumericUpDown)(ventana, "numCaracteres").Value = caracteres
        Control(Of Button)(ventana, "btnAceptar").PerformClick()
    End Sub

    <Fact>
    Public Sub LaImpresoraAceptadaEsLaDeLasComandasDelEquipo()
        ' A row for another terminal, 'DP' with printer 'Barra', must be left unchanged by both
        ' accepts.
        Ejecutar(conexion, "INSERT INTO terminales (disco, Caracteres, Codigo, Impresora) VALUES ('DP', '40', 'T2', 'Barra')")
        Aceptar("Cocina", 32)
        Dim reabierta = Impresoras.frmPrincipal.Instance(conexion, "C", "P", "Español", False)
        Assert.Equal("Cocina", Control(Of ComboBox)(reabierta, "cmbImpresora").Text)
        reabierta.Close()
        ' The second accept must replace the first: one row for disco 'CP' afterwards, with
        ' Tickets and 48.
        Aceptar("Tickets", 48)

        Dim nombre = "", caracteres = ""
        Dim comandas As New ConexionAndroid.ProcesarComanda(New UtilidadesNet.ConexionNet(conexion), "C", "P")
        ' obtenerImpresora fills nombre and caracteres through its arguments, and the character
        ' count comes back as the text "48".
        comandas.obtenerImpresora(New UtilidadesNet.ConexionNet(conexion), 5, nombre, caracteres)
        Assert.Equal({"Tickets", "48"}, {nombre, caracteres})
        Assert.Equal(1L, Valor(conexion, "SELECT COUNT(*) FROM terminales WHERE disco='CP'"))
        Assert.Equal("Barra", Valor(conexion, "SELECT Impresora FROM terminales WHERE disco='DP'"))
    End Sub
End Class
