' Lists the sales invoices of a date range in grid_Facturas and handles clicks on those rows,
' either to resend a sale's message or to show and copy its QR text. CargarDatos builds the query
' from the two date pickers and the optional series filter, adds one row per invoice and then
' calls OcultarColumnas_Facturas to set the column order. The click handler reads the id, type and
' closed state back from those cells. The flag direcciones_AlbFra decides which id column, which
' file suffix and which tipo value it uses. ObtenerErrorRecepcion reads an error code from a
' reception XML file and turns it into text through ObtenerDescripcionError.
Imports System.IO
Imports ThoughtWorks.QRCode
Imports ThoughtWorks.QRCode.Codec.Util
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml

Partial Public Class frmConsultaFacturasVF
    Inherits System.Windows.Forms.Form

    Dim sql As String
    ''' <summary>
    ''' When True, the click handler takes the id from tip_idven, adds _alb to message file names,
    ''' uses tipo=2 in the update and calls btnTicket_Click; ObtenerErrorRecepcion also appends
    ''' sufijo_recepcion_vf_alb.
    ''' </summary>
    Dim direcciones_AlbFra As Boolean
    ''' <summary>
    ''' Format string applied to both date pickers; the result is placed inside quotes in the query,
    ''' so it must yield a date literal the database accepts.
    ''' </summary>
    Friend _FormatoFecha As String
    Dim codigo_factura As String
    ''' <summary>
    ''' Set from the clicked row's fecha cell whenever its QR_web text is not empty.
    ''' </summary>
    Dim codigo_abono As String
    ''' <summary>
    ''' Series filter for CargarDatos: an empty string lists every series, otherwise only rows whose
    ''' numserie matches exactly.
    ''' </summary>
    Dim numserie As String

    Private Sub CargarDatos()
        ' idventasfactura_origen comes back only for rows whose tipo_factura equals
        ' gTipoFacturaRectificativa and is null for the rest; between makes both date bounds
        ' inclusive.
        sql = "select f.idventasfactura, " _
        & "(case when f.tipo_factura ='" & gTipoFacturaRectificativa & "' then f.idventasfactura_origen else null end) as idventasfactura_origen, " _
        & "f.numserie, f.fecha, f.cifcliente, f.nombrecliente, f.nifprov, f.nomprov, f.cuenta_cliente, f.dir, " _
        & "f.baseimpo, f.totaliva, f.carg_equiv, " _
        & "f.idventasfactura_rectificativa, f.numserie_rectificativa, f.fecha_rectificativa  " _
        & " from ventas_factura f" _
        & " where f.fecha between '" & Format(dpDesde.Value, _FormatoFecha) & "' and '" & Format(dpHasta.Value, _FormatoFecha) & "'"
        If numserie.Length > 0 Then
            ' Single quotes are doubled so a series such as A'1 becomes A''1 inside the literal.
            sql &= " and f.numserie='" & numserie.Replace("'", "''") & "'"
        End If
        ' Rows come grouped by series, newest id first within each series.
        sql &= " order by f.numserie desc,f.idventasfactura desc;"

        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader(sql)
        Dim idx As Integer

        While dr.Read()
            'cargo los datos
            idx = grid_Facturas.Rows.Add()

            grid_Facturas.Rows(idx).Cells("idventasfactura").Value = dr("idventasfactura")
            ' tip_idven receives the same id; the click handler reads this cell instead of
            ' idventasfactura when direcciones_AlbFra is True.
            grid_Facturas.Rows(idx).Cells("tip_idven").Value = dr("idventasfactura")
            ' Null text columns become empty strings and null amounts become 0, so the cells never
            ' hold DBNull.
            grid_Facturas.Rows(idx).Cells("cifcliente").Value = IIf(IsDBNull(dr("cifcliente")), "", dr("cifcliente"))
            grid_Facturas.Rows(idx).Cells("nombrecliente").Value = IIf(IsDBNull(dr("nombrecliente")), "", dr("nombrecliente"))
            grid_Facturas.Rows(idx).Cells("fecha").Value = IIf(IsDBNull(dr("fecha")), "", dr("fecha"))
            Dim aux As String = IIf(IsDBNull(dr("nifprov")), "", dr("nifprov"))
            ' A non-empty nifprov whose lower-cased text contains gIVA_Extranjero is shown as
            ' gOPERACION_A_EXTRANJERO; any other non-empty value keeps its text and paints the
            ' whole row LightSalmon, while an empty value leaves the default colour.
            If aux.Length > 0 Then
                If aux.ToLower.Contains(gIVA_Extranjero) Then
                    aux = gOPERACION_A_EXTRANJERO
                Else
                    grid_Facturas.Rows(idx).DefaultCellStyle.BackColor = Color.LightSalmon
                End If
            End If
            grid_Facturas.Rows(idx).Cells("nifprov").Value = aux

            grid_Facturas.Rows(idx).Cells("cuenta_cliente").Value = IIf(IsDBNull(dr("cuenta_cliente")), "", dr("cuenta_cliente"))
            grid_Facturas.Rows(idx).Cells("dir").Value = IIf(IsDBNull(dr("dir")), "", dr("dir"))
            grid_Facturas.Rows(idx).Cells("nomprov").Value = IIf(IsDBNull(dr("nomprov")), "", dr("nomprov"))
            grid_Facturas.Rows(idx).Cells("baseimpo").Value = IIf(IsDBNull(dr("baseimpo")), 0, dr("baseimpo"))
            grid_Facturas.Rows(idx).Cells("totaliva").Value = IIf(IsDBNull(dr("totaliva")), 0, dr("totaliva"))
            ' cerrado starts empty; the click handler passes it on to frmReenvioTB and to the
            ' VeriFactu send routines.
            grid_Facturas.Rows(idx).Cells("cerrado").Value = ""

        End While
        ' The reader is closed before the grid layout is changed.
        dr.Close()

        'Ocultamos columnas
        OcultarColumnas_Facturas()

        'Mostramos totales
        Dim impuestos, total As Double
        ' The totals are set to zero here, not summed from the loaded rows.
        impuestos = 0
        total = 0
        lblTotal.Text = total
        lblTotalImpuestos.Text = impuestos

        'Cambiamos los estilos del grid
        For Each column As DataGridViewColumn In grid_Facturas.Columns
            ' Headers of cifcliente, fecha, nifprov and nomprov keep their alignment; every other
            ' header is centred.
            If grid_Facturas.Columns("cifcliente").Index = column.Index Or grid_Facturas.Columns("fecha").Index = column.Index Or grid_Facturas.Columns("nifprov").Index = column.Index Or grid_Facturas.Columns("nomprov").Index = column.Index Then
            Else
                column.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only sets DisplayIndex for eleven columns and leaves visibility unchanged; each assignment
    ''' shifts the other columns, so the order of these lines matters.
    ''' </summary>
    Private Sub OcultarColumnas_Facturas()
        grid_Facturas.Columns("idventasfactura").DisplayIndex = 0
        grid_Facturas.Columns("tip_idven").DisplayIndex = 1
        grid_Facturas.Columns("numserie").DisplayIndex = 2
        grid_Facturas.Columns("cuenta_cliente").DisplayIndex = 3
        grid_Facturas.Columns("cod_ticket").DisplayIndex = 4
        grid_Facturas.Columns("fecha").DisplayIndex = 5
        grid_Facturas.Columns("nifprov").DisplayIndex = 6
        grid_Facturas.Columns("dir").DisplayIndex = 7
        grid_Facturas.Columns("TiWeb").DisplayIndex = 8
        grid_Facturas.Columns("totaliva").DisplayIndex = 9
        grid_Facturas.Columns("baseimpo").DisplayIndex = 10
    End Sub

    Private Sub grid_Facturas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Facturas.CellClick
        ' RowIndex is -1 for header clicks, which are ignored.
        If e.RowIndex > -1 Then
            Dim cerrado As String = grid_Facturas.Rows(e.RowIndex).Cells("cerrado").Value
            Dim id_tabla As Long = -1
            ' The id comes from idventasfactura by default, or from tip_idven when
            ' direcciones_AlbFra is True.
            If direcciones_AlbFra = False Then
                id_tabla = grid_Facturas.Rows(e.RowIndex).Cells("idventasfactura").Value
            Else
                id_tabla = grid_Facturas.Rows(e.RowIndex).Cells("tip_idven").Value
            End If

            codigo_factura = CStr(grid_Facturas.Rows(e.RowIndex).Cells("Tipo").Value)
            ' A click in the reenvioTB column resends the sale; a click in any other column shows
            ' the row's QR_web text.
            If e.ColumnIndex = grid_Facturas.Columns("reenvioTB").Index Then
                'REENVIAR INFO AL WS
                If codigo_factura.Length > 0 Then
                    ' Simplified invoices and their rectifications go through frmReenvioTB, which
                    ' needs the saved send message on disk; every other non-empty type is deleted
                    ' and sent again directly.
                    If codigo_factura = gTipoFacturaSimplificada Or codigo_factura = gTipoFacturaSimplificadaRectificativa Then
                        Dim path_limpio As String = Application.StartupPath & "\Mensaje_Envio_venta_" & id_tabla & ".xml"
                        If direcciones_AlbFra = True Then
                            path_limpio = Application.StartupPath & "\Mensaje_Envio_venta_" & id_tabla & "_alb.xml"
                        End If
                        If File.Exists(path_limpio) Then
                            Dim p_p As New Point(0, 0)
                            Dim s As New Size(645, 384)
                            Dim f As New frmReenvioTB(bd, p_p, s, id_tabla, cerrado, direcciones_AlbFra)
                            ' On OK, the btnTicket or btnFactura click handler is invoked, chosen
                            ' by direcciones_AlbFra, with Nothing as event args.
                            If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                                If direcciones_AlbFra = True Then
                                    btnTicket_Click(btnTicket, Nothing)
                                Else
                                    btnFactura_Click(btnFactura, Nothing)
                                End If
                            End If
                        Else
                            MsgBox("No se localiza el mensaje para hacer el reenvío. Es necesario ponerse en contacto con el administrador", MsgBoxStyle.Information, "Reenvío")
                        End If
                    Else
                        ' A missing file is simply skipped. Example: id 57 with direcciones_AlbFra
                        ' True deletes Mensaje_Envio_venta_57_alb.xml and
                        ' Mensaje_Envio_directorio2_venta_57_alb.xml from the startup folder.
                        Dim path_limpio As String = Application.StartupPath & "\Mensaje_Envio_venta_" & id_tabla & ".xml"
                        If direcciones_AlbFra = True Then
                            path_limpio = Application.StartupPath & "\Mensaje_Envio_venta_" & id_tabla & "_alb.xml"
                        End If
                        If File.Exists(path_limpio) Then
                            File.Delete(path_limpio)
                        End If
                        'borro tambien la copia del directorio 2
                        path_limpio = Application.StartupPath & "\Mensaje_Envio_directorio2_venta_" & id_tabla & ".xml"
                        If direcciones_AlbFra = True Then
                            path_limpio = Application.StartupPath & "\Mensaje_Envio_directorio2_venta_" & id_tabla & "_alb.xml"
                        End If
                        If File.Exists(path_limpio) Then
                            File.Delete(path_limpio)
                        End If
                        'ahora modificar la tabla y meter el evento original en la tabla
                        Dim sql_upds As String = "update ventas_factura set huella='' where idventasfactura=" & id_tabla & " and tipo=" & IIf(direcciones_AlbFra = False, 1, 2)
                        Dim res As Integer = bd.Update_BD_Local(gTABLA_GENERAL_LOG, "Reenvío manual", "", False, sql_upds, False, "", "", "", -1)
                        '01/02/2024 Añado validaciones para VERI*FACTU
                        If tipo_programa.ToLower.Contains(gTipoPrograma_Hosteleria) Or tipo_programa.ToLower.Contains(gTipoPrograma_hostelero_ESTRELLA) Or tipo_programa.ToLower.Contains(gTipoPrograma_hostelero_PICPOINT) Then
                            EnvioAutomaticoVeriFactu(id_tabla, cerrado, direcciones_AlbFra)
                        ElseIf tipo_programa.ToLower.Contains(gTipoPrograma_facturacion) Or tipo_programa.ToLower.Contains(gTipoPrograma_facturacion_lite) Or tipo_programa.ToLower.Contains(gTipoPrograma_facturacion_lite_3_1) Then
                            EnvioAutomaticoVeriFactu_Facturacion(id_tabla, cerrado, direcciones_AlbFra)
                        Else
                            '05/01/2024 para el programa de TPV lanzar envio automatico
                            EnvioAutomaticoVeriFactu_tpv(id_tabla, cerrado, direcciones_AlbFra)
                        End If

                        ' The same statement is logged again with a second description once the
                        ' send routine has returned.
                        res = bd.Update_BD_Local(gTABLA_GENERAL_LOG, "Reenvío manual realizado", "", False, sql_upds, False, "", "", "", -1)

                        Dim resp As MsgBoxResult = MsgBox("Se ha procedido a hacer un nuevo envío con normalidad." & vbCrLf _
                                                          & "Compruebe el resultado de de envio antes de volver a salir a hacer un reenvío", MsgBoxStyle.OkOnly, Nothing)
                    End If
                End If
            Else
                Dim cad As String = grid_Facturas.Rows(e.RowIndex).Cells("QR_web").Value
                ' An empty QR_web text leaves the panel untouched.
                If cad.Length > 0 Then
                    codigo_abono = grid_Facturas.Rows(e.RowIndex).Cells("fecha").Value
                    ' Text ending in '-' gets the CRC8 of the whole text appended before it is
                    ' shown.
                    If cad.Substring(cad.Length - 1) = "-" Then
                        'MODIFICAR SERIE PARA METER EL CRC
                        Dim res As String = ComprobacionQR_PG.CRC8.calculate(cad)
                        cad &= res.ToString
                    End If

                    ' The final text is copied to the clipboard and shown highlighted in TextBox1
                    ' inside Panel1.
                    My.Computer.Clipboard.SetText(cad)
                    Panel1.Visible = True
                    TextBox1.Text = cad
                    TextBox1.BackColor = Color.Yellow

                    ' Lays the controls out left to right with 5-pixel gaps: with Label6 at Left
                    ' 10 and Width 60, TextBox1 starts at 75, and with a TextBox1 width of 200 the
                    ' button starts at 280.
                    TextBox1.Left = Label6.Left + Label6.Width + 5
                    btnComprobar.Left = TextBox1.Left + TextBox1.Width + 5
                    Dim g As Boolean = TextBox1.Focus
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string when the folder or file is absent or no error code is present.
    ''' </summary>
    Private Function ObtenerErrorRecepcion(ByVal sec As String, ByVal tipo As String) As String
        'FUNCION QUE ME DEVUELVE LA DESCRIPCION DE ERROR DEL XML DE RECEPCION
        Dim retorno As String = ""
        ' The file is looked for only when the XML_Mensajes_Enviados folder exists, although the
        ' path built below points into the startup folder itself.
        If Directory.Exists(Application.StartupPath & "\XML_Mensajes_Enviados") Then
            Dim path As String = sec
            ' The type suffix goes first and the alb suffix after it. For example, a simplified
            ' rectification with direcciones_AlbFra True gives sec & sufijo_recepcion_vf_anul &
            ' sufijo_recepcion_vf_alb & extension_comun.
            If tipo = gTipoFacturaSimplificadaRectificativa Then
                path &= sufijo_recepcion_vf_anul
            ElseIf tipo = gTipoFacturaRectificativa Then
                path &= sufijo_recepcion_vf_R
            End If
            If direcciones_AlbFra = True Then
                path &= sufijo_recepcion_vf_alb
            End If

            path = Application.StartupPath & "\" & path & extension_comun
            If File.Exists(path) Then
                'Si esta cerrada leer el fichero de recepcion y coger el texto de error
                Dim doc As New XmlDocument
                ' With no resolver, external DTDs or entities referenced by the file are not
                ' fetched.
                doc.XmlResolver = Nothing
                doc.Load(path)
                ' Only the first CodigoError element is read.
                Dim txt_error As String = doc.GetElementsByTagName("CodigoError").Item(0).InnerText
                If txt_error.Length > 0 Then
                    'tenemos un error, buscamos su descripcion
                    retorno = ObtenerDescripcionError(txt_error)
                End If
            End If
        End If
        Return retorno
    End Function

    ''' <summary>
    ''' Maps the seven known transport and service codes to their global messages; any other code,
    ''' or an empty one, returns an empty string.
    ''' </summary>
    Public Function ObtenerDescripcionError(ByVal codError As String) As String
        Dim retorno As String = ""
        Select Case codError
            Case "Client.ReceiveTimeout"
                retorno = gError_ReceiveTimeout
            Case "Client.NotOpen"
                retorno = gError_ClientNotOpen
            Case "HTTP.404"
                retorno = gError_HTTP_404
            Case "HTTP.500"
                retorno = gError_HTTP_500
            Case "HTTPS.500"
                retorno = gError_HTTPS_500
            Case "WS.999"
                retorno = gError_WS_999
            Case "WS.1100"
                retorno = gError_WS_1100
        End Select
        Return retorno
    End Function

    ''' <summary>
    ''' Closes the form without saving or reloading anything.
    ''' </summary>
    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Close()
    End Sub

End Class
