' El ticket regalo de una venta: muestra sus líneas (Factura_Temp) sin precios e
' Imprimir las manda a la impresora de tickets (la de la caja, o "Ticket").

Namespace Caja_Textil
Public Class frmTicketRegalo
    Inherits Form

    Private ReadOnly _numFactura As Long
    Private ReadOnly _conexion As OleDbConnection
    Friend WithEvents gridLineas As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Friend WithEvents cmdImprimir As New Button With {.Text = "Imprimir", .Dock = DockStyle.Bottom, .Height = 45}
    Friend WithEvents cmdSalir As New Button With {.Text = "Salir", .Dock = DockStyle.Bottom, .Height = 45}

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Size, ByVal posicion As Point, ByVal idiomaTrad As String, ByVal numFactura As Long, ByVal esTicket As Boolean, ByVal esBoleta As Boolean)
        _conexion = conexion
        _numFactura = numFactura
        Text = "Ticket regalo " & numFactura
        StartPosition = FormStartPosition.Manual
        Location = posicion
        Size = If(tamaño.IsEmpty, New Size(500, 400), tamaño)
        Controls.Add(gridLineas)
        Controls.Add(cmdImprimir)
        Controls.Add(cmdSalir)
        Dim lineas As New DataTable
        ' The single ? placeholder is positional under OleDb, so the parameter name is ignored and
        ' only its order counts. CUENTA is aliased as COLOR because TextoTicket reads that column
        ' by that name.
        Using adaptador As New OleDbDataAdapter("SELECT CODIGO, TALLA, CUENTA AS COLOR, CANTIDAD_VENDIDA FROM Factura_Temp WHERE FACTURA = ? ORDER BY LINEA", conexion)
            adaptador.SelectCommand.Parameters.AddWithValue("@factura", numFactura)
            adaptador.Fill(lineas)
        End Using
        ' TextoTicket casts this DataSource back to a DataTable, so it must stay the table filled
        ' here.
        gridLineas.DataSource = lineas
    End Sub

    ''' <summary>El texto del ticket: el número de la venta, cada línea con sus unidades, talla y color, sin precios, y el pie.</summary>
    Public Function TextoTicket() As String
        ' For sale 12 with one line of 2 units, code A1, size M and colour Rojo, the text is
        ' "TICKET REGALO", "Venta 12" and then "2 x A1 M Rojo", one per line.
        Dim texto As New Text.StringBuilder("TICKET REGALO" & vbLf & "Venta " & _numFactura & vbLf)
        For Each fila As DataRow In CType(gridLineas.DataSource, DataTable).Rows
            texto.Append(fila("CANTIDAD_VENDIDA") & " x " & fila("CODIGO") & " " & fila("TALLA") & " " & fila("COLOR") & vbLf)
        Next
        ' The footer line is added only when ReportFooter has text.
        If Billing.GlobalState.ReportFooter.Length > 0 Then texto.Append(Billing.GlobalState.ReportFooter & vbLf)
        Return texto.ToString
    End Function

    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles cmdImprimir.Click
        ' When PrinterName is Nothing or empty, the text goes to the printer named "Ticket". The
        ' form then closes after sending.
        Impresoras.RawPrinterHelper.SendStringToPrinter(If(String.IsNullOrEmpty(Billing.GlobalState.PrinterName), "Ticket", Billing.GlobalState.PrinterName), TextoTicket())
        Close()
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Close()
    End Sub
End Class
End Namespace
