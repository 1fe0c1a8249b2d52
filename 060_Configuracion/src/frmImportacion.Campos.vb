' Supports the import form. Two query helpers each read a single value over the shared
' _connection, from the clients or the products table, keyed by DestinationKey. A click handler
' toggles each field's ok/no indicators and returns a button's assigned source column to lbOrigen.
' A dispatcher picks the import routine from DestinationKey, and ReadColumnValue extracts and
' normalises one cell from a DataRow. DestinationKey and _connection are form state that must be
' set, with the connection open, before the query helpers run.
Imports Utilidades.Alertas
Imports Utilidades.Funciones
Imports System.Data.OleDb
Imports CONSTANTES = Utilidades.Constantes
Imports CONSTANTES_BBDD = Utilidades.ConstantesBBDD
Imports FICHEROS = Utilidades.Constantes.Ficheros
Imports EXTENSIONES = Utilidades.Constantes.Extensiones
Imports Utilidades.DataTables

Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#End Region

#Region "Funciones Base de datos"
    ''' <summary>
    ''' Returns the first column of the first clients row whose name field equals DestinationKey,
    ''' converted to Long; when no row matches, the default from CONSTANTES_BBDD.Longs is returned.
    ''' DestinationKey goes into the SQL text unchanged, so it must already form a valid SQL
    ''' literal.
    ''' </summary>
    Private Function GetRecordCount() As Long
        GetRecordCount = CONSTANTES_BBDD.Longs.VALOR_POR_DEFECTO
        Dim Comando As OleDbCommand
        Dim reader As OleDbDataReader

        Comando = New OleDbCommand("SELECT * FROM " + CONSTANTES_BBDD.Tablas.CLIENTES + " WHERE " +
                                   CONSTANTES_BBDD.Campos.NOMBRE + " = " + DestinationKey, _connection)
        ' The reader opens before the Try, so the Finally cleanup covers only the read and
        ' conversion steps.
        reader = Comando.ExecuteReader()

        Try
            If reader.Read() Then
                ' CLng throws when this column holds DBNull or a non-numeric value; the Finally
                ' block still closes the reader and disposes the command.
                GetRecordCount = CLng(reader.Item(0))
            End If
        Finally
            reader.Close()
            Comando.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Follows the same pattern as GetRecordCount but queries the products table, matching its code
    ''' field against DestinationKey.
    ''' </summary>
    Private Function GetRowTotal() As Long
        GetRowTotal = CONSTANTES_BBDD.Longs.VALOR_POR_DEFECTO
        Dim Comando As OleDbCommand
        Dim reader As OleDbDataReader

        Comando = New OleDbCommand("SELECT * FROM " + CONSTANTES_BBDD.Tablas.PRODUCTOS + " WHERE " +
                                   CONSTANTES_BBDD.Campos.CODIGO + " = " + DestinationKey, _connection)
        reader = Comando.ExecuteReader()

        Try
            If reader.Read() Then
                GetRowTotal = CLng(reader.Item(0))
            End If
        Finally
            reader.Close()
            Comando.Dispose()
        End Try
    End Function
#End Region

#Region "Funciones Generales"
    ''' <summary>
    ''' Cases match on the clicked button's Name, so one handler can serve every field button; the
    ''' Handles clause wires it to seven of them.
    ''' </summary>
    Private Sub ShowFieldStatus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdProd_Coste.Click, cmdProd_Impuesto.Click, cmdProd_Precio.Click, cmdProd_Nombre.Click,
                cmdServ_Impuesto.Click, cmdServ_Precio.Click, cmdServ_Descripcion.Click

        ' Stored in a form field so the clicked button stays reachable after this handler returns.
        _activeButton = CType(sender, Button)
        Select Case _activeButton.Name

            Case cmdProd_Nombre.Name
                ' Each branch inverts both pictures of a pair; if one was shown and the other
                ' hidden, they swap, flipping the field between ok and no.
                picOk_ProdNombre.Visible = Not picOk_ProdNombre.Visible
                picNo_ProdNombre.Visible = Not picNo_ProdNombre.Visible

            Case cmdProd_Precio.Name
                picOk_ProdPrecio.Visible = Not picOk_ProdPrecio.Visible
                picNO_ProdPrecio.Visible = Not picNO_ProdPrecio.Visible

            Case cmdProd_Impuesto.Name
                picOk_ProdImpuesto.Visible = Not picOk_ProdImpuesto.Visible
                picNO_ProdImpuesto.Visible = Not picNO_ProdImpuesto.Visible

            Case cmdProd_Coste.Name
                picOk_ProdCoste.Visible = Not picOk_ProdCoste.Visible
                picNO_ProdCoste.Visible = Not picNO_ProdCoste.Visible

            Case cmdProd_Stock.Name
                picOk_ProdStock.Visible = Not picOk_ProdStock.Visible
                picNO_ProdStock.Visible = Not picNO_ProdStock.Visible

            Case cmdProd_Codigo.Name
                picOk_ProdCBarras.Visible = Not picOk_ProdCBarras.Visible
                picNO_ProdCBarras.Visible = Not picNO_ProdCBarras.Visible

            Case cmdProd_Numero.Name
                picOK_Nombre.Visible = Not picOK_Nombre.Visible
                picNo_Nombre.Visible = Not picNo_Nombre.Visible

            Case cmd_Cliente_Apellidos.Name
                picOK_Comercial.Visible = Not picOK_Comercial.Visible
                picNo_Comercial.Visible = Not picNo_Comercial.Visible

            Case cmdCliente_Cif.Name
                picOK_Cif.Visible = Not picOK_Cif.Visible
                picNo_Cif.Visible = Not picNo_Cif.Visible

            Case cmdProd_Telefono.Name
                picOK_Telefono.Visible = Not picOK_Telefono.Visible
                picNo_Telefono.Visible = Not picNo_Telefono.Visible

            Case cmdServ_Movil.Name
                picOK_Movil.Visible = Not picOK_Movil.Visible
                picNo_Movil.Visible = Not picNo_Movil.Visible

            Case cmdProd_Email.Name
                picOK_Email.Visible = Not picOK_Email.Visible
                picNo_Email.Visible = Not picNo_Email.Visible

            Case cmdProd_Direccion.Name
                picOK_Direccion.Visible = Not picOK_Direccion.Visible
                picNo_Direccion.Visible = Not picNo_Direccion.Visible

            Case cmdProd_Poblacion.Name
                picOK_Poblacion.Visible = Not picOK_Poblacion.Visible
                picNo_Poblacion.Visible = Not picNo_Poblacion.Visible

            Case cmdProd_Provincia.Name
                picOK_Provincia.Visible = Not picOK_Provincia.Visible
                picNo_Provincia.Visible = Not picNo_Provincia.Visible

            Case cmd_CP.Name
                picOK_CP.Visible = Not picOK_CP.Visible
                picNO_CP.Visible = Not picNO_CP.Visible

            Case cmdServ_Descripcion.Name
                cmdOKServ_Descripcion.Visible = Not cmdOKServ_Descripcion.Visible
                cmdNOServ_Descripcion.Visible = Not cmdNOServ_Descripcion.Visible

            Case cmdServ_Precio.Name
                cmdOKServ_Precio.Visible = Not cmdOKServ_Precio.Visible
                cmdNOServ_Precio.Visible = Not cmdNOServ_Precio.Visible

            Case cmdServ_Impuesto.Name
                cmdOKServ_Impuesto.Visible = Not cmdOKServ_Impuesto.Visible
                cmdNOServ_Impuesto.Visible = Not cmdNOServ_Impuesto.Visible

        End Select

        ' A non-empty Tag holds the source column assigned to this button: it goes back into
        ' lbOrigen, the Tag is cleared, and the caption is cut before its first colon, e.g.
        ' "Precio: Columna3" becomes "Precio". The caption must contain a colon here, since
        ' IndexOf returning -1 makes Substring throw.
        If Not IsNothing(_activeButton.Tag) Then
            Dim indice = lbOrigen.Items.Add(_activeButton.Tag)
            _activeButton.Tag = Nothing
            _activeButton.Text = _activeButton.Text.Substring(0, _activeButton.Text.IndexOf(":"))
        End If

    End Sub

    Private Sub HandleSourceSelection(sender As System.Object, e As System.EventArgs)
        ' The XLS name constant imports products, the TXT constant imports clients, and any other
        ' value imports services.
        If DestinationKey = EXTENSIONES.XLS_NOMBRE Then
            ImportProducts()
        ElseIf DestinationKey = EXTENSIONES.TXT Then
            ImportClients()
        Else
            ImportServices()
        End If
    End Sub

    ''' <summary>
    ''' Returns a cell's content as text, cut to longitud characters when esTexto is true, or blank
    ''' when esTexto is false and the value is not numeric.
    ''' </summary>
    Private Function ReadColumnValue(ByVal lineadatos As DataRow, ByVal celda As String, ByVal longitud As Integer, ByVal esTexto As Boolean) As String
        Dim valor As String

        If Len(celda) > 0 Then
            ' A comma in celda names two columns whose values are joined with nothing between;
            ' only the first two names are used, e.g. "Calle,Numero" holding "Mayor" and "5" gives
            ' "Mayor5". DBNull cells count as empty.
            If InStr(celda, ",") > 0 Then
                Dim columna As String = Split(celda, ",")(0)
                valor = CStr(IIf(IsDBNull(lineadatos(columna)), "", lineadatos(columna)))
                columna = Split(celda, ",")(1)
                valor = CStr(valor & "" & IIf(IsDBNull(lineadatos(columna)), "", lineadatos(columna)))
            Else
                valor = CStr(IIf(IsDBNull(lineadatos(celda)), "", lineadatos(celda)))
            End If
        Else
            ' An empty column name yields "", which still passes through the text or numeric rule
            ' below.
            valor = ""
        End If

        If esTexto Then
            valor = Replace(valor, "", "")
            valor = Replace(valor, "", "")
            ' Keeps the first longitud characters, e.g. longitud 5 turns "Almacen" into "Almac".
            If Len(valor) > longitud Then valor = valor.Substring(0, longitud)
        Else
            ' Non-numeric values such as "abc", and the empty string, become "".
            If Not IsNumeric(valor) Then valor = ""
        End If

        Return valor
    End Function

#End Region

End Class
