' El historial de un cliente. Los cobros de las cajas (061 frmCobrar.ShowClientHistory, 038 frmCobrar.ShowPurchaseHistory)
' lo abren con sus ventas (tabla Ventas), a la derecha del panel del cobro y de su mismo tamaño; la historia clínica (041)
' y las clínicas (045) con el Redimensionar y el paciente, y ven todos sus textos (Vet_AtributoTexto) por fecha.
' Su diseño es el más sencillo: la rejilla y un botón para volver.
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
            Mostrar(conexion, "SELECT codigoVenta AS Venta, fechaVenta AS Fecha FROM Ventas WHERE codigoCliente = ? ORDER BY fechaVenta DESC, codigoVenta DESC", codCliente)
        End Sub

        ''' <summary>
        ''' Todo el historial de texto del paciente, de todas las secciones, por fecha (041 y 045, que lo abren con el
        ''' Redimensionar, el idioma, la granja, el profesional y el paciente). Sólo el paciente cambia lo que se muestra.
        ''' Los argumentos van sin tipo: 045 pasa campos Object, y así esta forma no se confunde con la de los cobros.
        ''' </summary>
        Public Sub New(conexion As OleDbConnection, disco As Object, proc As Object, tamaño As Object, idiomaTrad As Object,
                       codigoGranja As Object, esGranja As Object, profesional As Object, paciente As Object)
            Text = "Historial"
            StartPosition = FormStartPosition.CenterScreen
            Size = New Size(640, 480)
            Controls.AddRange(New Control() {gridVentas, cmdSalir})
            Mostrar(conexion, "SELECT Vet_Atributo.Nombre AS Seccion, Fecha_Texto AS Fecha, Texto FROM Vet_AtributoTexto, Vet_Atributo " &
                    "WHERE idVet_Clientes=? AND Vet_AtributoTexto.idVet_Atributo=Vet_Atributo.idVet_Atributo ORDER BY Fecha_Texto", paciente)
        End Sub

        ''' <summary>Llena la rejilla con la consulta y su único parámetro.</summary>
        Private Sub Mostrar(conexion As OleDbConnection, consulta As String, valor As Object)
            Using orden As New OleDbCommand(consulta, conexion)
                orden.Parameters.AddWithValue("?", valor)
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
