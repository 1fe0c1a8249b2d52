' Runs the button actions of a form that lists invoices or tickets. It can switch between invoice
' and ticket mode, reload the grid under status filters, open a sales listing for a chosen date
' and customer range, show a document's PDF, and resubmit the listed documents. modFacturas
' decides which loaders run and which grid column holds the document number. tipoComprobante and
' codigoFactura are set by the filter buttons and passed on to the listing. The resubmit button
' stays hidden until LblRehacer is unlocked; it marks every grid row in the local database, then
' calls one of three send routines chosen by principal.tipo_programa.
Imports Npgsql

Partial Public Class frmConsultaFacturasVF
    Inherits System.Windows.Forms.Form

    Dim oColorDUX As ColorearNet
    ''' <summary>
    ''' Besides choosing the loaders, this flag picks the grid column read in cmdAceptar_Click and
    ''' the last digit of the search criterion: 1 when False, 2 when True.
    ''' </summary>
    Dim modFacturas As Boolean    ' False -> facturas // True -> tickets
    Dim BS As BindingSource
    ''' <summary>
    ''' Replaced with a new open connection on each AbroConexionInformes call and handed to the
    ''' listing constructors together with principal.con.
    ''' </summary>
    Friend con As NpgsqlConnection

    ''' <summary>
    ''' Both filter values reach the listing only through cmdEnviarEmail_Click; the status filters
    ''' clear codigoFactura, and btnAnuladas and btnRectificados set it.
    ''' </summary>
    Private tipoComprobante As String
    Private codigoFactura As String
    ''' <summary>
    ''' Read in btnComprobar_Click to choose between verfacturapdf and opening filePdf directly.
    ''' </summary>
    Private factura_pdf As String
    Private existe_pdf As Boolean
    Private filePdf As String

    Private Sub cmdEnviarEmail_Click(sender As Object, e As EventArgs) Handles cmdEnviarEmail.Click

        ' The report connection is opened before the listing is built and closed after whichever
        ' branch ran.
        AbroConexionInformes()

        ' tam is half the difference between outer and client width, so one border's thickness:
        ' Width 816 with ClientSize.Width 800 gives 8. Pnt adds it to the form and panel offsets,
        ' plus 23 pixels down, to give the screen position of the botones panel.
        Dim tam As Integer = (Me.Width - Me.ClientSize.Width) / 2
        Dim Pnt As Point = New Point(tam + Me.Left + botones.Left, tam + Me.Top + cabecera.Top + botones.Top + 23)
        Dim sizepantalla As Size = botones.Size


        ' Three program-type markers select the _R listing, two others select _F, and everything
        ' else falls to _T; all three get the same arguments.
        If principal.tipo_programa.ToLower.Contains(transcode.p2) = True _
            Or principal.tipo_programa.ToLower.Contains(transcode.p3) = True _
            Or principal.tipo_programa.ToLower.Contains(transcode.p4) = True Then

            Dim Listado As New Listado_Ventas_R(principal.con, con, Pnt, sizepantalla, oColorDUX, principal.tam, transcode.p5, principal.tipo_programa, False)
            Dim frmFechas As New frmFechas(False)

            ' A return of 1 is DialogResult.OK, so the listing is built only when the date dialog
            ' is confirmed.
            If frmFechas.ShowDialog = 1 Then
                ' tema TICKETBAI
                Listado.CrearListadoVentasTicketBai(frmFechas.Desde, frmFechas.Hasta, frmFechas.Cliente_desde, frmFechas.Cliente_hasta, tipoComprobante, codigoFactura)
            End If
            frmFechas.Dispose()

        Else

            If principal.tipo_programa.ToLower.Contains(transcode.c5) = True Or principal.tipo_programa.ToLower.Contains(transcode.p6) = True Then

                Dim Listado As New Listado_Ventas_F(principal.con, con, Pnt, sizepantalla, oColorDUX, principal.tam, transcode.p5, principal.tipo_programa, False)
                Dim frmFechas As New frmFechas(False)

                If frmFechas.ShowDialog = 1 Then
                    ' tema TICKETBAI
                    Listado.CrearListadoVentasTicketBai(frmFechas.Desde, frmFechas.Hasta, frmFechas.Cliente_desde, frmFechas.Cliente_hasta, tipoComprobante, codigoFactura)
                End If

            Else

                Dim Listado As New Listado_Ventas_T(principal.con, con, Pnt, sizepantalla, oColorDUX, principal.tam, transcode.p5, principal.tipo_programa, False)
                Dim frmFechas As New frmFechas(False)

                If frmFechas.ShowDialog = 1 Then
                    ' tema TICKETBAI
                    Listado.CrearListadoVentasTicketBai(frmFechas.Desde, frmFechas.Hasta, frmFechas.Cliente_desde, frmFechas.Cliente_hasta, tipoComprobante, codigoFactura)
                End If

            End If

        End If

        con.Close()

    End Sub


    Public Sub AbroConexionInformes()
        ' The connection string places the application's startup folder between two fixed parts.
        Dim sConectar As String = transcode.com_1 + Application.StartupPath + transcode.sql_nom

        con = New NpgsqlConnection(sConectar)

        con.Open()
    End Sub


    Private Sub btn_GenerarSII_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs)

    End Sub


    Private Sub tmrEspera_Tick(sender As Object, e As EventArgs) Handles tmrEspera.Tick
        ' Each tick adds one and wraps to 0 after reaching 100, so the bar keeps cycling while
        ' something is pending.
        If progreso.Value = 100 Then
            progreso.Value = 0
        Else
            progreso.Value += 1
        End If
    End Sub

    ''' <summary>
    ''' Switches to invoice mode and highlights its button; the grid is cleared once, then the
    ''' received, rejected and cancelled loaders run in that order.
    ''' </summary>
    Private Sub btnFactura_Click(sender As Object, e As EventArgs) Handles btnFactura.Click
        btnFactura.BackColor = oColorDUX.ObtenerColor_Foco
        btnTicket.BackColor = oColorDUX.ObtenercolorFondoBoton

        modFacturas = False

        ' Clearing is skipped when the grid is already empty.
        If grid_Facturas.RowCount > 0 Then grid_Facturas.Rows.Clear()

        Cargo_Facturas_Recibidas()
        Cargo_Facturas_Rechazadas()
        Cargo_Facturas_Anuladas()

    End Sub

    Private Sub btnTicket_Click(sender As Object, e As EventArgs) Handles btnTicket.Click
        btnFactura.BackColor = oColorDUX.ObtenercolorFondoBoton
        btnTicket.BackColor = oColorDUX.ObtenerColor_Foco

        modFacturas = True

        If grid_Facturas.RowCount > 0 Then grid_Facturas.Rows.Clear()
        ' Program types that contain either marker load received and rejected boletas; all others
        ' load tickets.
        If principal.tipo_programa.ToUpper.Contains(aSii260.T5) = True Or principal.tipo_programa.ToUpper.Contains(aSii260.T2) Then
            Cargo_Boletas_Recibidas()
            Cargar_Boletas_Rechazadas()
        Else
            Cargo_Ticket()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the current mode as it stands, without touching the filter values.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If grid_Facturas.RowCount > 0 Then grid_Facturas.Rows.Clear()

        If Not modFacturas Then
            Cargo_Facturas_Recibidas()
            Cargo_Facturas_Rechazadas()
            Cargo_Facturas_Anuladas()
        Else
            If principal.tipo_programa.ToUpper.Contains(aSii260.T5) = True Or principal.tipo_programa.ToUpper.Contains(aSii260.T2) Then
                Cargo_Boletas_Recibidas()
                Cargar_Boletas_Rechazadas()
            Else
                Cargo_Ticket()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Filters to the rejected status: codigoFactura is cleared, then the current mode is reloaded
    ''' just as Button10 does.
    ''' </summary>
    Private Sub btnFiltroRechazados_Click(sender As Object, e As EventArgs) Handles btnFiltroRechazados.Click
        codigoFactura = ""
        tipoComprobante = aSii260.T80

        If grid_Facturas.RowCount > 0 Then grid_Facturas.Rows.Clear()

        If Not modFacturas Then
            Cargo_Facturas_Recibidas()
            Cargo_Facturas_Rechazadas()
            Cargo_Facturas_Anuladas()
        Else
            If principal.tipo_programa.ToUpper.Contains(aSii260.T5) = True Or principal.tipo_programa.ToUpper.Contains(aSii260.T2) Then
                Cargo_Boletas_Recibidas()
                Cargar_Boletas_Rechazadas()
            Else
                Cargo_Ticket()
            End If

        End If

    End Sub

    ''' <summary>
    ''' The same reload as the rejected filter, with the received status value.
    ''' </summary>
    Private Sub btnFiltroRecibidos_Click(sender As Object, e As EventArgs) Handles btnFiltroRecibidos.Click
        codigoFactura = ""
        tipoComprobante = aSii260.T79

        If grid_Facturas.RowCount > 0 Then grid_Facturas.Rows.Clear()

        If Not modFacturas Then
            Cargo_Facturas_Recibidas()
            Cargo_Facturas_Rechazadas()
            Cargo_Facturas_Anuladas()
        Else
            If principal.tipo_programa.ToUpper.Contains(aSii260.T5) = True Or principal.tipo_programa.ToUpper.Contains(aSii260.T2) Then
                Cargo_Boletas_Recibidas()
                Cargar_Boletas_Rechazadas()
            Else
                Cargo_Ticket()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Empties both filter values so the reload applies no status or code restriction.
    ''' </summary>
    Private Sub btnFiltroTodos_Click(sender As Object, e As EventArgs) Handles btnFiltroTodos.Click
        codigoFactura = ""
        tipoComprobante = ""

        If grid_Facturas.RowCount > 0 Then grid_Facturas.Rows.Clear()

        If Not modFacturas Then
            Cargo_Facturas_Recibidas()
            Cargo_Facturas_Rechazadas()
            Cargo_Facturas_Anuladas()
        Else
            If principal.tipo_programa.ToUpper.Contains(aSii260.T5) = True Or principal.tipo_programa.ToUpper.Contains(aSii260.T2) Then
                Cargo_Boletas_Recibidas()
                Cargar_Boletas_Rechazadas()
            Else
                Cargo_Ticket()
            End If

        End If

    End Sub

''' <summary>
''' Returns 0 when BS has no data source. Otherwise it builds a LIKE filter with single quotes
''' doubled: texto "O'Brien" and campo "Nombre" give " Nombre LIKE '%O''Brien%' ". Empty text clears
''' the filter. It returns the filtered count, or 0 after showing any exception.
''' </summary>
Public Function Filtrar_DataGridView(ByVal texto As String, ByVal campo As String, _
ByVal DataGridView As DataGridView) As Integer
        If BS.DataSource Is Nothing Then Return 0
        Try
            Dim strfiltro As String = String.Empty
            If texto.Length > 0 Then
                strfiltro = String.Format(" {0} LIKE '%{1}%' ", campo, texto.Replace("'", "''"))
            End If
            BS.Filter = strfiltro
            DataGridView.DataSource = BS.DataSource

            Return BS.Count
        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
        End Try
        Return 0
    End Function

    ''' <summary>
    ''' Sets only codigoFactura and runs only the cancelled loader, leaving tipoComprobante as it
    ''' was.
    ''' </summary>
    Private Sub btnAnuladas_Click(sender As Object, e As EventArgs) Handles btnAnuladas.Click
        codigoFactura = transcode.p7

        If grid_Facturas.RowCount > 0 Then grid_Facturas.Rows.Clear()
        Cargo_Facturas_Anuladas()
    End Sub

    ''' <summary>
    ''' Rectified documents are loaded through the rejected loader, with codigoFactura set to its
    ''' own value.
    ''' </summary>
    Private Sub btnRectificados_Click(sender As Object, e As EventArgs) Handles btnRectificados.Click
        codigoFactura = transcode.p8

        If grid_Facturas.RowCount > 0 Then grid_Facturas.Rows.Clear()
        Cargo_Facturas_Rechazadas()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim frm As frmListaErrores = New frmListaErrores(principal.bd)
        Dim valor As DialogResult = frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Selecting all the text on focus lets a new search replace the old one in a single typing
    ''' step.
    ''' </summary>
    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        TextBox1.SelectAll()
    End Sub

    Private Sub textbox1_leave(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnComprobar_Click(sender As Object, e As EventArgs) Handles btnComprobar.Click

        ' Documents flagged with an existing PDF of the marked kind go through verfacturapdf;
        ' otherwise a non-empty filePdf is opened with the system's default handler.
        If Me.existe_pdf And Me.factura_pdf = transcode.F1 Then

            Call verfacturapdf()

        Else
            If filePdf.Length > 0 Then
                Process.Start(filePdf)
            End If


        End If

    End Sub

    Private Sub LblRehacer_Click(sender As Object, e As EventArgs) Handles LblRehacer.Click
        ' cmdAceptar becomes visible only when the entered text equals a fixed value; any other
        ' answer, including cancel, leaves it hidden.
        Dim result As String = InputBox(transcode.p12, "", "")

        If result = transcode.p11 Then

            cmdAceptar.Visible = True
        End If

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' Without internet access nothing is updated and an information message is shown instead.
        If FuncionesComunes.TieneConexionAInternet() Then

            ' numero stays -1 for the send call, so no number restriction is added there; tipo
            ' selects the first branch of EnvioAutomaticoVeriFactu.
            Dim numero As Long = -1
            Dim tipo As String = transcode.p13


            ' Invoice 125 in invoice mode gives the criterion _0 & "125" & _1 & "1"; each row's
            ' record is updated with the p16 clause before anything is sent.
            For Each row As DataGridViewRow In grid_Facturas.Rows

                If Not modFacturas Then
                    numero = row.Cells(transcode.p14).Value
                Else
                    numero = row.Cells(transcode.p15).Value

                End If

                Dim whereAdiccional As String = ""


                whereAdiccional = transcode.p16

                Dim critBusqueda As String = transcode._0 + numero.ToString + transcode._1 & IIf(Not modFacturas, 1, 2)

                principal.bd.Update_BD_Local(transcode.p17, whereAdiccional, "", False, critBusqueda, False, "", "", "", -1)


            Next

            ' modFacturas is passed as esBoleta; in ticket mode EnvioAutomaticoVeriFactu matches
            ' none of its branches and returns without work.
            If principal.tipo_programa.ToLower.Contains(transcode.p2) = True _
               Or principal.tipo_programa.ToLower.Contains(transcode.p3) = True _
               Or principal.tipo_programa.ToLower.Contains(transcode.p4) = True Then

                EnvioAutomaticoVeriFactu(-1, tipo, modFacturas)

            Else

                If principal.tipo_programa.ToLower.Contains(transcode.p18) = True _
                   Or principal.tipo_programa.ToLower.Contains(transcode.p19) = True _
                   Or principal.tipo_programa.ToLower.Contains(transcode.p6) = True Then

                    EnvioAutomaticoVeriFactu_Facturacion(-1, tipo, modFacturas)
                Else
                    EnvioAutomaticoVeriFactu_tpv(-1, tipo, modFacturas)
                End If
            End If

        Else
            Dim warer = MsgBox(transcode.p20, MsgBoxStyle.Information, transcode.p21)
        End If

    End Sub

    ''' <summary>
    ''' Each of its three branches runs only when esBoleta is False: p13 sends pending documents,
    ''' p26 sends modifications of one document, and p33 sends cancellations of one document.
    ''' </summary>
    Public Sub EnvioAutomaticoVeriFactu(ByVal numero As Long, ByVal tipo As String, ByVal esBoleta As Boolean)
        Dim reader As DataTableReader

        If tipo = transcode.p13 And esBoleta = False Then
            Dim sql As String = transcode.p22

            ' A positive number limits the query to that document; -1, as passed by
            ' cmdAceptar_Click, leaves every pending row in the query.
            If numero > 0 Then
                sql = sql + transcode.p23 + numero.ToString
            End If

            sql = sql + transcode.p24

            reader = principal.bd.ConsultaBD_DataTableReader(sql)

            While reader.Read
                ' Rows with a null number are skipped and neither sent nor marked.
                If Not IsDBNull(reader.Item(transcode.p14)) Then

                    Dim envio As New EnviarFacturaVF_R(principal.bd, CStr(reader.Item(transcode.p14)), False)
                    envio.Enviar()

                    ' A server error ends the whole run at once, so the rows after it stay unsent
                    ' and unmarked.
                    If envio.ErrorServidor Then
                        Exit Sub
                    End If

                    Dim critBusqueda As String = transcode._0 & reader.Item(transcode.p14) & transcode._1 & IIf(Not esBoleta, 1, 2)

                    ' A record is marked with the p25 clause only after its send returned without
                    ' a server error.
                    Dim linAfecta As Integer = principal.bd.Update_BD_Local(transcode.p17, transcode.p25, "", False, critBusqueda, False, "", "", "", -1)
                End If
            End While
            reader.Close()
        End If

        If tipo = transcode.p26 And esBoleta = False Then
            Dim whereAdiccional As String = ""


            whereAdiccional = transcode.p16
            ' The criterion carries the extra p28 suffix, and the local record is updated before
            ' the modification data is read.
            Dim critBusqueda As String = transcode._0 + numero.ToString + transcode._1 & IIf(Not esBoleta, 1, 2) & transcode.p28

            Dim linAfecta As Integer = principal.bd.Update_BD_Local(transcode.p17, whereAdiccional, "", False, critBusqueda, False, "", "", "", -1)

            Dim sql As String = transcode.p29 + numero.ToString + transcode.p30

            reader = principal.bd.ConsultaBD_DataTableReader(sql)

            While reader.Read
                ' Both columns must be non-null, because the modification needs both values.
                If Not IsDBNull(reader.Item(transcode.p31)) And Not IsDBNull(reader.Item(transcode.p32)) Then
                    Dim envio As New ModificacionFacturaVF_R(principal.bd, CStr(reader.Item(transcode.p31)), CStr(reader.Item(transcode.p32)), False)
                    envio.Enviar()
                End If
            End While
            reader.Close()

        End If

        If tipo = transcode.p33 And esBoleta = False Then

            Dim whereAdiccional As String = ""


            whereAdiccional = transcode.p16
            ' Cancellation uses the p16 clause extended by p35.
            whereAdiccional += transcode.p35
            Dim critBusqueda As String = transcode._0 + numero.ToString + transcode._1 & IIf(Not esBoleta, 1, 2)

            Dim linAfecta As Integer = principal.bd.Update_BD_Local(transcode.p17, whereAdiccional, "", False, critBusqueda, False, "", "", "", -1)

            ' Only rows for this invoice that already carry both AEAT codes are returned.
            Dim sql As String = "SELECT Cod_Envio_AEAT, Cod_Factura_AEAT FROM z_factura_emitida_xml WHERE Cod_Factura = '" + numero.ToString + "' AND Cod_Envio_AEAT is not null AND Cod_Factura_AEAT is not null "

            reader = principal.bd.ConsultaBD_DataTableReader(sql)

            While reader.Read
                ' Only the p31 column is checked and passed to the cancellation.
                If Not IsDBNull(reader.Item(transcode.p31)) Then
                    Dim envio As New AnulacionFacturaVF_R(principal.bd, CStr(reader.Item(transcode.p31)), False)
                    envio.Enviar()
                End If
            End While
            reader.Close()
        End If

    End Sub

End Class
