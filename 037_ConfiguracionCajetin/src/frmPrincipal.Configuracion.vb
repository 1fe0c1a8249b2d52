' Lo que la configuración del cajetín necesita: el constructor e Instance (como la abre 058), y la fila
' de configTicket de este equipo, que lee la caja (038): puertocajon (COM1..COM4, LPT1, LPT2, o con USB la
' impresora) y confcajon (los códigos de apertura separados por ";").
Partial Public Class frmPrincipal

    Private equipo As String
    ''' <summary>El cuadro de código al que escribe el teclado: el último que tuvo el foco.</summary>
    Private cajaTeclado As TextBox

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        cn = New ConexionNet(conexion)
        redi = New RedimensionarNet(conexion, disco, proc)
        col = New ColorearNet(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName().Name & "." & Me.GetType.ToString)
        equipo = disco & proc
        InitializeComponent()
        col.ColorearFormulario(Me)
        COLOR_SELECCIONADO = col.ObtenerColor_Resalto
        Dim ancho As Integer = Me.Width, alto As Integer = Me.Height
        redi.ObtenerDimensiones(ancho, alto)
        redi.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        If idiomaTrad <> "ENG" Then
            oIdiomas = New IdiomasNet()
            oIdiomas.TraducirFormulario(conexion, Me)
        End If
        For Each impresora As String In PrinterSettings.InstalledPrinters
            txtImpresora.Items.Add(impresora)
        Next
        frSinImpresoras.Visible = txtImpresora.Items.Count = 0
        For Each caja In Marcas().SelectMany(Function(r) r.Controls.OfType(Of TextBox))
            AddHandler caja.Enter, Sub(origen, e) cajaTeclado = CType(origen, TextBox)
        Next
        For Each recuadro In Marcas()
            AddHandler recuadro.Controls.OfType(Of Button).First().Click, AddressOf ElegirMarca
        Next
        For Each opcion In {opt_Com1, opt_Com2, opt_Com3, opt_Com4, opt_LPT1, opt_LPT2, opt_USB}
            AddHandler opcion.CheckedChanged, AddressOf ElegirPuerto
        Next
        MostrarConfiguracion()
    End Sub

    ''' <summary>La ventana ya abierta, o una nueva.</summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmPrincipal
        Get
            If m_FormDefInstance Is Nothing OrElse m_FormDefInstance.IsDisposed Then
                m_FormDefInstance = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else
                m_FormDefInstance.Activate()
            End If
            Return m_FormDefInstance
        End Get
    End Property

    Private Function Marcas() As Panel()
        Return {Panel1, Panel2, Panel3, Panel6, Panel5, Panel4, Panel7, Panel10, Panel9}
    End Function

    Private Function Codigos(recuadro As Panel) As String
        Return String.Join(";", recuadro.Controls.OfType(Of TextBox).Where(Function(c) c.Text.Length > 0).Select(Function(c) c.Text))
    End Function

    ''' <summary>Marca el puerto guardado (o USB y su impresora) y la marca cuyos códigos son los guardados.</summary>
    Private Sub MostrarConfiguracion()
        Dim fila = cn.ConsultaBD_DataTableReader("SELECT puertocajon, confcajon FROM configTicket WHERE equipo = ?", equipo)
        If fila IsNot Nothing AndAlso fila.Read() Then
            Dim puerto = If(IsDBNull(fila("puertocajon")), "", CStr(fila("puertocajon")))
            Dim opcion = {opt_Com1, opt_Com2, opt_Com3, opt_Com4, opt_LPT1, opt_LPT2}.FirstOrDefault(Function(o) o.Text = puerto)
            If opcion IsNot Nothing Then
                opcion.Checked = True
            ElseIf puerto.Length > 0 Then
                opt_USB.Checked = True
                txtImpresora.SelectedItem = puerto
            End If
            Dim secuencia = If(IsDBNull(fila("confcajon")), "", CStr(fila("confcajon")))
            For Each recuadro In Marcas()
                recuadro.Controls.OfType(Of Button).First().BackColor = If(secuencia.Length > 0 AndAlso Codigos(recuadro) = secuencia, COLOR_SELECCIONADO, SystemColors.Control)
            Next
        End If
    End Sub

    ''' <summary>Guarda un valor en la fila de este equipo; la crea si aún no tiene.</summary>
    Private Sub Guardar(columna As String, valor As String)
        If cn.GrabacionBD("UPDATE configTicket SET " & columna & " = ? WHERE equipo = ?", valor, equipo) = 0 Then
            cn.GrabacionBD("INSERT INTO configTicket (equipo, " & columna & ") VALUES (?, ?)", equipo, valor)
        End If
    End Sub

    Private Sub ElegirPuerto(sender As Object, e As EventArgs)
        Dim opcion = CType(sender, RadioButton)
        If Not opcion.Checked Then Return
        If opcion Is opt_USB Then
            If txtImpresora.SelectedItem IsNot Nothing Then Guardar("puertocajon", CStr(txtImpresora.SelectedItem))
        Else
            Guardar("puertocajon", opcion.Text)
        End If
    End Sub

    Private Sub txtImpresora_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtImpresora.SelectedIndexChanged
        If opt_USB.Checked AndAlso txtImpresora.SelectedItem IsNot Nothing Then Guardar("puertocajon", CStr(txtImpresora.SelectedItem))
    End Sub

    ''' <summary>El botón de una marca guarda sus códigos como la secuencia de apertura.</summary>
    Private Sub ElegirMarca(sender As Object, e As EventArgs)
        Guardar("confcajon", Codigos(CType(CType(sender, Button).Parent, Panel)))
        MostrarConfiguracion()
    End Sub

    Private Sub Teclado_Click(sender As Object, e As EventArgs) Handles bt_0.Click, bt_1.Click, bt_2.Click, bt_3.Click, bt_4.Click, bt_5.Click, bt_6.Click, bt_7.Click, bt_8.Click, bt_9.Click, bt_ce.Click
        If cajaTeclado Is Nothing Then Return
        If sender Is bt_ce Then
            cajaTeclado.Text = ""
        ElseIf cajaTeclado.Text.Length < cajaTeclado.MaxLength Then
            cajaTeclado.Text &= CType(sender, Button).Text
        End If
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

End Class
