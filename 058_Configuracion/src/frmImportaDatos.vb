' Lets the user pick an Excel workbook and opens frmImportacion with the shared OleDb connection,
' the file path and the clicked button's caption in upper case. The constructor stores the
' connection and the coloring and resizing helpers, themes and scales the form, then derives a
' database name from the connection. Load uses that name to hide the services button for one
' database. Mouse-move handlers put a hint for each button in txtHelp.
Imports System.Data.OleDb
Imports System.IO
Imports UtilidadesNet

Public Class frmImportaDatos
    Dim conn As OleDbConnection
    Private ColorProvider As ColorearNet
    Private TamaNet As RedimensionarNet
    ''' <summary>
    ''' Upper-cased database name, set once in the constructor so it is ready before Load reads it.
    ''' </summary>
    Private nombre_equipo As String

    Public Sub New(ByVal conexion As OleDbConnection, ByVal col As ColorearNet, ByVal tam As RedimensionarNet)
        conn = conexion
        ColorProvider = col
        TamaNet = tam

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        'colorear el formulario
        ColorProvider.ColorearFormulario(Me)
        'adaptar las dimensiones a la resolucion
        Dim ancho, alto As Double
        TamaNet.ObtenerDimensiones(ancho, alto)
        TamaNet.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        ancho = Me.Width
        alto = Me.Height

        ' Must run after conn is assigned, since obtenerNombreBD reads it.
        nombre_equipo = obtenerNombreBD()

    End Sub


    Public Function obtenerNombreBD() As String
        Dim nombre_bd As String = ""

        ' Takes the file name before its first dot, e.g. DataSource "C:\datos\empresa.mdb" gives
        ' "empresa", returned as "EMPRESA".
        nombre_bd = Split(Path.GetFileName(conn.DataSource), ".")(0)

        ' A connection string naming a catalog points at a server database, so conn.Database
        ' replaces the file-based name.
        If LCase(conn.ConnectionString).Contains("catalog=") Or LCase(conn.ConnectionString).Contains("initial catalog=") Then
            nombre_bd = conn.Database
        End If

        Return UCase(nombre_bd)
    End Function

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        ' oculta la ventana
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves all three import buttons, and the caption of the clicked button becomes
    ''' the import kind.
    ''' </summary>
    Private Sub cmd_Productos_Click(sender As Object, e As EventArgs) Handles cmdServicios.Click, cmdClientes.Click, cmdProductos.Click
        seleccionarArchivo(sender)
    End Sub

    Private Sub seleccionarArchivo(ByVal cmd As Button)

        Try

            selArchivo.Title = "Seleccione archivo para importar datos"
            selArchivo.InitialDirectory = "C:\"
            selArchivo.Filter = "Archivos Excel (*.XLS)|*.XLS|Libros Excel (*.XLSX)|*.XLSX"

            If selArchivo.ShowDialog = DialogResult.OK Then

                Select Case selArchivo.FileName

                    Case ""
                        MsgBox("Debe seleccionar un archivo")

                    Case Else

                        ' Using disposes the import dialog once it closes.
                        Using ventana As New frmImportacion(conn, selArchivo.FileName, UCase(cmd.Text), ColorProvider, TamaNet)

                            Dim res = ventana.ShowDialog
                        End Using

                End Select
            End If

        Catch ex As Exception
            ' Any failure here, including one raised inside frmImportacion, is only shown to the
            ' user.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub frmImportaDatos_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Keeps the separator 20 pixels above the bottom of the primary screen's working area.
        SeparacionInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - SeparacionInferior.Size.Height - 20
        If nombre_equipo = "FENNEVEL" Then
            cmdServicios.Visible = False
        End If
        LineaHorizontal1.ColorLinea = ColorProvider.ObtenerColor_Barras
    End Sub
     
    Private Sub cmdClientes_MouseMove(sender As Object, e As MouseEventArgs) Handles cmdClientes.MouseMove
        txtHelp.Text = "Este menú le permite importar y actualizar clientes en el programa desde documentos externos (.xls o .xlsx)"
    End Sub
     

    Private Sub cmdProductos_MouseMove(sender As Object, e As MouseEventArgs) Handles cmdProductos.MouseMove
        txtHelp.Text = "Esta opción de menú permite importar y actualizar productos en el programa desde documentos externos."
    End Sub

    Private Sub cmdServicios_MouseMove(sender As Object, e As MouseEventArgs) Handles cmdServicios.MouseMove
        txtHelp.Text = "Seleccione esta opción para importar y actualizar servicios en el programa desde documentos externos"
    End Sub
End Class
