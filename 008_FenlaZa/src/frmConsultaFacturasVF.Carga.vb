' Loads a form for looking up invoices and checking one invoice's status with a remote service.
' The Load handler reads the issuer's data and flags from the database into form fields.
' ComprobarFactura later uses those fields together with the grid's current row to build an
' invoice XML and pass it to ComunicacionPV.ConsultaDatosWR. It then shows chosen response fields
' in a message box. Load must therefore run before any check, because the check depends on
' mEmisor, DirTrabajo, CertificadoRef, blnModoPruebas, strCodProvinciaEmisor and
' FuncionesComunes.serieLocal.
Imports System.Xml
Imports System.ServiceModel
Imports ComprobacionQR_PG
Partial Public Class frmConsultaFacturasVF
    Inherits System.Windows.Forms.Form

    Dim cData As DataSet
    'Indica el estado de facturación
    Dim blnEstadoFacturas As Boolean 'Por defecto se muestran las facturas activas
    ''' <summary>
    ''' Set to True only by TieneDobleNumeracion, and only when its query returns a row. Load uses
    ''' it to show the ticket button.
    ''' </summary>
    Dim blnTicketABDoble As Boolean
    ''' <summary>
    ''' An empty value keeps the extra grid column hidden. The value is also sent to ConsultaDatosWR
    ''' with every check.
    ''' </summary>
    Dim strCodProvinciaEmisor As String
    ''' <summary>
    ''' Stays Nothing when the issuer query returns no row, and is passed unchanged to
    ''' ConsultaGuiPV.
    ''' </summary>
    Private mEmisor As EmisorPV
    Dim blnModoPruebas As Boolean
    ''' <summary>
    ''' Comes from the issuer row (empty when NULL) and is appended to the startup path to form the
    ''' working path for ConsultaDatosWR.
    ''' </summary>
    Dim DirTrabajo As String
    Dim CertificadoRef As String
    ''' <summary>
    ''' Replaced on every check, so it only ever holds the latest response.
    ''' </summary>
    Private xmlRespuesta As XmlDocument

    Private Sub frmConsultaFacturasVF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblRehacer.Text = "" 'Limpiar el texto porque por defecto sale el texto
        grid_Facturas.BackgroundColor = Color.White
        dpDesde.Value = DateTime.Now 'Inicializamos por defecto las fechas "desde" y "hasta" al día actual
        dpHasta.Value = DateTime.Now
        cData = New DataSet

        lblPais.Text = Idioma.T(183850)

        ' TieneDobleNumeracion must run before the button layout below, because it sets
        ' blnTicketABDoble.
        TieneDobleNumeracion()
        Me.strCodProvinciaEmisor = FuncionesComunes.ObtenerProvinciaEmisor(Principal.bd)
        mEmisor = CargarDatosEmisorFacturacion()
        blnModoPruebas = FuncionesComunes.ServidorPruebas(Principal.bd)
        If (Me.strCodProvinciaEmisor.Length > 0) Then
            grid_Facturas.Columns.Item(Idioma.T(165486)).Visible = True
        End If
        If blnTicketABDoble Then
            btnFactura.Text = Idioma.T(146911)
            btnTicket.Text = Idioma.T(146092)
            ' Sizes the invoice button from the ticket button. For example, a ticket button 120
            ' wide gives an invoice button 110 wide.
            btnFactura.Width = btnTicket.Width - 10
            btnTicket.Visible = True
        End If

        ' Removes any rows left in the grid before the series and filters are loaded.
        If grid_Facturas.RowCount > 0 Then
            grid_Facturas.Rows.Clear()
        End If

        CargarSeries()
        CargarFiltros()
        CargarEstadoComprobacionQR()
    End Sub

    ''' <summary>
    ''' Needs a selected row in grid_Facturas, because every value is read from CurrentRow.
    ''' </summary>
    Private Sub ComprobarFactura()
        Dim NumFac As Long = -1
        If (Not blnEstadoFacturas) Then
            ' The cell value is converted implicitly to Long, and then to text in strNumFac.
            NumFac = grid_Facturas.CurrentRow.Cells(Idioma.T(83340)).Value
        Else
            NumFac = grid_Facturas.CurrentRow.Cells(Idioma.T(165503)).Value
        End If
        Dim TipoOperacion As String = grid_Facturas.CurrentRow.Cells(Idioma.T(165313)).Value
        Dim fechaFactura As DateTime = grid_Facturas.CurrentRow.Cells(Idioma.T(69629)).Value
        Dim strNumFac As String = CStr(NumFac)
        Dim FechaFacturaCompleta As String = Idioma.T(10426) + fechaFactura.ToString(Idioma.T(10433)) + Idioma.T(10442)

        ' One operation type appends the series after one separator and then adds a closing
        ' suffix. Any other type appends the series after a different separator and adds no
        ' suffix.
        If (TipoOperacion = Idioma.T(82136)) Then
            If (FuncionesComunes.serieLocal.Length > 0) Then
                FechaFacturaCompleta = FechaFacturaCompleta + Idioma.T(10447) + FuncionesComunes.serieLocal
            End If
            FechaFacturaCompleta = FechaFacturaCompleta + Idioma.T(10450)
        Else
            If (FuncionesComunes.serieLocal.Length > 0) Then
                FechaFacturaCompleta = FechaFacturaCompleta + Idioma.T(11148) + FuncionesComunes.serieLocal
            End If
        End If

        ' Replaces the whole text built above, so when blnEstadoFacturas is True the
        ' operation-type branch has no effect.
        If (blnEstadoFacturas) Then
            FechaFacturaCompleta = Idioma.T(10426) + fechaFactura.ToString(Idioma.T(10433)) + Idioma.T(11031)
            If (FuncionesComunes.serieLocal.Length > 0) Then
                FechaFacturaCompleta = FechaFacturaCompleta + Idioma.T(11148) + FuncionesComunes.serieLocal
            End If
        End If

        Dim fechaEmision As String = fechaFactura.ToString(Idioma.T(10433))
        Dim fechaGeneracion As String = fechaFactura.ToString(Idioma.T(165522))
        ' These fields are left empty or fixed and passed as they are to ConsultaGuiPV.
        Dim versionAcuse As String = ""
        Dim tipoContingencia As String = ""
        Dim ambiente As String = Idioma.T(7252)
        Dim motivoContingencia As String = ""
        Dim totalPagar As String = ""
        Dim observaciones As String = ""
        Dim umTribHecho As String = ""
        Dim numTribHecho As String = ""
        Dim datosAdicionales As String = ""

        Dim consulta As New ConsultaGuiPV(strNumFac, mEmisor, FechaFacturaCompleta, Idioma.T(1588), fechaEmision, fechaGeneracion, versionAcuse, tipoContingencia, ambiente, motivoContingencia, totalPagar, observaciones, umTribHecho, numTribHecho, datosAdicionales)
        Dim xmlFactura As XmlDocument = consulta.CreaXMLFacturaElectronica()
        Dim rpc As New RecepcionPV
        ' The request carries the invoice XML as its serialized OuterXml string.
        rpc.comprobanteXml = xmlFactura.OuterXml

        Dim comunicacion As New ComunicacionPV
        comunicacion.xmlRespuesta = Nothing
        Me.xmlRespuesta = comunicacion.ConsultaDatosWR(Application.StartupPath & Idioma.T(10601) & DirTrabajo, CertificadoRef, rpc, blnModoPruebas, strCodProvinciaEmisor)

        ' A Nothing response ends the method without showing any message.
        If (Not IsNothing(Me.xmlRespuesta)) Then
            Dim nodoLista As XmlElement = Me.xmlRespuesta.DocumentElement

            Dim estado As String = ""

            ' The status element is read only when the response text contains the marker.
            ' Otherwise estado stays empty and the generic message is shown.
            If (Me.xmlRespuesta.OuterXml.Contains(Idioma.T(165527))) Then
                estado = Me.xmlRespuesta.GetElementsByTagName(Idioma.T(11502))(0).InnerText
            End If
            If (estado.Length > 0) Then
                ' Turns the raw status code into a display label. A code that matches no case is
                ' shown exactly as received.
                Select Case estado
                    Case Idioma.T(165544)
                        estado = Idioma.T(165556)
                    Case Idioma.T(133871)
                        estado = Idioma.T(165573)
                    Case Idioma.T(165547)
                        estado = Idioma.T(165588)
                    Case Idioma.T(165550)
                        estado = Idioma.T(165609)
                    Case Idioma.T(165553)
                        estado = Idioma.T(165632)
                End Select

                ' Each of the four fields is the InnerText of the first element with that tag in
                ' the response.
                Dim msg As String = Idioma.T(165651) + Me.xmlRespuesta.GetElementsByTagName(Idioma.T(4661))(0).InnerText
                msg = msg + Idioma.T(165682) + Me.xmlRespuesta.GetElementsByTagName(Idioma.T(4686))(0).InnerText
                msg = msg + Idioma.T(165719) + Me.xmlRespuesta.GetElementsByTagName(Idioma.T(4707))(0).InnerText
                msg = msg + Idioma.T(165786) + Me.xmlRespuesta.GetElementsByTagName(Idioma.T(7695))(0).InnerText
                msg = msg + Idioma.T(165837) + estado
                Dim respuesta As MsgBoxResult = MsgBox(msg, MsgBoxStyle.Information, Idioma.T(165858))
            Else
                Dim respuesta As MsgBoxResult = MsgBox(Idioma.T(165885), MsgBoxStyle.Information, Idioma.T(165858))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads only the first row. Any NULL column becomes an empty string. Returns Nothing when
    ''' there is no row, and in that case leaves DirTrabajo, CertificadoRef and serieLocal
    ''' unchanged.
    ''' </summary>
    Private Function CargarDatosEmisorFacturacion() As EmisorPV
        Dim emisor As EmisorPV = Nothing
        Dim sql As String = Idioma.T(165946)
        Dim dEmisor As DataTableReader = Principal.bd.ConsultaBD_DataTableReader(sql)
        If (dEmisor.Read = True) Then
            ' IIf evaluates both branches, so each column is read twice. Reading a NULL item
            ' returns DBNull and does not fail.
            emisor = New EmisorPV(IIf(IsDBNull(dEmisor.Item(Idioma.T(11777))) = True, "", dEmisor.Item(Idioma.T(11777))),
                                  IIf(IsDBNull(dEmisor.Item(Idioma.T(11790))) = True, "", dEmisor.Item(Idioma.T(11790))),
                                  IIf(IsDBNull(dEmisor.Item(Idioma.T(11803))) = True, "", dEmisor.Item(Idioma.T(11803))),
                                  IIf(IsDBNull(dEmisor.Item(Idioma.T(11820))) = True, "", dEmisor.Item(Idioma.T(11820))),
                                  IIf(IsDBNull(dEmisor.Item(Idioma.T(11839))) = True, "", dEmisor.Item(Idioma.T(11839))),
                                  IIf(IsDBNull(dEmisor.Item(Idioma.T(11864))) = True, "", dEmisor.Item(Idioma.T(11864))),
                                  IIf(IsDBNull(dEmisor.Item(Idioma.T(11895))) = True, "", dEmisor.Item(Idioma.T(11895))),
                                  IIf(IsDBNull(dEmisor.Item(Idioma.T(11906))) = True, "", dEmisor.Item(Idioma.T(11906))),
                                  IIf(IsDBNull(dEmisor.Item(Idioma.T(11921))) = True, "", dEmisor.Item(Idioma.T(11921))),
                                  IIf(IsDBNull(dEmisor.Item(Idioma.T(11938))) = True, "", dEmisor.Item(Idioma.T(11938))))
            Me.DirTrabajo = IIf(IsDBNull(dEmisor.Item(Idioma.T(12003))) = True, "", dEmisor.Item(Idioma.T(12003)))
            Me.CertificadoRef = IIf(IsDBNull(dEmisor.Item(Idioma.T(12038))) = True, "", dEmisor.Item(Idioma.T(12038)))
            ' Uses the same column as the seventh constructor argument, so serieLocal matches the
            ' series stored in the issuer object.
            FuncionesComunes.serieLocal = IIf(IsDBNull(dEmisor.Item(Idioma.T(11895))) = True, "", dEmisor.Item(Idioma.T(11895)))
        End If
        ' The reader is closed whether or not a row was read.
        dEmisor.Close()
        Return emisor
    End Function

    ''' <summary>
    ''' Only whether a row exists matters here; no field of the row is read.
    ''' </summary>
    Public Sub TieneDobleNumeracion()
        Dim strSQL As String = Idioma.T(166007)
        Dim dEmisor As DataTableReader = Principal.bd.ConsultaBD_DataTableReader(strSQL)
        If (dEmisor.Read = True) Then
            blnTicketABDoble = True
        End If
        dEmisor.Close()
    End Sub

    ''' <summary>
    ''' When a row exists, overwrites the label text set in Load, using an empty string for NULL.
    ''' With no row the label keeps its text.
    ''' </summary>
    Public Sub CargarPais()
        Dim strPais As String = ""
        Dim sql As String = Idioma.T(147062)
        Dim dp As DataTableReader = Principal.bd.ConsultaBD_DataTableReader(sql)
        If (dp.Read = True) Then
            lblPais.Text = IIf(IsDBNull(dp.Item(Idioma.T(147187))) = True, "", dp.Item(Idioma.T(147187)))
        End If
        dp.Close()
    End Sub

End Class
