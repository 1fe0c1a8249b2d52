' Lo que la ventana de cobro de la caja textil usa: su disposición (el diseñador no
' estaba: se crean todos sus controles y se muestran los del cobro en una disposición sencilla), elegir la forma de
' pago, terminar la venta, los trabajos de arreglo y la caja del terminal.

Namespace Caja_Textil
Partial Public Class frmCobrar

    Private _codFormaPago As String = ""

    Private ReadOnly Property codigoCaja As Long
        Get
            Return Billing.GlobalState.CashRegisterId
        End Get
    End Property

    ''' <summary>Crea los controles de la ventana y pone los del cobro: formas de pago, total, entrega, cambio y botones.</summary>
    Private Sub IncluirOrigenDestino()
        _components = New System.ComponentModel.Container()
        For Each p As System.Reflection.PropertyInfo In GetType(frmCobrar).GetProperties(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.DeclaredOnly)
            If p.CanWrite AndAlso GetType(System.ComponentModel.Component).IsAssignableFrom(p.PropertyType) AndAlso p.GetIndexParameters.Length = 0 AndAlso p.GetValue(Me) Is Nothing AndAlso p.PropertyType.GetConstructor(Type.EmptyTypes) IsNot Nothing Then
                Dim componente As Object = Activator.CreateInstance(p.PropertyType)
                If TypeOf componente Is Control Then CType(componente, Control).Name = p.Name
                p.SetValue(Me, componente)
            End If
        Next
        SuspendLayout()
        ClientSize = New Size(800, 520)
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.Manual
        KeyPreview = True
        lblNomFPago.SetBounds(10, 10, 480, 30)
        panelFormasPago.SetBounds(10, 45, 480, 460)
        panelFormasPago.NumFilasPanelInterno = 4
        panelFormasPago.NumColumnasPanelInterno = 3
        Dim y As Integer = 10
        For Each par In {(Label2, txtTotal, "Total"), (Label3, txtEntrega, "Entrega"), (Label9, txtCambio, "Cambio")}
            par.Item1.Text = par.Item3
            par.Item1.SetBounds(510, y, 280, 25)
            par.Item2.SetBounds(510, y + 25, 280, 30)
            par.Item2.TextAlign = HorizontalAlignment.Right
            y += 70
        Next
        txtTotal.ReadOnly = True
        txtCambio.ReadOnly = True
        chkImprimirTicket.Text = "Imprimir ticket"
        chkImprimirTicket.SetBounds(510, y, 280, 25)
        chk_Cajetin.Text = "Abrir cajón"
        chk_Cajetin.SetBounds(510, y + 30, 280, 25)
        cmdTerminarVenta.Text = "Terminar venta"
        cmdTerminarVenta.SetBounds(510, 380, 280, 50)
        cmdDeuda.Text = "Deuda"
        cmdDeuda.SetBounds(510, 380, 280, 50)
        cmdDeuda.Visible = False
        cmdSalirCobrar.Text = "Salir"
        cmdSalirCobrar.SetBounds(510, 450, 280, 50)
        Controls.AddRange({lblNomFPago, panelFormasPago, Label2, txtTotal, Label3, txtEntrega, Label9, txtCambio, chkImprimirTicket, chk_Cajetin, cmdTerminarVenta, cmdDeuda, cmdSalirCobrar})
        For Each lbl In {chk_Recogida, txtCantTrabajos, lblTrabajos, cmdGuarNumTrabajos}
            lbl.SetBounds(10, 480, 100, 25)
        Next
        ResumeLayout(False)
    End Sub

    Private Sub frmCobrar_Load(sender As Object, e As EventArgs) Handles Me.Load
        AddHandler Me.KeyDown, AddressOf HandleShortcutKeyDown
        LoadPaymentMethods()
        txtEntrega.Text = txtTotal.Text
    End Sub

    Private Sub botonBoton_Click(sender As Object, contenedor As PanelTactil.ObjetoPanel)
        With CType(contenedor.Valor, Billing.GlobalState.PaymentMethod)
            SeleccionFPago(.Id, .Nombre)
        End With
    End Sub

    ''' <summary>La forma de pago elegida (FormasDePago).</summary>
    Private Sub SeleccionFPago(ByVal codigo As String, ByVal nombre As String)
        _codFormaPago = codigo
        _notes = nombre
        lblNomFPago.Text = nombre
    End Sub

    ''' <summary>
    ''' Termina la venta: la entrega cubre el total (si no, avisa), guarda la venta como cerrada (Ventas_Cerradas) con su
    ''' forma de pago y deja el total, la entrega y el cambio para la caja.
    ''' </summary>
    Private Sub cmdTerminarVenta_Click(sender As Object, e As EventArgs) Handles cmdTerminarVenta.Click
        If _codFormaPago = "" Then
            MsgBox("Elija la forma de pago", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        Dim total As Double = If(IsNumeric(txtTotal.Text), CDbl(txtTotal.Text), 0)
        Dim entrega As Double = If(IsNumeric(txtEntrega.Text), CDbl(txtEntrega.Text), 0)
        If entrega < total Then
            MsgBox("La entrega no cubre el total", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If
        _changeDue = total
        _subtotal = entrega
        _grandTotal = Math.Round(entrega - total, 2)
        txtCambio.Text = FormatNumber(_grandTotal, Billing.GlobalState.DecimalPlaces)
        _voucherCount = Billing.GlobalState.MaxRecords
        Billing.GlobalState.Connection2.GrabacionBD("INSERT INTO Ventas_Cerradas (NumVenta, NumFactura, EsBoleta, Fecha, FormaPago) VALUES (?, ?, ?, ?, ?)",
                                            Billing.GlobalState.MaxRecords, _voucherCount, _isSaved, SaleDate.ToString("yyyy-MM-dd"), _codFormaPago)
        If chk_Cajetin.Checked Then Billing.GlobalState.CurrentSale.AbrirCajetin(Billing.GlobalState.Connection2, Billing.GlobalState.Connection)
        DialogResult = DialogResult.OK
        Close()
    End Sub

    ''' <summary>Los arreglos de la venta en curso (líneas de tipo ARREGLO de Factura_Temp).</summary>
    Private Function cantidadTrabajos() As Integer
        Dim dr As DataTableReader = Billing.GlobalState.Connection2.ConsultaBD_DataTableReader("SELECT COUNT(*) AS Trabajos FROM Factura_Temp WHERE FACTURA = ? AND TIPO_ITEM = 'ARREGLO'", Billing.GlobalState.MaxRecords)
        Dim n As Integer = 0
        If dr.Read Then n = dr("Trabajos")
        dr.Close()
        Return n
    End Function

End Class
End Namespace
