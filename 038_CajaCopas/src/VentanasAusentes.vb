' Ventanas de la caja que su código abre: la reserva
' nueva, la vista previa del ticket al cobrar y el reenvío de una comanda a cocina. Escritas con lo que leen sus
' llamadores (frmCaja.Reservas, frmCobrar.Opciones, frmCaja.EnvioCocina), en la disposición más sencilla.
Imports App.CashDeskHelpers

''' <summary>Datos de una reserva nueva: cliente, fecha, hora y observaciones (frmCaja la convierte en mesa).</summary>
Public Class frmNuevaReserva
    Inherits Form

    ''' <summary>
    ''' Builds three small dialogs in code, each placed at the position its constructor gets. The
    ''' booking dialog copies its inputs into these public fields only when Aceptar is clicked, so a
    ''' cancelled dialog leaves them at their defaults. The ticket preview only formats the amounts
    ''' it receives. The kitchen dialog reads the sends of CurrentSaleNumber from envios_cocina and,
    ''' on Reenviar, sets the chosen send's impreso flag back to 0.
    ''' </summary>
    Public cargarVenta As Boolean = False
    Public numVentaReserva As Long = -1
    Public codCli As Long = -1
    Public fecha As Date = Date.Today
    Public hora As String = ""
    Public observaciones As String = ""

    Private ReadOnly _cliente As New TextBox With {.Name = "txtCliente"}
    Private ReadOnly _fecha As New DateTimePicker With {.Name = "dtpFecha", .Format = DateTimePickerFormat.Short}
    Private ReadOnly _hora As New TextBox With {.Name = "txtHora"}
    Private ReadOnly _observaciones As New TextBox With {.Name = "txtObservaciones", .Multiline = True, .Height = 60}

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size)
        StartPosition = FormStartPosition.Manual
        Location = posicion
        ' Half the given width with a floor of 360, so a width of 1024 gives 512 and a width of
        ' 600 gives 360.
        Size = New Size(Math.Max(tamaño.Width \ 2, 360), 320)
        Text = "Reserva"
        Dim y As Integer = 10
        ' Each label and control pair takes one row, and y grows by the control's height plus 10,
        ' so the 60-high notes box pushes the buttons further down.
        For Each par In {Tuple.Create("Cliente (código)", CType(_cliente, Control)), Tuple.Create("Fecha", CType(_fecha, Control)),
                         Tuple.Create("Hora", CType(_hora, Control)), Tuple.Create("Observaciones", CType(_observaciones, Control))}
            Controls.Add(New Label With {.Text = par.Item1, .Location = New Point(10, y + 3), .AutoSize = True})
            par.Item2.Location = New Point(130, y)
            par.Item2.Width = 200
            Controls.Add(par.Item2)
            y += par.Item2.Height + 10
        Next
        Dim aceptar As New Button With {.Name = "btnAceptar", .Text = "Aceptar", .Location = New Point(130, y), .DialogResult = DialogResult.OK}
        Dim cancelar As New Button With {.Name = "btnCancelar", .Text = "Cancelar", .Location = New Point(230, y), .DialogResult = DialogResult.Cancel}
        ' The handler runs as part of the click, before ShowDialog returns OK, so the fields are
        ' filled by the time the caller sees OK.
        AddHandler aceptar.Click, AddressOf Aceptar_Click
        Controls.AddRange({aceptar, cancelar})
        AcceptButton = aceptar
        CancelButton = cancelar
    End Sub

    Private Sub Aceptar_Click(sender As Object, e As EventArgs)
        ' Val reads only the leading number, so "12ab" gives 12 and an empty box gives 0, not -1.
        ' CLng then rounds, so "12.7" gives 13.
        codCli = CLng(Val(_cliente.Text))
        ' .Date drops the picker's time of day.
        fecha = _fecha.Value.Date
        hora = _hora.Text
        observaciones = _observaciones.Text
    End Sub
End Class

''' <summary>Vista previa del ticket al cobrar: base, impuesto, recargo, descuento y total.</summary>
Public Class frmVerTicket
    Inherits Form

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal izquierda As Integer, ByVal arriba As Integer,
                   ByVal importeBase As Double, ByVal importeIVA As Double, ByVal recargo As Double, ByVal descuento As Double)
        StartPosition = FormStartPosition.Manual
        Location = posicion
        Size = tamaño
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        Dim lineas As New ListBox With {.Name = "lstTicket", .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 11)}
        ' The label is left-aligned in 12 characters and the amount is right-aligned in 12. The
        ' monospace font keeps the columns lined up.
        lineas.Items.Add(String.Format("{0,-12}{1,12}", "Base", FormatNumber(importeBase, RoundingDigits)))
        lineas.Items.Add(String.Format("{0,-12}{1,12}", "Impuesto", FormatNumber(importeIVA, RoundingDigits)))
        lineas.Items.Add(String.Format("{0,-12}{1,12}", "Recargo", FormatNumber(recargo, RoundingDigits)))
        lineas.Items.Add(String.Format("{0,-12}{1,12}", "Descuento", FormatNumber(descuento, RoundingDigits)))
        ' Total is base plus tax plus surcharge minus discount, for example 100 + 21 + 0 - 5 =
        ' 116.
        lineas.Items.Add(String.Format("{0,-12}{1,12}", "Total", FormatNumber(importeBase + importeIVA + recargo - descuento, RoundingDigits)))
        Dim cerrar As New Button With {.Name = "btnCerrar", .Text = "Cerrar", .Dock = DockStyle.Bottom, .Height = 40, .DialogResult = DialogResult.Cancel}
        Controls.Add(lineas)
        Controls.Add(cerrar)
        CancelButton = cerrar
    End Sub
End Class

''' <summary>Reenvío a cocina: lista los envíos de la venta en curso (envios_cocina) y deja el elegido sin imprimir.</summary>
Public Class FrmReenvioCocina
    Inherits Form

    Private ReadOnly _envios As New ListBox With {.Name = "lstEnvios", .Dock = DockStyle.Fill}

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal empleado As Object, ByVal salon As String)
        StartPosition = FormStartPosition.Manual
        Location = posicion
        Size = tamaño
        Text = salon
        ' The positional ? takes CurrentSaleNumber, and the ids come back in ascending order. A
        ' Nothing reader leaves the list empty.
        Dim lector As DataTableReader = Connection2.ConsultaBD_DataTableReader("SELECT id FROM envios_cocina WHERE idventa = ? ORDER BY id", CurrentSaleNumber)
        If lector IsNot Nothing Then
            While lector.Read
                _envios.Items.Add(lector("id"))
            End While
            lector.Close()
        End If
        Dim reenviar As New Button With {.Name = "btnReenviar", .Text = "Reenviar", .Dock = DockStyle.Bottom, .Height = 40, .DialogResult = DialogResult.OK}
        Dim cerrar As New Button With {.Name = "btnCerrar", .Text = "Cerrar", .Dock = DockStyle.Bottom, .Height = 40, .DialogResult = DialogResult.Cancel}
        AddHandler reenviar.Click, AddressOf Reenviar_Click
        Controls.Add(_envios)
        Controls.Add(reenviar)
        Controls.Add(cerrar)
        CancelButton = cerrar
    End Sub

    Private Sub Reenviar_Click(sender As Object, e As EventArgs)
        ' With nothing selected no row changes, but the button's DialogResult still closes the
        ' form with OK.
        If _envios.SelectedItem Is Nothing Then Exit Sub
        ' OleDb binds parameters by position, so they must be added in the order of the ? marks:
        ' sale first, then send id.
        Using orden As New OleDb.OleDbCommand("UPDATE envios_cocina SET impreso = 0 WHERE idventa = ? AND id = ?", Connection)
            orden.Parameters.AddWithValue("@venta", CurrentSaleNumber)
            orden.Parameters.AddWithValue("@envio", _envios.SelectedItem)
            orden.ExecuteNonQuery()
        End Using
    End Sub
End Class
