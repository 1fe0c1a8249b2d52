' El historial de compras de un cliente que abren los cobros de las cajas (061 frmCobrar.ShowClientHistory, 038
' frmCobrar.ShowPurchaseHistory): sus ventas (tabla Ventas), a la derecha del panel del cobro y de su mismo tamaño.
' El primer commit no la trae; su diseño es el más sencillo: la rejilla de ventas y un botón para volver.
Imports System.Data.OleDb

Namespace Clientes
    Public Class frmHistorial
        Inherits Form

        Friend WithEvents gridVentas As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
        Friend WithEvents cmdSalir As New Button With {.Text = "Volver", .Dock = DockStyle.Bottom, .Height = 48}

        ''' <summary>
        ''' El cuarto argumento (el tamaño de pantalla o el ajuste del historial del llamador) no cambia lo que se muestra;
        ''' izquierda es el borde del panel del cobro, que la ventana no pasa.
        ''' </summary>
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, ajuste As Object, posicion As Point, tamaño As Size,
                       izquierda As Integer, codCliente As Long, nombreCliente As String)
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            StartPosition = FormStartPosition.Manual
            Location = posicion
            Size = tamaño
            Text = nombreCliente
            Controls.AddRange(New Control() {gridVentas, cmdSalir})
            Call New Utilidades.Colorear(conexion, disco, proc, "Clientes_frmHistorial").ColorearFormulario(Me)
            Using orden As New OleDbCommand("SELECT codigoVenta AS Venta, fechaVenta AS Fecha FROM Ventas WHERE codigoCliente = ? ORDER BY fechaVenta DESC, codigoVenta DESC", conexion)
                orden.Parameters.AddWithValue("?", codCliente)
                Dim tabla As New DataTable
                Call New OleDbDataAdapter(orden).Fill(tabla)
                gridVentas.DataSource = tabla
            End Using
        End Sub

        Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
            Close()
        End Sub
    End Class
End Namespace
