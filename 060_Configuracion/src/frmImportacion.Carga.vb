' On load, the form shows the mapping panel that matches DestinationKey and fills lbOrigen with
' the column names of the first table in the source file at _sourceFilePath. ApplyLayout sizes the
' three panels from frProductos, so they share one footprint, and makes only the chosen one
' visible. LoadOrigenColumns and GetFirstTableName each open their own OleDb connection, built the
' same way from cnx1, the path and tipoBB. Any failure while reading the file shows a message box
' and closes the form.
#Region "Imports"

Imports System.Data.OleDb

#End Region

Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#End Region

#Region "Form"

    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ApplyLayout()
        LoadOrigenColumns()

    End Sub

#End Region


#Region "Metodos/Funciones"


    Private Sub ApplyLayout()

        Me.BackColor = _barsColor

        ' frProductos
        frProductos.BackColor = Panel5.BackColor
        frProductos.Width = Panel5.Width
        frProductos.Left = 1

        ' frClientes
        frClientes.BackColor = Panel5.BackColor
        frClientes.Left = 1
        frClientes.Size = frProductos.Size

        ' frServicios
        frServicios.BackColor = Panel5.BackColor
        frServicios.Location = frProductos.Location
        frServicios.Size = frProductos.Size

        ' For any other key, every panel keeps its designer visibility and nothing gets focus.
        Select Case DestinationKey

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

    Private Sub LoadOrigenColumns()

        Dim cadenaCnx As String = cnx1 & _sourceFilePath & tipoBB
        Dim myConnection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(cadenaCnx)

        Dim MyData2 As DataTable
        Try

            myConnection.Open()

            If myConnection.State = ConnectionState.Open Then
                Dim Consulta1 As OleDbCommand
                Dim mySelectQuery1 As String

                ' If no table name comes back, the resulting "SELECT * FROM " fails, and the catch
                ' closes the form.
                mySelectQuery1 = GetFirstTableName(_sourceFilePath)
                Consulta1 = New OleDbCommand("SELECT * FROM " & mySelectQuery1, myConnection)

                MyData2 = New DataTable
                Dim miDataAdapter2 As New OleDbDataAdapter(Consulta1)
                Dim numeroRegs As Integer
                numeroRegs = miDataAdapter2.Fill(MyData2)

                ' listado de campos
                For Each dcColumn As DataColumn In MyData2.Columns
                    ' Only the schema matters here; the loaded rows are never read.
                    lbOrigen.Items.Add(dcColumn.ColumnName)
                Next


                MyData2.Dispose()

                miDataAdapter2.Dispose()

                Consulta1.Dispose()
            End If
        Catch myException As Exception

            MsgBox("Error: " & myException.Message, MsgBoxStyle.Exclamation, TITULOAPLICACION)

            Me.Close()


            ' After Close, this leaves the method with the list empty or partly filled.
            Exit Sub

        Finally
            myConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' The path comes from _sourceFilePath, not from the argument; an empty string is returned when
    ''' the open or lookup fails.
    ''' </summary>
    Private Function GetFirstTableName(ByVal cadena As String) As String

        Dim tablas As String = ""

        Dim cadenaConexion As String = cnx1 & _sourceFilePath & tipoBB

        Dim schemaTables As DataTable

        Dim conexion As New OleDbConnection(cadenaConexion)
        Try
            conexion.Open()

            If conexion.State = ConnectionState.Open Then

                ' The restriction array is catalog, schema, table name and type, so only user
                ' tables are listed; item 2 of a row is TABLE_NAME.
                schemaTables = conexion.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
                ' With no tables, Rows(0) throws; the empty catch leaves tablas as "".
                tablas = CStr(schemaTables.Rows(0).Item(2))

            End If
        Catch myException As Exception

        Finally
            conexion.Dispose()
        End Try
        Return tablas
    End Function


#End Region

End Class
