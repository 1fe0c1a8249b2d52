' El menú de opciones de la caja textil: su diseñador no estaba. Sus controles en una disposición sencilla y lo que hace
' cada botón: deja en Accion lo que la caja debe hacer al cerrarse (devolver una venta, modificarla, cambiar el
' cliente, abrir un presupuesto, borrar la venta en curso) o abre su módulo.
Imports Billing

Namespace Caja_Textil
Partial Public Class frmOpcionesCaja

    Private Sub InitializeComponent()
        _components = New System.ComponentModel.Container()
        Panel1 = New Panel() : Panel2 = New Panel() : lblTitulo = New Label()
        cmd_Salir = New Button() : cmd_Ayuda = New Button() : cmdDevolucion = New Button() : cmdModificacion = New Button()
        cmdCambioCliente = New Button() : cmdCajaInicial = New Button() : cmdBorrar = New Button() : cmdObservaciones = New Button()
        cmdGastos = New Button() : cmdConteoCierre = New Button() : cmdArreglosPendientes = New Button() : cmdValeDescuento = New Button()
        cmdPresupuesto = New Button() : cmdTarjetasRegalo = New Button()
        GroupBox1 = New GroupBox() : optPosicion = New RadioButton() : optNombre = New RadioButton()
        Label1 = New Label() : Label3 = New Label() : Label4 = New Label()
        slDiasCad = New TrackBar() : slCadTarjetaRegalo = New TrackBar() : slDiasDevolucion = New TrackBar()
        lbldiasCad = New Label() : lblDiasTarjetaRegalo = New Label() : lblDiasDevolucion = New Label()
        chkLineaXProducto = New CheckBox() : chkPideCantidad = New CheckBox() : chkPwdCambioEmpleado = New CheckBox()
        LocucionVozMini1 = New LocucionVoz.LocucionVozMini() : LocucionVozMini2 = New LocucionVoz.LocucionVozMini()
        LocucionVozMini3 = New LocucionVoz.LocucionVozMini() : LocucionVozMini4 = New LocucionVoz.LocucionVozMini()
        LocucionVozMini5 = New LocucionVoz.LocucionVozMini() : LocucionVozMini6 = New LocucionVoz.LocucionVozMini()
        SuspendLayout()
        lblTitulo.Text = "Opciones de caja"
        lblTitulo.Font = New Font("Arial", 14, FontStyle.Bold)
        lblTitulo.Dock = DockStyle.Fill
        Panel1.Controls.Add(lblTitulo)
        Panel1.SetBounds(0, 0, 600, 40)
        Panel2.SetBounds(0, 40, 600, 360)
        Dim botones = {(cmdDevolucion, "Devolución"), (cmdModificacion, "Modificar venta"), (cmdCambioCliente, "Cambio de cliente"),
                       (cmdPresupuesto, "Presupuesto"), (cmdCajaInicial, "Caja inicial"), (cmdBorrar, "Borrar"),
                       (cmdObservaciones, "Observaciones"), (cmdGastos, "Gastos"), (cmdConteoCierre, "Conteo de cierre"),
                       (cmdArreglosPendientes, "Arreglos pendientes"), (cmdValeDescuento, "Vale descuento"),
                       (cmdTarjetasRegalo, "Tarjetas regalo"), (cmd_Ayuda, "Ayuda"), (cmd_Salir, "Salir")}
        For i As Integer = 0 To botones.Length - 1
            botones(i).Item1.Text = botones(i).Item2
            botones(i).Item1.SetBounds(10 + (i Mod 3) * 195, 10 + (i \ 3) * 60, 185, 50)
            Panel2.Controls.Add(botones(i).Item1)
        Next
        ClientSize = New Size(600, 400)
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.Manual
        Controls.Add(Panel2)
        Controls.Add(Panel1)
        Name = "frmOpcionesCaja"
        ResumeLayout(False)
    End Sub

    Private Sub Elegir(ByVal valor As String)
        Accion = valor
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub cmdDevolucion_Click(sender As Object, e As EventArgs) Handles cmdDevolucion.Click
        Elegir("traer")
    End Sub

    Private Sub cmdModificacion_Click(sender As Object, e As EventArgs) Handles cmdModificacion.Click
        Elegir("traermodif")
    End Sub

    Private Sub cmdCambioCliente_Click(sender As Object, e As EventArgs) Handles cmdCambioCliente.Click
        Elegir("cliente")
    End Sub

    Private Sub cmdPresupuesto_Click(sender As Object, e As EventArgs) Handles cmdPresupuesto.Click
        Elegir("presupuesto")
    End Sub

    Private Sub cmdBorrar_Click(sender As Object, e As EventArgs) Handles cmdBorrar.Click
        Elegir("borrar")
    End Sub

    ''' <summary>Los días de caducidad, de tarjeta regalo y de devolución, en sus etiquetas.</summary>
    Private Sub frmOpcionesCaja_Load(sender As Object, e As EventArgs) Handles Me.Load
        lbldiasCad.Text = CStr(slDiasCad.Value)
        lblDiasTarjetaRegalo.Text = CStr(slCadTarjetaRegalo.Value)
        lblDiasDevolucion.Text = CStr(slDiasDevolucion.Value)
    End Sub

    ''' <summary>Gastos y conteo de cierre son los módulos de caja que abre también la caja de copas (038): no están aquí.</summary>
    Private Sub cmdGastos_Click(sender As Object, e As EventArgs) Handles cmdGastos.Click
        Using frm As New GastosRetiradas.frmGastos(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber, GlobalState.ReceiptType)
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub cmdConteoCierre_Click(sender As Object, e As EventArgs) Handles cmdConteoCierre.Click
        Using frm As New ConteoCierreCaja.frmPrincipal(GlobalState.Connection, GlobalState.DocumentSeries, GlobalState.DocumentNumber, GlobalState.ReceiptType)
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>Caja inicial, observaciones, arreglos pendientes, vales descuento y tarjetas regalo: sus módulos no están en el repositorio.</summary>
    Private Sub ModuloNoIncluido(sender As Object, e As EventArgs) Handles cmdCajaInicial.Click, cmdObservaciones.Click, cmdArreglosPendientes.Click, cmdValeDescuento.Click, cmdTarjetasRegalo.Click
        Using frm As New ModuloAusente(CType(sender, Button).Text)
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>El manual, como la ayuda de la caja (su nombre es un texto oculto).</summary>
    Private Sub cmd_Ayuda_Click(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click
        Dim manual As String = Application.StartupPath & StringTable.GetText(68852)
        If IO.File.Exists(manual) Then Process.Start(manual)
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

End Class
End Namespace
