' Las ventanas que 008 abre: las fechas del listado de ventas, la lista de errores de
' envío, el reenvío de un ticket, el visor del listado (sobre el sustituto de stubs/VisorInformes) y el aviso de que no
' hay datos. Disposición sencilla en código. La espera es la de 055 (frmEspera, importada en el .vbproj).

''' <summary>Las fechas y los clientes de un listado: Aceptar cierra con OK.</summary>
Public Class frmFechas
    Inherits Form
    Private ReadOnly dpDesde As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Bounds = New Rectangle(120, 15, 130, 24)}
    Private ReadOnly dpHasta As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Bounds = New Rectangle(120, 50, 130, 24)}
    Private ReadOnly txtClienteDesde As New TextBox With {.Bounds = New Rectangle(120, 85, 130, 24)}
    Private ReadOnly txtClienteHasta As New TextBox With {.Bounds = New Rectangle(120, 120, 130, 24)}
    ''' <summary>
    ''' DialogResult OK makes a click close the modal dialog and return OK, which is the value 1
    ''' that cmdEnviarEmail_Click compares ShowDialog against. AcceptButton gives Enter the same
    ''' effect.
    ''' </summary>
    Private WithEvents cmdAceptar As New Button With {.Text = "Aceptar", .Bounds = New Rectangle(20, 160, 110, 35), .DialogResult = DialogResult.OK}
    Private ReadOnly cmdCancelar As New Button With {.Text = "Cancelar", .Bounds = New Rectangle(140, 160, 110, 35), .DialogResult = DialogResult.Cancel}

    ''' <summary>Sin clientes (conClientes False) sólo se piden las fechas.</summary>
    Public Sub New(conClientes As Boolean)
        Text = "Fechas del listado"
        ClientSize = New Size(280, 210)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ' The client labels take conClientes as their visibility, matching the two text boxes
        ' hidden below. With False only the date rows show, while Aceptar and Cancelar keep their
        ' fixed place.
        Controls.AddRange(New Control() {New Label With {.Text = "Desde", .Location = New Point(20, 19)}, dpDesde,
            New Label With {.Text = "Hasta", .Location = New Point(20, 54)}, dpHasta,
            New Label With {.Text = "Cliente desde", .Location = New Point(20, 89), .Visible = conClientes}, txtClienteDesde,
            New Label With {.Text = "Cliente hasta", .Location = New Point(20, 124), .Visible = conClientes}, txtClienteHasta, cmdAceptar, cmdCancelar})
        txtClienteDesde.Visible = conClientes
        txtClienteHasta.Visible = conClientes
        AcceptButton = cmdAceptar
        CancelButton = cmdCancelar
    End Sub

    Public ReadOnly Property Desde As Date
        Get
            ' Value carries the time of day, so .Date drops it. For example, a pick at 14:30 on a
            ' day returns that day at 00:00.
            Return dpDesde.Value.Date
        End Get
    End Property
    Public ReadOnly Property Hasta As Date
        Get
            Return dpHasta.Value.Date
        End Get
    End Property
    Public ReadOnly Property Cliente_desde As String
        Get
            ' Hidden boxes are still read, so with conClientes False this returns the box's
            ' untouched text.
            Return txtClienteDesde.Text
        End Get
    End Property
    Public ReadOnly Property Cliente_hasta As String
        Get
            Return txtClienteHasta.Text
        End Get
    End Property
End Class

''' <summary>Los códigos de error de los envíos a la Agencia y su descripción.</summary>
Public Class frmListaErrores
    Inherits Form

    Public Sub New(bd As ConexionNet)
        Text = "Errores de envío"
        ClientSize = New Size(520, 300)
        StartPosition = FormStartPosition.CenterScreen
        Dim rejilla As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        rejilla.Columns.Add("codigo", "Código")
        rejilla.Columns.Add("descripcion", "Descripción")
        ' The grid lists exactly these seven codes in this order, and ObtenerDescripcion supplies
        ' each description.
        For Each codigo As String In {"Client.ReceiveTimeout", "Client.NotOpen", "HTTP.404", "HTTP.500", "HTTPS.500", "WS.999", "WS.1100"}
            rejilla.Rows.Add(codigo, ObtenerDescripcion(codigo))
        Next
        Dim cerrar As New Button With {.Text = "Cerrar", .Dock = DockStyle.Bottom, .Height = 40, .DialogResult = DialogResult.OK}
        Controls.Add(rejilla)
        Controls.Add(cerrar)
        ' Esc clicks cerrar, and its DialogResult OK closes the form with OK as well.
        CancelButton = cerrar
    End Sub

    Private Shared Function ObtenerDescripcion(codigo As String) As String
        Select Case codigo
            Case "Client.ReceiveTimeout" : Return gError_ReceiveTimeout
            Case "Client.NotOpen" : Return gError_ClientNotOpen
            Case "HTTP.404" : Return gError_HTTP_404
            Case "HTTP.500" : Return gError_HTTP_500
            Case "HTTPS.500" : Return gError_HTTPS_500
            Case "WS.999" : Return gError_WS_999
            ' Case Else covers WS.1100, and it would also give that description to any code
            ' outside the list.
            Case Else : Return gError_WS_1100
        End Select
    End Function
End Class

''' <summary>
''' El reenvío de una factura simplificada con su mensaje guardado: Reenviar lo manda otra vez a la Agencia y cierra
''' con OK si el servidor responde.
''' </summary>
Public Class frmReenvioTB
    Inherits Form
    Private ReadOnly bd As ConexionNet
    Private ReadOnly idVenta As Long
    Private ReadOnly albaran As Boolean
    Private WithEvents cmdReenviar As New Button With {.Text = "Reenviar", .Bounds = New Rectangle(10, 330, 150, 40)}
    Private ReadOnly cmdCancelar As New Button With {.Text = "Cancelar", .Bounds = New Rectangle(170, 330, 150, 40), .DialogResult = DialogResult.Cancel}

    Public Sub New(bd As ConexionNet, posicion As Point, tamaño As Size, idVenta As Long, cerrado As String, albaran As Boolean)
        Me.bd = bd
        Me.idVenta = idVenta
        Me.albaran = albaran
        Text = "Reenvío de la venta " & idVenta
        StartPosition = FormStartPosition.Manual
        Location = posicion
        ClientSize = tamaño
        ' For example, idVenta 42 with albaran True reads Mensaje_Envio_venta_42_alb.xml from the
        ' executable's folder. A missing file leaves the box empty, and the text is read only
        ' once, here.
        Dim mensaje As String = IO.Path.Combine(Application.StartupPath, "Mensaje_Envio_venta_" & idVenta & If(albaran, "_alb", "") & ".xml")
        Dim texto As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Bounds = New Rectangle(10, 10, tamaño.Width - 20, 310),
            .Text = If(IO.File.Exists(mensaje), IO.File.ReadAllText(mensaje), "")}
        Controls.AddRange(New Control() {texto, cmdReenviar, cmdCancelar})
        CancelButton = cmdCancelar
    End Sub

    Private Sub cmdReenviar_Click(sender As Object, e As EventArgs) Handles cmdReenviar.Click
        Dim envio As New EnviarFacturaVF_T(bd, CStr(idVenta), albaran)
        ' The send is built from the same idVenta and albaran that chose the message file.
        envio.Enviar()
        ' On a server error the dialog stays open so Reenviar can be pressed again. Otherwise,
        ' setting DialogResult closes the modal form with OK.
        If envio.ErrorServidor Then
            MsgBox("El servidor de la Agencia Tributaria no responde. Vuelva a intentarlo más tarde.", MsgBoxStyle.Information, "Reenvío")
        Else
            DialogResult = DialogResult.OK
        End If
    End Sub
End Class

''' <summary>El visor de un listado: las filas de tabla en el visor de informes.</summary>
Public Class frmGrafico
    Inherits Form
    ''' <summary>
    ''' Must be assigned before the form loads, because Load binds whatever tabla holds at that
    ''' moment.
    ''' </summary>
    Public tabla As IEnumerable
    Friend WithEvents ReportViewer1 As New Microsoft.Reporting.WinForms.ReportViewer With {.Dock = DockStyle.Fill, .Name = "ReportViewer1"}

    Public Sub New()
        Text = "Listado"
        Size = New Size(900, 600)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(ReportViewer1)
    End Sub

    Private Sub frmGrafico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The data source name DataSet1 must match the dataset name inside the report definition,
        ' or the report finds no data.
        ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource With {.Name = "DataSet1", .Value = tabla})
        ReportViewer1.RefreshReport()
    End Sub
End Class

''' <summary>El aviso de que el listado no tiene datos.</summary>
Public Class frmNoHayDatos
    Inherits Form

    Public Sub New()
        Text = "Listado"
        ClientSize = New Size(300, 100)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        ' Manual start position places the form at its Location, which this constructor leaves to
        ' the caller.
        StartPosition = FormStartPosition.Manual
        Dim cerrar As New Button With {.Text = "Aceptar", .Dock = DockStyle.Bottom, .Height = 35}
        ' Closing without a DialogResult makes a modal ShowDialog return Cancel.
        AddHandler cerrar.Click, Sub() Close()
        Controls.Add(New Label With {.Text = "No hay datos para este listado.", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
        Controls.Add(cerrar)
    End Sub
End Class
