''' <summary>Los trabajos de 037_ConfiguracionCajetin.frmPrincipal sobre la base de prueba, como la abre 058.</summary>
Public Class ConfiguracionCajetinPruebas
    Implements IDisposable

    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    ''' <summary>
    ''' Stays Nothing until Abrir runs, which is why Dispose checks it before closing.
    ''' </summary>
    Private formulario As ConfiguracionCajetin.frmPrincipal

    Private Sub Abrir()
        ' The machine is given as "C" and "1", and its row in configTicket is keyed 'C1', the two
        ' joined. Fila reads from that row.
        formulario = ConfiguracionCajetin.frmPrincipal.Instance(conexion, "C", "1", "ENG")
        formulario.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If formulario IsNot Nothing Then formulario.Close()
        conexion.Close()
    End Sub

    Private Function Fila(columna As String) As Object
        Return Valor(conexion, "SELECT " & columna & " FROM configTicket WHERE equipo = 'C1'")
    End Function

    <Fact>
    Public Sub MuestraElPuertoGuardadoDeEsteEquipo()
        ' The D2 row with COM3 checks that only this machine's row decides which port is shown.
        Ejecutar(conexion, "INSERT INTO configTicket (equipo, puertocajon) VALUES ('C1', 'LPT2'), ('D2', 'COM3')")
        Abrir()
        Assert.True(Control(Of RadioButton)(formulario, "opt_LPT2").Checked)
        Assert.False(Control(Of RadioButton)(formulario, "opt_Com3").Checked)
    End Sub

    <Fact>
    Public Sub ElegirPuertoLoGuardaEnLaFilaDelEquipo()
        Abrir()
        Control(Of RadioButton)(formulario, "opt_Com2").Checked = True
        Control(Of RadioButton)(formulario, "opt_Com4").Checked = True
        Assert.Equal("COM4", Fila("puertocajon"))
        ' Two successive choices leave one row holding the last port, COM4, so choosing a port
        ' updates the machine's row instead of adding rows.
        Assert.Equal(1L, CLng(Valor(conexion, "SELECT COUNT(*) FROM configTicket")))
    End Sub

    <Fact>
    Public Sub SinImpresorasLoDice()
        Abrir()
        Dim lista = Control(Of ComboBox)(formulario, "txtImpresora")
        Assert.Equal(lista.Items.Count = 0, Control(Of Panel)(formulario, "frSinImpresoras").Visible)
    End Sub

    <Fact>
    Public Sub LosCodigosTecleadosDeUnaMarcaSeGuardanComoSecuencia()
        Abrir()
        Dim primero = Control(Of TextBox)(formulario, "TextBox6")
        primero.Focus()
        For Each tecla In {"bt_2", "bt_7"}
            Control(Of Button)(formulario, tecla).PerformClick()
        Next
        Control(Of TextBox)(formulario, "TextBox7").Text = "112"
        Control(Of Button)(formulario, "Button2").PerformClick()
        ' With TextBox6 focused, the keypad buttons 2 and 7 type "27". With "112" in TextBox7,
        ' Button2 saves both codes joined by a semicolon, "27;112", and the button's colour
        ' changes away from the default.
        Assert.Equal("27;112", Fila("confcajon"))
        Assert.NotEqual(SystemColors.Control, Control(Of Button)(formulario, "Button2").BackColor)
    End Sub

End Class
