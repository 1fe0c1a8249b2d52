' Fills the import form's source list with the column names of the first user table in a Jet
' database at DatabasePath, and shows the field-mapping panel that matches DestinationTable. On
' load, the panel layout runs first, then the column load. LoadSourceColumns asks
' GetFirstTableName for the table, and each of them opens its own connection. Any failure during
' the column load shows a message and closes the form.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D

Imports UtilidadesNet


Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmd_Cliente_Telefono As System.Windows.Forms.Button
    Friend WithEvents cmd_Cliente_Cif As System.Windows.Forms.Button
    Friend WithEvents picNo_Comercial As System.Windows.Forms.PictureBox
    Friend WithEvents picOK_Comercial As System.Windows.Forms.PictureBox
    Friend WithEvents cmd_Cliente_Apellidos As System.Windows.Forms.Button
    Friend WithEvents picNo_Nombre As System.Windows.Forms.PictureBox
    Friend WithEvents picOK_Nombre As System.Windows.Forms.PictureBox
    Friend WithEvents cmd_Cliente_Nombre As System.Windows.Forms.Button
    Friend WithEvents cmdNOServ_Impuesto As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOKServ_Impuesto As System.Windows.Forms.PictureBox
    Friend WithEvents cmdServ_Impuesto As System.Windows.Forms.Button
    Friend WithEvents cmdNOServ_Precio As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOKServ_Precio As System.Windows.Forms.PictureBox
    Friend WithEvents cmdServ_Precio As System.Windows.Forms.Button
    Friend WithEvents cmdNOServ_Descripcion As System.Windows.Forms.PictureBox
    Friend WithEvents cmdOKServ_Descripcion As System.Windows.Forms.PictureBox
    Friend WithEvents cmdServ_Descripcion As System.Windows.Forms.Button
    Friend WithEvents frProductos As System.Windows.Forms.Panel
    Friend WithEvents frServicios As System.Windows.Forms.Panel
    Friend WithEvents cmdImportar As System.Windows.Forms.Button
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents lblImportacionFinalizada As System.Windows.Forms.Label
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal

    Private Sub CancelButtonClick(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()

    End Sub
    Private Sub ImportFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ApplyPanelLayout()
        LoadSourceColumns()

        LineaHorizontal1.ColorLinea = _colorHelper.ObtenerColor_Barras

    End Sub
    ''' <summary>
    ''' Sizes the three mapping panels from Panel5, then shows and focuses the one panel that
    ''' matches DestinationTable. If DestinationTable matches none of the three names, none of the
    ''' panels is made visible.
    ''' </summary>
    Private Sub ApplyPanelLayout()
        frProductos.BackColor = Panel5.BackColor
        frProductos.Width = Panel5.Width
        frProductos.Left = 0
        frClientes.BackColor = Panel5.BackColor
        frClientes.Left = 0
        ' This copies frProductos.Size, so frProductos.Width has to be set from Panel5 first;
        ' otherwise the customers panel would keep the old width.
        frClientes.Size = frProductos.Size

        frServicios.BackColor = Panel5.BackColor
        ' The services panel takes the products panel's position, so both sit in the same place.
        frServicios.Location = frProductos.Location
        frServicios.Size = frProductos.Size

        Select Case DestinationTable
            Case "Productos"
                frProductos.Visible = True
                cmdProd_Nombre.Focus()
            Case "Clientes"
                frClientes.Visible = True
                cmd_Cliente_Nombre.Focus()
            Case "Servicios"
                frServicios.Visible = True
                cmdServ_Descripcion.Focus()
        End Select
    End Sub


    Private Sub LoadSourceColumns()
        ' The connection string is rebuilt in GetFirstTableName from the same DatabasePath, so
        ' both connections point at the same file.
        Dim conexionOleDb As String = "provider=Microsoft.Jet.OleDb.4.0;data source=" & DatabasePath & ";Persist Security Info=False"

        Dim ConOrigen As New OleDbConnection(conexionOleDb)

        Dim Tablas As String

        Dim cmd As OleDbCommand
        Dim dt As DataTable
        Dim da As OleDbDataAdapter
        Dim regAfectados As Integer
        Dim dcColumn As DataColumn

        Try
            'Abrimos la conexión:
            ConOrigen.Open()

            If ConOrigen.State = ConnectionState.Open Then
                'Tomamos el nombre de la primera tabla:
                Tablas = GetFirstTableName(DatabasePath)

                'Consulta sql, utilizando el nombre de la primera tabla:
                cmd = New OleDbCommand("SELECT * FROM [" & Tablas & "]", ConOrigen)
                dt = New DataTable
                da = New OleDbDataAdapter(cmd)
                'Finalmente llenamos el datatable con el contenido de la tabla de acces
                regAfectados = da.Fill(dt)
                'Una vez llenado el datatable, si deseamos saber los campos que posee:
                For Each dcColumn In dt.Columns
                    ' Only the column names are used from the filled table. Each one is appended
                    ' to lbOrigen in schema order.
                    Me.lbOrigen.Items.Add(dcColumn.ColumnName)
                Next


                'Liberamos recursos
                dt.Dispose()
                da.Dispose()
                cmd.Dispose()

            End If

        Catch ex As Exception
            ' On any error the user sees the message and the form closes, because it cannot work
            ' without the source columns.
            MsgBox("Se ha producido un error: " & ex.Message, MsgBoxStyle.Information)
            Me.Close()
        Finally
            ConOrigen.Dispose()
        End Try

    End Sub

    'Obtener el Nombre de la tabla
    Private Function GetFirstTableName(ByVal cadena As String) As String

        ' Stays empty if the open or the schema read fails, or if the database has no user tables,
        ' because Rows(0) then throws and the empty Catch swallows the error.
        Dim Tablas As String = ""

        Dim conexionOleDb As String = "provider=Microsoft.Jet.OleDb.4.0;data source=" & DatabasePath & ";Persist Security Info=False"

        Dim ConOrigen As New OleDbConnection(conexionOleDb)

        Try
            ConOrigen.Open()

            If ConOrigen.State = ConnectionState.Open Then
                ' The four restrictions are catalog, schema, table name and table type. Filtering
                ' on type "Table" returns only user tables, not views or system tables.
                Dim dt As DataTable = ConOrigen.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "Table"})
                ' The first row of the schema table is taken, so with several tables the choice
                ' depends on the order the provider returns them in.
                Tablas = CStr(dt.Rows(0)("TABLE_NAME"))


            End If

        Catch ex As Exception
        Finally
            ConOrigen.Dispose()
        End Try
        Return Tablas

    End Function


End Class
