' Builds the data rows for printing a budget or an invoice (chosen by esPresupuesto) and publishes
' them through listaResultado, listaSubInforme and listaObservaciones. CrearListadoPresupuesto
' runs several queries in order. The first reads per-row amounts from Ventas or VentasH, the
' second reads the header joined with the client, and the third reads the multi-ticket payment
' lines for the sub-report. For invoices it then reads payments, builds the pending-balance notes
' and the TicketBAI QR image. Class-level settings such as NumeroVentaImprimir, esPresupuesto,
' NumDecimales and the text fields for series, delivery note and order must be set before the
' call.
Imports System.Math
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net.Mail
Imports System.Text
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports ThoughtWorks.QRCode.Codec


Partial Public Class GenerarListado


    Public Sub CrearListadoPresupuesto()
        ' The series is captured once here and later printed as "A" when empty.
        Dim serieDocumento As String = Serie
        Dim vieneIIEE As Boolean = False
        Dim vieneIRPF As Boolean = False
        Dim listaDatos As List(Of DatosListados) = New List(Of DatosListados)
        Dim NumeroDocumento = ""
        Dim descuentoGeneral As Double = 0
        Dim baseImponibleAcumulado As Double = 0
        Dim cuotaIIEE As Double = 0
        Dim PrecioConImpuesto As Double = 0
        Dim FechaEntrega As DateTime = DateTime.Now
        Dim Observaciones = ""
        Dim Observaciones2 = ""
        Dim DeUsarDatosEnvio As Boolean = False
        Dim tablaVentas = "Ventas"
        Dim campoID = "SerieNumero"
        ' For invoices campoID becomes "IDHistorico". The first query uses campoID both as the
        ' column prefix and as the table alias in FROM.
        If esPresupuesto = False Then
            tablaVentas = "VentasH"
            campoID = "IDHistorico"
        End If
        ' Only budgets look up whether delivery data replaces the client's contact data; for
        ' invoices this stays False and the branch at the rectification fields never takes the
        ' delivery columns.
        If esPresupuesto = True Then
            DeUsarDatosEnvio = UsarDatosEnvio()
        End If
        ' Only a label passed through to the report in Texto36; the header query below always
        ' joins ClientesCF.
        Dim Condiciones_Direcciones = "ClientesCF"
        If UCase(CIFNIFPresupuesto) = "SI" Then
            Condiciones_Direcciones = "ClientesCFDIF"
        End If
        Dim resICD As Long = -1

        ' The result decides how SumarIVATicketBai is handled. When False it is added to each
        ' row's IVA amount; when True it is subtracted from the accumulated totals after the
        ' header is read.
        TieneTicketsVarios = ComprobarLanzarLicenciaTicketBai(tablaVentas, NumeroVentaImprimir)

        ' Columns read per row; the delivery phone and contact columns are appended only for
        ' invoices, because only that branch reads them.
        Dim sqlListado As String = "SELECT " & campoID & ".FormaPago, " & campoID & ".ObservacionesVentas, " & campoID & ".Pagado, " & campoID & ".DescuentoGeneral, " & campoID & ".DescuentoPP, " & campoID & ".BaseImponible, " & campoID & ".ImportesIVA, " & campoID & ".SumarIVATicketBai"

        If esPresupuesto = False Then
            sqlListado &= ", " & campoID & ".TelefonoEnvio, " & campoID & ".Telefono2Envio, " & campoID & ".ContactoEnvio, " & campoID & ".Contacto2Envio"
        End If

        ' resICD starts at -1, so with that value the query filters by NumVenta.
        If resICD > 0 Then
            sqlListado &= " FROM " & tablaVentas & " AS " & campoID & " WHERE " & campoID & ".IdICD = " & resICD
        Else
            sqlListado &= " FROM " & tablaVentas & " AS " & campoID & " WHERE " & campoID & ".NumVenta = " & NumeroVentaImprimir
        End If

        Dim dreListados As DataTableReader = conexionBD.ConsultaBD_DataTableReader(sqlListado)

        ' Each row yields one DatosListados. The running totals below are summed over all rows and
        ' copied back into every row once the header is known.
        While dreListados.Read
            Dim datos As New DatosListados()
            datos.Numerico1 = NumeroVentaImprimir
            datos.Texto18 = dreListados("FormaPago")
            datos.Texto19 = dreListados("ObservacionesVentas")
            ' The *IEE* marker is matched case-sensitively, while the *IRPF* test upper-cases the
            ' observations first, so "*irpf*" also sets the flag.
            If vieneIIEE = False Then
                If dreListados("ObservacionesVentas").ToString.Contains("*IEE*") Then
                    vieneIIEE = True
                End If
            End If
            If vieneIRPF = False Then
                If UCase(dreListados("ObservacionesVentas")).ToString.Contains("*IRPF*") = True Then
                    vieneIRPF = True
                End If
            End If
            datos.Numerico2 = dreListados("Pagado")
            datos.Numerico3 = dreListados("DescuentoGeneral")
            datos.Numerico4 = dreListados("DescuentoPP")
            datos.Numerico5 = dreListados("BaseImponible")
            datos.Numerico6 = dreListados("ImportesIVA")
            If TieneTicketsVarios = False Then
                datos.Numerico6 = dreListados("ImportesIVA") + dreListados("SumarIVATicketBai")
            End If

            ' Texto30 starts empty so budgets, and invoices with no delivery phone or contact,
            ' print nothing there. A non-null ContactoEnvio replaces any phone text built just
            ' before.
            datos.Texto30 = ""
            If esPresupuesto = False Then
                If IsDBNull(dreListados("TelefonoEnvio")) = False Then
                    datos.Texto30 = "Tel. " & dreListados("TelefonoEnvio")
                    If IsDBNull(dreListados("Telefono2Envio")) = False Then
                        datos.Texto30 = datos.Texto30 & ", " & dreListados("Telefono2Envio")
                    End If
                End If
                If IsDBNull(dreListados("ContactoEnvio")) = False Then
                    datos.Texto30 = "Att. " & dreListados("ContactoEnvio")
                    If IsDBNull(dreListados("Contacto2Envio")) = False Then
                        datos.Texto30 = datos.Texto30 & ", " & dreListados("Contacto2Envio")
                    End If
                End If
            End If
            ' baseImponibleAcumulado sums ImportesIVA, cuotaIIEE sums ImportesIVA plus
            ' DescuentoPP, and PrecioConImpuesto sums DescuentoPP. Each is added per row of the
            ' first query.
            baseImponibleAcumulado += dreListados("ImportesIVA")
            cuotaIIEE += dreListados("ImportesIVA") + dreListados("DescuentoPP")
            PrecioConImpuesto += dreListados("DescuentoPP")

            listaDatos.Add(datos)
        End While
        ' The reader is closed before the variable is reused for the header query.
        dreListados.Close()

        ' Falls back to Logo.jpg in the startup folder and switches to the company logo file only
        ' when that file exists there.
        Dim rutalogo As String = Application.StartupPath & "\Logo.jpg"
        If Not IsDBNull(LogoEmpresa) OrElse LogoEmpresa.Length > 0 Then
            If File.Exists(Application.StartupPath & "\" & LogoEmpresa) Then
                rutalogo = Application.StartupPath & "\" & LogoEmpresa
            End If
        End If

        ' The header query selects every column plus aliased copies. The IIf pieces add NumTrabajo
        ' only for budgets, and NumFacturaSimp and MotivoRectificativa only for invoices. Both
        ' tables are filtered by SerieNumero and joined to ClientesCF through a LEFT OUTER JOIN,
        ' so a sale without a client still returns its row with null client columns.
        sqlListado = "SELECT " & tablaVentas & ".*, " & tablaVentas & ".BaseImponible AS BaseImponibleCabecera, " & tablaVentas & ".FormaPago AS FdP, " & tablaVentas & ".Fecha AS FechaCabecera, " & tablaVentas & ".ContactoEnvio AS ContactoEnvioCabecera, " & tablaVentas & ".TelefonoEnvio AS TelefonoEnvioCabecera, " & tablaVentas & ".Telefono2Envio AS Telefono2EnvioCabecera, " & tablaVentas & ".EmailEnvio AS EmailEnvioCabecera, " & tablaVentas & ".Pais AS PaisEnvio, " &
            IIf(esPresupuesto, tablaVentas & ".NumTrabajo AS TrabajoCabecera, ", "") &
            IIf(esPresupuesto = False, tablaVentas & ".NumFacturaSimp AS FacturaSimpCabecera, ", "") &
            IIf(esPresupuesto = False, tablaVentas & ".MotivoRectificativa AS MotivoCabecera, ", "") &
            "ISNULL(" & tablaVentas & ".Sucursal, '') AS SucursalCabecera, " &
            "ClientesCF.Nombre AS NombreCC, " &
            "ClientesCF.Nombre2 AS Nombre2CC, " &
            "ClientesCF.Direccion AS DireccionCC, " &
            "ClientesCF.CP AS CPCC, " &
            "ClientesCF.Poblacion AS PoblacionCC, " &
            "ClientesCF.Provincia AS ProvinciaCC, " &
            "ClientesCF.Pais AS PaisCC, " &
            "ClientesCF.telefono AS telefonoCC, " &
            "ClientesCF.telefono2 AS telefono2CC, " &
            "ClientesCF.email AS emailCC, " &
            "ClientesCF.NIF AS NIFCC, " &
            "ClientesCF.nombreComercialVentas AS nombreComercialVentasCC, " &
            "ClientesCF.Observaciones AS ObservacionesClientesCC, " &
            "ClientesCF.Contacto AS ContactoCC, " &
            "ClientesCF.Movil AS MovilCC, " &
            "ClientesCF.Fax AS FaxCC, " &
            "ClientesCF.Web AS WebCC, " &
            "ClientesCF.CCC" &
            " FROM " & tablaVentas & " LEFT OUTER JOIN ClientesCF ON " & tablaVentas & ".IDCliente = ClientesCF.IDCliente" & " WHERE " & tablaVentas & ".SerieNumero = " & NumeroVentaImprimir

        dreListados = conexionBD.ConsultaBD_DataTableReader(sqlListado)
        ' Only the first header row is used. With no header row the detail rows keep their
        ' defaults and the later steps still run.
        If dreListados.Read Then
            If Not IsDBNull(dreListados("PorcentajeIRPF")) Then
                If dreListados("PorcentajeIRPF") <> 0 Then
                    NumeroDocumento = "IRPF"
                    descuentoGeneral = dreListados("PorcentajeIRPF")
                End If
            End If
            ' Retención is tested after IRPF, so when both percentages are non-zero the label and
            ' percentage come from PorcentajeRetencion. A non-zero percentage here also sets
            ' TieneIRPF at the end.
            If Not IsDBNull(dreListados("PorcentajeRetencion")) Then
                If dreListados("PorcentajeRetencion") <> 0 Then
                    NumeroDocumento = "Retención"
                    descuentoGeneral = dreListados("PorcentajeRetencion")
                End If
            End If
            ' Tickets varios keep SumarIVATicketBai out of the per-row IVA and take it off the
            ' totals here. With NumDecimales = 2, a base of 10.130 minus 0.005 gives 10.125, which
            ' rounds away from zero to 10.13.
            If TieneTicketsVarios Then
                cuotaIIEE = cuotaIIEE - dreListados("SumarIVATicketBai")
                baseImponibleAcumulado = Math.Round(baseImponibleAcumulado - dreListados("SumarIVATicketBai"), NumDecimales, MidpointRounding.AwayFromZero)
            End If

            ' Header values are copied into every detail row, so the report can show them on any
            ' row.
            For Each datos As DatosListados In listaDatos
                ' Texto31 is set here to the document type but is replaced by the translated
                ' "Total" label in the translation loop at the end.
                datos.Texto31 = IIf(TieneTicketsVarios, "TICKETS VARIOS", "FACTURA")
                datos.Numerico30 = NumDecimales
                datos.Numerico7 = cuotaIIEE
                datos.Numerico8 = PrecioConImpuesto
                datos.Numerico9 = baseImponibleAcumulado
                datos.Numerico10 = dreListados("SumarIVATicketBai")
                datos.Numerico11 = dreListados("ImporteTotal")
                datos.Texto21 = NumeroDocumento
                datos.Numerico20 = descuentoGeneral
                datos.Fecha1 = dreListados("Fecha")
                datos.Texto20 = ClaveRegimenIVA_operacion
                ' A positive NumNeg marks a document with rectification data. That data comes from
                ' HistoricoRectificativas for rectifying invoices, otherwise from the header and
                ' client columns, and with no NumNeg the fields show "Sin Definir" and blanks.
                If dreListados("NumNeg") > 0 Then
                    Dim AutorFacturaNeg As String = ""
                    Dim SerieNumNeg As String = ""
                    Dim NumReg As String = ""
                    Dim EmpresaNeg As String = ""
                    Dim NumTiqueNeg As String = ""
                    Dim FechaNeg As String = ""
                    Dim NumFacturaSimpl As String = ""
                    Dim NIFNeg As String = ""
                    Dim SelloNeg As String = ""
                    Dim DatosNegExtraidos As Boolean = False
                    If esRectificativa Then
                        ' Sorting by IdHistorico descending and reading a single row takes the
                        ' latest rectification record for this sale.
                        Dim sqlNegativo = "Select * from HistoricoRectificativas Where NumVenta=" & NumeroVentaImprimir & " ORDER BY IdHistorico DESC"
                        Dim dreNeg As DataTableReader = conexionBD.ConsultaBD_DataTableReader(sqlNegativo)
                        If dreNeg.Read Then
                            AutorFacturaNeg = IIf(IsDBNull(dreNeg("AutorFacturaNeg")), "", dreNeg("AutorFacturaNeg"))
                            SerieNumNeg = IIf(IsDBNull(dreNeg("SerieNumNeg")), "", dreNeg("SerieNumNeg"))
                            NumReg = IIf(IsDBNull(dreNeg("NumReg")), "", dreNeg("NumReg"))
                            EmpresaNeg = IIf(IsDBNull(dreNeg("EmpresaNeg")), "", dreNeg("EmpresaNeg"))
                            NumTiqueNeg = IIf(IsDBNull(dreNeg("NumTiqueNeg")), "", dreNeg("NumTiqueNeg"))
                            FechaNeg = IIf(IsDBNull(dreNeg("FechaNeg")), "", dreNeg("FechaNeg"))
                            NumFacturaSimpl = IIf(IsDBNull(dreNeg("NumFacturaSimpl")), "", dreNeg("NumFacturaSimpl"))
                            NIFNeg = IIf(IsDBNull(dreNeg("NIFNeg")), "", dreNeg("NIFNeg"))
                            SelloNeg = IIf(IsDBNull(dreNeg("SelloNeg")), "", dreNeg("SelloNeg"))
                            DatosNegExtraidos = True
                        End If
                        dreNeg.Close()
                    End If
                    ' When no history row exists, the same Texto fields are filled from the header
                    ' instead. For budgets using delivery data they take the delivery contact;
                    ' otherwise they take the client's phones, email, trade name and branch.
                    If DatosNegExtraidos Then
                        datos.Texto8 = AutorFacturaNeg
                        datos.Texto9 = NumTiqueNeg
                        datos.Texto10 = SerieNumNeg
                        datos.Texto11 = FechaNeg
                        datos.Texto12 = NIFNeg
                        datos.Texto13 = NumFacturaSimpl
                        datos.Texto14 = NumReg
                        datos.Texto15 = EmpresaNeg
                        datos.Texto45 = SelloNeg
                    Else
                        datos.Texto8 = IIf(IsDBNull(dreListados("AutorFacturaNeg")), "", dreListados("AutorFacturaNeg"))
                        datos.Texto9 = IIf(IsDBNull(dreListados("NumTiqueNeg")), "", dreListados("NumTiqueNeg"))
                        datos.Texto11 = IIf(IsDBNull(dreListados("FechaNeg")), "", dreListados("FechaNeg"))
                        If esPresupuesto And DeUsarDatosEnvio Then
                            datos.Texto10 = IIf(IsDBNull(dreListados("ContactoEnvio")), "", dreListados("ContactoEnvio"))
                            datos.Texto12 = IIf(IsDBNull(dreListados("TelefonoEnvio")), "", dreListados("TelefonoEnvio"))
                            datos.Texto13 = IIf(IsDBNull(dreListados("Telefono2Envio")), "", dreListados("Telefono2Envio"))
                            datos.Texto14 = IIf(IsDBNull(dreListados("EmailEnvio")), "", dreListados("EmailEnvio"))
                            datos.Texto15 = IIf(IsDBNull(dreListados("SucursalEnvio")), "", dreListados("SucursalEnvio"))
                        Else
                            datos.Texto10 = IIf(IsDBNull(dreListados("TelefonoCC")), "", dreListados("TelefonoCC"))
                            datos.Texto12 = IIf(IsDBNull(dreListados("Telefono2CC")), "", dreListados("Telefono2CC"))
                            datos.Texto13 = IIf(IsDBNull(dreListados("emailCC")), "", dreListados("emailCC"))
                            datos.Texto14 = IIf(IsDBNull(dreListados("nombreComercialVentasCC")), "", dreListados("nombreComercialVentasCC"))
                            datos.Texto15 = IIf(IsDBNull(dreListados("Sucursal")), "", dreListados("Sucursal"))
                        End If
                        ' Texto45 carries the client's account here but is overwritten by the
                        ' translated "Cuenta" label later.
                        datos.Texto45 = IIf(IsDBNull(dreListados("CCC")), "", dreListados("CCC"))
                    End If
                Else
                    datos.Texto8 = "Sin Definir"
                    datos.Texto9 = ""
                    datos.Texto10 = ""
                    datos.Texto11 = ""
                    datos.Texto12 = ""
                    datos.Texto13 = ""
                    datos.Texto14 = ""
                    datos.Texto15 = ""
                End If
                ' The lines below give each empty session value a printable default, such as "Sin
                ' Numero" for a missing delivery note, order or contract.
                datos.Texto16 = IIf(esPresupuesto, "** PRESUPUESTO. VÁLIDO HASTA: ", "BELONGS TO ACTION ")
                datos.Texto1 = IIf(serieDocumento.Length = 0, "A", serieDocumento)
                datos.Texto2 = IIf(SerieFactura.Length = 0, "Sin Número", SerieFactura)
                datos.Texto7 = IIf(CoefRE.Length = 0, "No tiene R.E.", CoefRE)
                datos.Texto3 = IIf(Albaran.Length = 0, "Sin Numero", Albaran)
                datos.Texto6 = IIf(Pedido.Length = 0, "Sin Numero", Pedido)
                datos.Texto4 = IIf(ClienteAlbaran.Length = 0, "", ClienteAlbaran)
                datos.Texto5 = IIf(Contrato.Length = 0, "Sin Numero", Contrato)
                datos.Texto25 = IIf(CIFNIFPresupuesto.Length = 0, "", CIFNIFPresupuesto)
                datos.Texto26 = IIf(DireccionEnvio.Length = 0, "", DireccionEnvio)
                datos.Texto27 = IIf(ContactoEnvio.Length = 0, "", ContactoEnvio)
                datos.Texto34 = TiulootrasObservaciones
                datos.Texto35 = rutalogo
                datos.Texto36 = Condiciones_Direcciones

                ' Texto17 builds the invoice number prefix: the optional year from the header
                ' date, then the series, a slash and zero padding. Str keeps a leading space for
                ' positive numbers, so for sale 123 it returns " 123" (4 characters), the loop
                ' runs 0 To 4 and appends five zeros.
                datos.Texto17 = IIf(MostrarAnioSerie, Year(CDate(dreListados("Fecha"))) & "/", "")
                If esPresupuesto = False Then
                    datos.Texto17 &= SerieSeleccionado
                    If datos.Texto17.Length > 0 Then
                        datos.Texto17 &= "/"
                        For cuentaCeros As Integer = 0 To 8 - Str(NumeroVentaImprimir).Length
                            datos.Texto17 &= "0"
                        Next
                    End If
                End If
                datos.Texto22 = CodReferenciaLey
                datos.Texto28 = FacturaSimplificada
                datos.Numerico29 = NVariable3
                datos.Numerico28 = IdProvinciaImprimir
                ' IdV = -1 sets the "*#*" marker. A non-empty Observaciones later makes the notes
                ' list "Rectifica a:" and "Referencia:" instead of the pending-payment line.
                If Not IsDBNull(dreListados("IdV")) Then
                    If dreListados("IdV") = -1 Then
                        Observaciones = "*#*"
                    End If
                End If
                ' For invoices Observaciones2 gathers the simplified invoice number, the optional
                ' reason fields and the date. FechaV is used when present, otherwise Fecha.
                If esPresupuesto = False Then
                    Observaciones2 = "Factura Simp.: " & IIf(IsDBNull(dreListados("NumFacturaSimp")), "", dreListados("NumFacturaSimp"))
                    Observaciones2 &= IIf(IsDBNull(dreListados("MotivoRectificativa")), "", ", " & dreListados("MotivoRectificativa"))
                    Observaciones2 &= IIf(IsDBNull(dreListados("DescripcionMotivo")), "", ", " & dreListados("DescripcionMotivo"))
                    Observaciones2 &= " , Realizada el "
                    Observaciones2 &= IIf(IsDBNull(dreListados("FechaV")), dreListados("Fecha"), dreListados("FechaV"))
                End If

                If esPresupuesto = True AndAlso Not IsDBNull(dreListados("NumTrabajo")) Then
                    datos.Texto22 &= ", Trabajo: " & dreListados("NumTrabajo")
                End If
                If descripcionLinea.Length > 0 Then
                    datos.Memo1 = descripcionLinea
                End If

                ' The total with taxes is shown only for invoices whose ImporteTotalNeto is not
                ' null.
                If esPresupuesto = False AndAlso IsDBNull(dreListados("ImporteTotalNeto")) = False Then
                    datos.Texto56 = "IMPORTE TOTAL CON IMPUESTOS INCLUIDOS:" & dreListados("ImporteTotalNeto")
                End If
            Next
        End If

        ' The sub-report lists the payment lines of the multi-ticket sales linked through
        ' Ventas.HistoricoTicketBai.
        Dim datosSubLineas As New List(Of DatosListados)
        If resICD > 0 Then
            If TieneTicketsVarios = False Then
                sqlListado = "SELECT VentasTickesPagosVarios.*, VentasTickesVarios.Numero FROM `VentasTickesPagosVarios` INNER JOIN VentasTickesVarios ON VentasTickesPagosVarios.IdVentasTickesVarios=VentasTickesVarios.Numero WHERE NumVenta IN (Select Ventas.HistoricoTicketBai From ventas where ventas." & campoID & "=" & resICD
            Else
                sqlListado = "SELECT VentasTickesPagosVarios.*, VentasTickesVarios.Numero FROM `VentasTickesPagosVarios` INNER JOIN VentasTickesVarios ON VentasTickesPagosVarios.IdVentasTickesVarios=VentasTickesVarios.Numero WHERE NumVenta IN (Select Ventas.HistoricoTicketBai From ventas where ventas." & campoID & "=" & resICD
            End If
        Else
            If TieneTicketsVarios = False Then
                sqlListado = "SELECT VentasTickesPagosVarios.*, VentasTickesVarios.Numero FROM `VentasTickesPagosVarios` INNER JOIN VentasTickesVarios ON VentasTickesPagosVarios.IdVentasTickesVarios=VentasTickesVarios.Numero WHERE NumVenta IN (Select Ventas.HistoricoTicketBai From ventas where ventas." & campoID & "=" & NumeroVentaImprimir
            Else
                sqlListado = "SELECT VentasTickesPagosVarios.*, VentasTickesVarios.Numero FROM `VentasTickesPagosVarios` INNER JOIN VentasTickesVarios ON VentasTickesPagosVarios.IdVentasTickesVarios=VentasTickesVarios.Numero WHERE NumVenta IN (Select Ventas.HistoricoTicketBai From ventas where ventas." & campoID & "=" & NumeroVentaImprimir
            End If
        End If
        ' Each branch above leaves the subquery open, so its closing parenthesis is added here
        ' together with the ordering.
        sqlListado &= ") ORDER BY IdVentasTickesPagos"
        dreListados = conexionBD.ConsultaBD_DataTableReader(sqlListado)
        While dreListados.Read
            Dim datosSubInf As New DatosListados
            datosSubInf.Numerico1 = dreListados("IdVentasTickesPagos")
            datosSubInf.Numerico2 = dreListados("NumVenta")
            datosSubInf.Numerico3 = dreListados("FacturaSimplificada")
            datosSubInf.Numerico4 = dreListados("Importe")
            datosSubInf.Texto34 = TiulootrasObservaciones
            datosSubInf.Numerico30 = NumDecimales
            datosSubLineas.Add(datosSubInf)
        End While

        ' Called after the sub-report query and before the payment queries that follow.
        restauraConexBDAsignada()

        Dim recorreLineas As Boolean = False
        If esPresupuesto = False Then
            ' Taken from the first row of the first query; with no rows it starts at 0.
            Dim BaseLineas As Double = If(listaDatos.Count > 0, listaDatos(0).Numerico11, 0.0)
            Dim PrimerEuro As Boolean = False
            sqlListado = "SELECT * FROM VentasPagosVarios WHERE NumVenta = " & NumeroVentaImprimir
            dreListados = conexionBD.ConsultaBD_DataTableReader(sqlListado)
            ' Only the first payment row is checked. A zero amount there starts the detailed
            ' payment listing; any other amount just marks payments as present, which suppresses
            ' the pending note.
            If dreListados.Read = True Then
                If dreListados("Importe") = 0 Then
                    PrimerEuro = True
                Else
                    recorreLineas = True
                End If
            End If
            If PrimerEuro = True Then
                Dim recorreLineasPagos As Boolean = True
                ' The Boolean is concatenated into the SQL as 'True' or 'False'. Invoices from
                ' VentasH select payments with Historico = 'False', and Ventas selects 'True'.
                If tablaVentas = "VentasH" Then
                    recorreLineasPagos = False
                Else
                    recorreLineasPagos = True
                End If
                sqlListado = "SELECT VentasPagosVarios.Importe, VentasPagosVarios.FechaPago AS Fecha, FormaPagoVarios.Descripcion AS FormaPago FROM VentasPagosVarios LEFT JOIN FormaPagoVarios ON VentasPagosVarios.FormaPago = FormaPagoVarios.IdFormaPago WHERE VentasPagosVarios.NumVenta = " & NumeroVentaImprimir & " AND VentasPagosVarios.Historico = '" & recorreLineasPagos & "'"
                sqlListado = sqlListado & " ORDER BY VentasPagosVarios.NPago"
                dreListados = conexionBD.ConsultaBD_DataTableReader(sqlListado)
                Dim tablaPagos As DataTable = conexionBD.ConsultaBD_DataTable(sqlListado)
                If tablaPagos.Rows.Count > 0 Then
                    recorreLineas = True
                    ' Each payment adds one note with the running balance. For a total of 100 with
                    ' payments of 30 and 20, the notes show pending 70 and then 50, each rounded
                    ' to NumDecimales.
                    For Each fila As DataRow In tablaPagos.Rows
                        BaseLineas = Math.Round(BaseLineas - fila("Importe"), NumDecimales, MidpointRounding.AwayFromZero)
                        Dim datosSubObs As New DatosListados
                        datosSubObs.Texto1 = fila("Fecha") & " Nota de pago de " & fila("Importe") & " Euros, con " & fila("FormaPago") & ", pendiente: " & BaseLineas
                        listaObservaciones.Add(datosSubObs)
                    Next
                End If
                ' With MuestraPagos set, every row's Texto16 heading changes from the budget or
                ' invoice label to the payments heading.
                If MuestraPagos Then
                    For Each datosPago As DatosListados In listaDatos
                        datosPago.Texto16 = "** PAGOS REALIZADOS"
                    Next
                End If
            End If
        End If

        ' Runs only when no payments were found. The rectification notes take priority, and the
        ' pending-payment line appears only when there are rows and the first row's total is
        ' non-zero.
        If recorreLineas = False Then
            If Observaciones.Length > 0 Then
                Dim datosObs As New DatosListados
                datosObs.Texto1 = "Rectifica a: " & Observaciones
                listaObservaciones.Add(datosObs)
                datosObs = New DatosListados
                datosObs.Texto1 = "Referencia: " & Observaciones2
                listaObservaciones.Add(datosObs)
            Else
                If listaDatos.Count > 0 AndAlso listaDatos(0).Numerico11 <> 0 Then
                    Dim datosPendiente As New DatosListados
                    datosPendiente.Texto1 = IIf(esPresupuesto, "** PRESUPUESTO. VÁLIDO HASTA: ", "BELONGS TO ACTION ") & " PENDIENTE DE PAGO"
                    listaObservaciones.Add(datosPendiente)
                End If
            End If
        End If

        ' The TicketBAI identifier and QR apply only to invoices and need the TicketBAI switch.
        If esPresupuesto = False Then
            If TicketbaiActivado Then
                Dim identificadorTBAI = ""
                Dim urlQR = ""
                If TicketbaiActivado Then
                    Dim dreTBAI As DataTableReader = conexionBD.ConsultaBD_DataTableReader("SELECT IdentificadorTBAI, UrlQR FROM VentasTicketBai WHERE NumVenta = " & NumeroVentaImprimir)
                    If dreTBAI.Read Then
                        identificadorTBAI = IIf(IsDBNull(dreTBAI("IdentificadorTBAI")), "", dreTBAI("IdentificadorTBAI"))
                        urlQR = IIf(IsDBNull(dreTBAI("UrlQR")), "", dreTBAI("UrlQR"))
                    End If
                    dreTBAI.Close()
                    ' An empty identifier leaves Texto32 untouched on every row.
                    If identificadorTBAI.Length > 0 Then
                        For Each datosTBAI As DatosListados In listaDatos
                            datosTBAI.Texto32 = identificadorTBAI
                        Next
                    End If
                    Dim alturaQR As Single = 30
                    Dim textoQR As String = urlQR
                    If textoQR.Length > 0 Then
                        ' The background is opaque white and the foreground opaque black, both
                        ' passed to the encoder as ARGB values.
                        Dim colorQR As Color = Color.FromArgb(255, 255, 255, 255)
                        Dim colorFondo As Integer = colorQR.ToArgb
                        colorQR = Color.FromArgb(255, 0, 0, 0)
                        Dim colorFrente As Integer = colorQR.ToArgb
                        Dim encoderQR As New QRCodeEncoder
                        ' Byte mode encodes the URL as UTF-8 bytes, and a scale of 3 sets the
                        ' pixel size of each module.
                        encoderQR.QRCodeEncodeMode = QRCodeEncoder.ENCODE_MODE.BYTE
                        encoderQR.QRCodeScale = Integer.Parse(3)
                        encoderQR.QRCodeVersion = 0
                        encoderQR.QRCodeBackgroundColor = Color.FromArgb(colorFondo)
                        encoderQR.QRCodeForegroundColor = Color.FromArgb(colorFrente)
                        ' An encoding or save failure is shown to the user. Texto33 then stays
                        ' unset and the document prints without the QR image.
                        Try
                            Dim imagenQR As Image = encoderQR.Encode(textoQR, Encoding.UTF8)
                            alturaQR = imagenQR.Height
                            ' The image is written to a fixed file in the startup folder,
                            ' replacing the one from the previous print, and the rows store that
                            ' path for the report to load.
                            imagenQR.Save(Application.StartupPath & "\QRTicketBai.png", ImageFormat.Png)
                            imagenQR.Dispose()
                            For Each datosQR As DatosListados In listaDatos
                                datosQR.Texto33 = Application.StartupPath & "\QRTicketBai.png"
                            Next
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End If

        ' Column and field captions are translated once per row through traducirTexto. This loop
        ' runs last, so it replaces the values set earlier in Texto31 and Texto45.
        For Each datosTraduccion As DatosListados In listaDatos
            datosTraduccion.Texto48 = traducirTexto(conexionBD, "Forma de pago")
            datosTraduccion.Texto51 = traducirTexto(conexionBD, "Observaciones")
            datosTraduccion.Texto29 = traducirTexto(conexionBD, "Base imponible")
            datosTraduccion.Texto31 = traducirTexto(conexionBD, "Total")
            datosTraduccion.Texto52 = traducirTexto(conexionBD, "Cuota")
            datosTraduccion.Texto53 = traducirTexto(conexionBD, "Descuento")
            datosTraduccion.Texto45 = traducirTexto(conexionBD, "Cuenta")
            datosTraduccion.Texto44 = traducirTexto(conexionBD, "Vencimiento")
            datosTraduccion.Texto47 = traducirTexto(conexionBD, "Importe")
            datosTraduccion.Texto46 = traducirTexto(conexionBD, "Cantidad")
            datosTraduccion.Texto37 = traducirTexto(conexionBD, "Código")
            datosTraduccion.Texto38 = traducirTexto(conexionBD, "Descripción")
            datosTraduccion.Texto39 = traducirTexto(conexionBD, "Precio")
            datosTraduccion.Texto40 = traducirTexto(conexionBD, "IVA")
            datosTraduccion.Texto43 = traducirTexto(conexionBD, "Dto.")
            datosTraduccion.Texto41 = traducirTexto(conexionBD, "Pedido")
            datosTraduccion.Texto42 = traducirTexto(conexionBD, "Albarán")
            datosTraduccion.Texto50 = traducirTexto(conexionBD, "Página")
        Next

        ' The lists are handed over through class fields. listaObservaciones was appended to
        ' directly above and is not reset by this method.
        listaResultado = listaDatos
        listaSubInforme = datosSubLineas
        ' A non-zero IRPF or withholding percentage read from the header sets TieneIRPF. A zero
        ' percentage leaves it unchanged rather than setting it to False.
        If descuentoGeneral <> 0 Then
            TieneIRPF = True
        End If
    End Sub

End Class
