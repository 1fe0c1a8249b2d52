' Builds the data for a printed delivery note or albarán from one sale, chosen by
' NumeroVentaImprimir, and fills two lists that the rest of the class reads. The first query reads
' the header rows, creating one DatosListados per row and adding up the totals. The same row
' objects then get translated labels, and after that the sale's client, address, series and credit
' fields from a second query. A third query groups the header by TipoIva into the tax-breakdown
' rows. The two finished lists go to listaResultado and listaSubInforme. Flags such as
' esPresupuesto, UsarEnvio and esNotaEntrega decide which tables, columns and amounts are used.
Partial Public Class GenerarListadoVF

    ''' <summary>
    ''' Runs three or four queries in sequence and reuses the same reader variable for each. Each
    ''' reader is closed or exhausted before the next query is assigned, except the last one, which
    ''' is left open after its loop.
    ''' </summary>
    Public Sub CrearListadoNotaEntrega()
        Dim Cadena As String
        Dim Observaciones As String = ObservacionesVenta
        Dim esCredito As Boolean = False
        Dim esEmpresa As Boolean = False
        Dim listaInforme As New List(Of DatosListados)
        Dim listaInformeFinal As List(Of DatosListados)
        Dim Alfanumerico1 As String = ""
        Dim Alfanumerico2 As Double = 0
        Dim TotalCifra As Double = 0
        Dim TotalBruto As Double = 0
        Dim impuestos As Double = 0
        Dim fecha As Date

        Dim Comision As String = ""
        Dim Detalles As String = ""
        Dim UsarEnvio As Boolean = False

        fecha = DateTime.Now

        Dim variablePresupuesto As String = "Ventas"
        Dim variableEncabezado As String = "Encabezado"

        Dim Ruta, TipoVenta As String
        Dim dtr As DataTableReader
        Dim datoslistado As DatosListados
        Dim linea As DatosListados
        Dim Traducido As Boolean

        Dim NombreDireccion, DireccDireccion, TelfDireccion, MovilDireccion, PoblacionDireccion As String
        Dim CPDireccion, PaisDireccion, ProvinciaDireccion, FaxDireccion As String
        Dim EncontradoEnvio As Boolean
        Dim cadenaDireccion As String
        Dim dtrDireccion As DataTableReader
        Dim NombreEnvioFactura, CPEnvioFactura As String

        ' With esPresupuesto False the code reads the Presupuestos and EncabezadoP tables;
        ' otherwise it reads Ventas and Encabezado. Both queries below build their table names
        ' from these two strings.
        If esPresupuesto = False Then
            variablePresupuesto = "Presupuestos"
            variableEncabezado = "EncabezadoP"
        End If

        UsarEnvio = UsarDatosEnvio()

        TipoVenta = "Venta"
        If UCase(CodigoCliente) = "CONTADO" Then
            TipoVenta = "Contado"
        End If

        ' The result of this check chooses between the delivery-note rules and the albarán rules.
        ' It affects the per-row total, the subtraction of the card amount, the title in Texto31
        ' and whether the tax breakdown carries any tax.
        esNotaEntrega = ComprobarNotaEntrega(variablePresupuesto, NumeroVentaImprimir)

        Cadena = "SELECT " & variableEncabezado & ".*, (SELECT Descripcion FROM TiposVentaNE WHERE TiposVentaNE.CdTipoVenta = " & variableEncabezado &
         ".TipoVenta1) AS DescrTipoVenta, (SELECT CdCodPostal FROM Clientes WHERE Clientes.IdCliente = " & variableEncabezado &
         ".CdClienteAlbaran) AS CodPostalCliente, " & variableEncabezado & ".TextoAdicional1, " & variableEncabezado &
         ".TextoAdicional2, " & variableEncabezado & ".TextoAdicional3, " & variableEncabezado & ".TextoAdicional4, " & variableEncabezado & ".CdPieTicket"

        ' The Detalle columns are requested only on the EncabezadoP path. The second query repeats
        ' the same condition for the Detalle columns it selects.
        If esPresupuesto = False Then
            Cadena = Cadena & ",Detalle1,Detalle2,Detalle3,Detalle4"
        End If

        Cadena = Cadena & " FROM " & variableEncabezado & " WHERE " & variableEncabezado & ".CdVenta = " & NumeroVentaImprimir

        dtr = ConexionBD.ConsultaBD_DataTableReader(Cadena)

        ' Each header row for the sale becomes one report row. The running totals are summed
        ' across all rows, so every row later receives the same grand totals.
        Do While dtr.Read()
            datoslistado = New DatosListados
            datoslistado.Numerico1 = NumeroVentaImprimir
            datoslistado.Texto18 = IIf(IsDBNull(dtr("DescrTipoVenta")), "", dtr("DescrTipoVenta"))
            datoslistado.Texto19 = dtr("CdFormaPago")

            If esCredito = False Then
                If dtr("CdFormaPago").ToString().Contains("Crédito") Then
                    esCredito = True
                End If
            End If

            If esEmpresa = False Then
                If UCase(dtr("CdFormaPago")).ToString().Contains("EMPRESA") Then
                    esEmpresa = True
                End If
            End If

            datoslistado.Numerico2 = dtr("Irpf")
            datoslistado.Numerico3 = dtr("BaseImponible1")
            datoslistado.Numerico4 = dtr("TotalIva")
            datoslistado.Numerico5 = dtr("CosteTotal")
            datoslistado.Numerico6 = dtr("Total")

            ' For an albarán the row total includes the card payment. For example, a Total of 100
            ' with ImporteCobradoTarjeta of 20 gives Numerico6 = 120. For a nota de entrega,
            ' Numerico6 stays at 100.
            If esNotaEntrega = False Then
                datoslistado.Numerico6 = dtr("Total") + dtr("ImporteCobradoTarjeta")
            End If

            datoslistado.Texto30 = ""

            ' Texto30 is only filled on the EncabezadoP path. If the row has both a client code
            ' and an address code, the client text replaces the address text. For example,
            ' CdDireccion 5 with CdClienteAlbaran 12 ends as "COD. CLI. 12" followed by that
            ' client's postal code, if it has one.
            If esPresupuesto = False Then
                If Not IsDBNull(dtr("CdDireccion")) Then
                    datoslistado.Texto30 = "COD. DIR. " & dtr("cdDireccion")

                    If Not IsDBNull(dtr("CdCodPostal")) Then
                        datoslistado.Texto30 = datoslistado.Texto30 & " CP " & dtr("CdCodpostal")
                    End If
                End If

                If Not IsDBNull(dtr("CdClienteAlbaran")) Then
                    datoslistado.Texto30 = "COD. CLI. " & dtr("CdClienteAlbaran")
                    If Not IsDBNull(dtr("CodPostalCliente")) Then
                        datoslistado.Texto30 = datoslistado.Texto30 & " CP " & dtr("CodpostalCliente")
                    End If
                End If
            End If

            ' Two rows with Total 100 and TotalIva 21, and Total 50 and TotalIva 10.5, give
            ' TotalCifra 150, TotalBruto 181.5 and impuestos 31.5.
            TotalCifra = TotalCifra + dtr("Total")
            TotalBruto = TotalBruto + (dtr("Total") + dtr("TotalIva"))
            impuestos = impuestos + dtr("TotalIva")

            listaInforme.Add(datoslistado)

        Loop

        dtr.Close()

        ' PrepararTraducciones is called before any traducirTexto lookup in the loop below.
        PrepararTraducciones()
        Traducido = False

        ' These labels are written before the header row is read, so Texto31 (the document title),
        ' Texto40 to Texto42 (name, town, postal code) and Texto45 (fax) keep the values set there.
        For Each datoslistado In listaInforme
            ' These labels land on the same objects as the header data. Texto31 is overwritten
            ' with the document title once the sale row is read. Texto40 to Texto42 and Texto45
            ' are replaced only in the address branches that assign them, so they keep these
            ' labels otherwise.
            datoslistado.Texto48 = traducirTexto(ConexionBD, "Nota de entrega")
            datoslistado.Texto51 = traducirTexto(ConexionBD, "Cliente")
            datoslistado.Texto29 = traducirTexto(ConexionBD, "Fecha")
            datoslistado.Texto31 = traducirTexto(ConexionBD, "Número")
            datoslistado.Texto52 = traducirTexto(ConexionBD, "Dirección")
            datoslistado.Texto53 = traducirTexto(ConexionBD, "Población")
            datoslistado.Texto45 = traducirTexto(ConexionBD, "Fax")
            datoslistado.Texto44 = traducirTexto(ConexionBD, "Teléfono")
            datoslistado.Texto47 = traducirTexto(ConexionBD, "Código postal")
            datoslistado.Texto46 = traducirTexto(ConexionBD, "Provincia")
            datoslistado.Texto37 = traducirTexto(ConexionBD, "Código")
            datoslistado.Texto38 = traducirTexto(ConexionBD, "Descripción")
            datoslistado.Texto39 = traducirTexto(ConexionBD, "Cantidad")
            datoslistado.Texto40 = traducirTexto(ConexionBD, "Precio")
            datoslistado.Texto43 = traducirTexto(ConexionBD, "Importe")
            datoslistado.Texto41 = traducirTexto(ConexionBD, "Descuento")
            datoslistado.Texto42 = traducirTexto(ConexionBD, "Total")
            datoslistado.Texto50 = traducirTexto(ConexionBD, "Observaciones")
        Next

        ' The default layout file sits in the startup folder. A file named by Dispositivos inside
        ' the Dispositivos subfolder replaces it only if that file exists on disk.
        Ruta = System.Windows.Forms.Application.StartupPath + "\fact.dll"
        If IsDBNull(Dispositivos) Or Dispositivos.Length > 0 Then
            If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath + "\Dispositivos\" + Dispositivos) Then
                Ruta = System.Windows.Forms.Application.StartupPath + "\Dispositivos\" + Dispositivos
            End If
        End If

        ' The INNER JOIN on Clientes means a sale whose CdCliente has no matching client returns
        ' no row. In that case the whole block below is skipped and the rows keep only the header
        ' data and the labels. The shipping and country tables are left-joined, so missing entries
        ' come back as DBNull.
        Cadena = "SELECT " & variablePresupuesto & ".CdCliente, " & variablePresupuesto & ".CdClienteAlbaran, " &
            variablePresupuesto & ".ImporteCobradoTarjeta, " & variablePresupuesto & ".Cambio, " &
            variablePresupuesto & ".FechaAlta AS FechaVenta, " & variablePresupuesto & ".CdDireccion, " &
            variablePresupuesto & ".FaxImprimir, " & variablePresupuesto & ".DescontarComision, " &
            IIf(esPresupuesto, variablePresupuesto & ".NombreFirmante, ", "") &
            IIf(Not esPresupuesto, "Detalle1, Detalle2, Detalle3, Detalle4, ", "") &
            "Clientes.Nombre, " & variablePresupuesto & ".CdTipoVenta, " &
            "Clientes.Poblacion, " &
            "Clientes.CdCodPostal, " &
            "Clientes.Direccion AS DireccionFact, " &
            "Clientes.Provincia, " &
            "Paises.Descripcion AS DescPais, " &
            "Clientes.Telefono AS TelefonoFact, " &
            "Clientes.TelefonoMovil AS MovilFact, " &
            "Clientes.NombreFacturacion AS NombreFact, " &
            "Clientes.PoblacionFacturacion AS PoblacionFact, " &
            "Clientes.CodPostalFacturacion AS CodPostalFact, " &
            "EnviosFacturacion.Direccion AS DirEnvio, " &
            "EnviosFacturacion.Provincia AS ProvinciaEnvio, " &
            "EnviosFacturacion.Pais AS PaisEnvio, " &
            "EnviosFacturacion.Telefono AS TelEnvio, " &
            "EnviosFacturacion.TelefonoMovil AS MovEnvio, " &
            "EnviosFacturacion.Nombre AS NombreEnvio, " &
            "EnviosFacturacion.Direccion AS DireccionEnvio, " &
            "EnviosFacturacion.Poblacion AS PoblacionEnvio, " &
            "EnviosFacturacion.NombreFactura AS NombreEnvioFactura, " &
            "EnviosFacturacion.CdCodPostal AS CodPostalEnvioFactura, " &
            "Clientes.Email, " &
            "Clientes.Fax, " &
            "Clientes.Observaciones AS ObservacionesCliente, " &
            "Clientes.DNI, " &
            "Clientes.CodigoCliente, " &
            "Clientes.Idioma" &
            " FROM " & variablePresupuesto &
            " INNER JOIN Clientes ON " & variablePresupuesto &
            ".CdCliente = Clientes.IdCliente LEFT JOIN EnviosFacturacion ON EnviosFacturacion.IdEnvio = Clientes.CdEnvio LEFT JOIN Paises ON Paises.IdPais = Clientes.CdPais" &
            " WHERE " & variablePresupuesto & ".CdVenta=" & NumeroVentaImprimir

        dtr = ConexionBD.ConsultaBD_DataTableReader(Cadena)

        If dtr.Read() Then

            ' CdClienteAlbaran is checked after CdCliente, so it wins when both are non-zero. For
            ' example, CdCliente 7 with CdClienteAlbaran 12 gives "ALBARAN" and 12. If both are 0
            ' or null, the values stay "" and 0.
            If Not IsDBNull(dtr("CdCliente")) Then
                If dtr("CdCliente") <> 0 Then
                    Alfanumerico1 = "CLIENTE"
                    Alfanumerico2 = dtr("CdCliente")
                End If
            End If

            If Not IsDBNull(dtr("CdClienteAlbaran")) Then
                If dtr("CdClienteAlbaran") <> 0 Then
                    Alfanumerico1 = "ALBARAN"
                    Alfanumerico2 = dtr("CdClienteAlbaran")
                End If
            End If

            ' For a nota de entrega the card payment is taken out of the totals, but only
            ' TotalCifra is rounded, away from zero, to NumeroDecimales places. For example,
            ' TotalCifra 150 and TotalBruto 181.5 with a card amount of 20 become 130 and 161.5.
            If esNotaEntrega = True Then
                TotalBruto = TotalBruto - dtr("ImporteCobradoTarjeta")
                TotalCifra = Math.Round(TotalCifra - dtr("ImporteCobradoTarjeta"), NumeroDecimales, MidpointRounding.AwayFromZero)
            End If

            ' Every report row receives the same values from this single sale row, so each row
            ' repeats the full header, totals and address.
            For Each datoslistado In listaInforme
                datoslistado.Texto31 = IIf(esNotaEntrega, "NOTA DE ENTREGA", "ALBARAN")
                datoslistado.Numerico30 = NumeroDecimales
                datoslistado.Numerico7 = TotalBruto
                datoslistado.Numerico8 = impuestos
                datoslistado.Numerico9 = TotalCifra
                datoslistado.Numerico10 = dtr("ImporteCobradoTarjeta")
                datoslistado.Numerico11 = dtr("Cambio")
                datoslistado.Texto21 = Alfanumerico1
                datoslistado.Numerico20 = Alfanumerico2
                datoslistado.Fecha1 = dtr("FechaVenta")
                datoslistado.Texto20 = NombreEmpresa

                ' A positive CdDireccion selects a delivery address. A null value or a value of 0
                ' or less prints the sale as a cash client. The locals are reset on each pass so
                ' that values from a previous row cannot leak into this one.
                If Not IsDBNull(dtr("CdDireccion")) AndAlso dtr("CdDireccion") > 0 Then
                    NombreDireccion = ""
                    DireccDireccion = ""
                    TelfDireccion = ""
                    MovilDireccion = ""
                    PoblacionDireccion = ""
                    CPDireccion = ""
                    PaisDireccion = ""
                    ProvinciaDireccion = ""
                    FaxDireccion = ""
                    EncontradoEnvio = False
                    If ConsultarDetallesEnvio = True Then
                        ' This lookup always filters on Tipo 'Ventas', whichever table pair was
                        ' chosen above. It runs once for every report row.
                        cadenaDireccion = "SELECT Nombre,Direccion,CdCodPostal,Poblacion,Provincia,Pais," & _
                            "Telefono AS TelefonoEnvio,TelefonoMovil AS MovilEnvio, FaxImprimir, Segundonombre FROM FacturasDetallesEnvio " & _
                            "WHERE CdVenta = " & NumeroVentaImprimir & " AND Tipo= 'Ventas'"

                        dtrDireccion = ConexionBD.ConsultaBD_DataTableReader(cadenaDireccion)
                        If dtrDireccion.Read() Then
                            NombreDireccion = IIf(IsDBNull(dtrDireccion("Nombre")), "", dtrDireccion("Nombre"))
                            DireccDireccion = IIf(IsDBNull(dtrDireccion("Direccion")), "", dtrDireccion("Direccion"))
                            TelfDireccion = IIf(IsDBNull(dtrDireccion("TelefonoEnvio")), "", dtrDireccion("TelefonoEnvio"))
                            MovilDireccion = IIf(IsDBNull(dtrDireccion("MovilEnvio")), "", dtrDireccion("MovilEnvio"))
                            PoblacionDireccion = IIf(IsDBNull(dtrDireccion("Poblacion")), "", dtrDireccion("Poblacion"))
                            CPDireccion = IIf(IsDBNull(dtrDireccion("CdCodPostal")), "", dtrDireccion("CdCodPostal"))
                            PaisDireccion = IIf(IsDBNull(dtrDireccion("Pais")), "", dtrDireccion("Pais"))
                            ProvinciaDireccion = IIf(IsDBNull(dtrDireccion("Provincia")), "", dtrDireccion("Provincia"))
                            FaxDireccion = IIf(IsDBNull(dtrDireccion("FaxImprimir")), "", dtrDireccion("FaxImprimir"))
                            EncontradoEnvio = True
                        End If
                        dtrDireccion.Close()
                    End If
                    ' A stored delivery detail fills every address field, including the fax in
                    ' Texto45. Texto40 to Texto42 keep their translated labels.
                    If EncontradoEnvio = True Then
                        datoslistado.Texto8 = NombreDireccion
                        datoslistado.Texto9 = PoblacionDireccion
                        datoslistado.Texto10 = DireccDireccion
                        datoslistado.Texto11 = CPDireccion
                        datoslistado.Texto12 = ProvinciaDireccion
                        datoslistado.Texto13 = PaisDireccion
                        datoslistado.Texto14 = TelfDireccion
                        datoslistado.Texto15 = MovilDireccion
                        datoslistado.Texto45 = FaxDireccion
                    Else
                        ' Without a stored detail, the name, town and postal code come from the
                        ' client record. UsarEnvio then decides whether the remaining fields come
                        ' from the linked EnviosFacturacion entry or from the client's billing
                        ' fields.
                        datoslistado.Texto8 = IIf(IsDBNull(dtr("Nombre")), "", dtr("Nombre"))
                        datoslistado.Texto9 = IIf(IsDBNull(dtr("Poblacion")), "", dtr("Poblacion"))
                        datoslistado.Texto11 = IIf(IsDBNull(dtr("CdCodPostal")), "", dtr("CdCodPostal"))

                        If UsarEnvio = True Then
                            datoslistado.Texto10 = IIf(IsDBNull(dtr("DirEnvio")), "", dtr("DirEnvio"))
                            datoslistado.Texto12 = IIf(IsDBNull(dtr("ProvinciaEnvio")), "", dtr("ProvinciaEnvio"))
                            datoslistado.Texto13 = IIf(IsDBNull(dtr("PaisEnvio")), "", dtr("PaisEnvio"))
                            datoslistado.Texto14 = IIf(IsDBNull(dtr("TelEnvio")), "", dtr("TelEnvio"))
                            datoslistado.Texto15 = IIf(IsDBNull(dtr("MovEnvio")), "", dtr("MovEnvio"))
                            datoslistado.Texto40 = IIf(IsDBNull(dtr("NombreEnvio")), "", dtr("Nombreenvio"))
                            datoslistado.Texto41 = IIf(IsDBNull(dtr("DireccionEnvio")), "", dtr("DireccionEnvio"))
                            datoslistado.Texto42 = IIf(IsDBNull(dtr("PoblacionEnvio")), "", dtr("PoblacionEnvio"))
                            NombreEnvioFactura = IIf(IsDBNull(dtr("NombreEnvioFactura")), "", dtr("NombreEnvioFactura"))
                            CPEnvioFactura = IIf(IsDBNull(dtr("CodPostalEnvioFactura")), "", dtr("CodPostalEnvioFactura"))
                            ' Only non-empty shipping values replace the client name and postal
                            ' code. An empty string leaves the client values in place.
                            If NombreEnvioFactura.Length > 0 Then
                                datoslistado.Texto8 = NombreEnvioFactura
                            End If
                            If CPEnvioFactura.Length > 0 Then
                                datoslistado.Texto11 = CPEnvioFactura
                            End If
                        Else
                            datoslistado.Texto10 = IIf(IsDBNull(dtr("DireccionFact")), "", dtr("DireccionFact"))
                            datoslistado.Texto12 = IIf(IsDBNull(dtr("Provincia")), "", dtr("Provincia"))
                            datoslistado.Texto13 = IIf(IsDBNull(dtr("DescPais")), "", dtr("DescPais"))
                            datoslistado.Texto14 = IIf(IsDBNull(dtr("TelefonoFact")), "", dtr("TelefonoFact"))
                            datoslistado.Texto15 = IIf(IsDBNull(dtr("MovilFact")), "", dtr("MovilFact"))
                            datoslistado.Texto40 = IIf(IsDBNull(dtr("NombreFact")), "", dtr("Nombrefact"))
                            datoslistado.Texto41 = IIf(IsDBNull(dtr("PoblacionFact")), "", dtr("PoblacionFact"))
                            datoslistado.Texto42 = IIf(IsDBNull(dtr("CodPostalFact")), "", dtr("CodPostalFact"))
                        End If

                        ' This replaces the translated "Fax" label with the sale's own fax value,
                        ' or with "" when that value is null.
                        datoslistado.Texto45 = IIf(IsDBNull(dtr("FaxImprimir")), "", dtr("FaxImprimir"))
                    End If
                Else
                    ' Cash sales clear the address fields Texto9 to Texto15. Texto40 to Texto42
                    ' and Texto45 keep their translated labels.
                    datoslistado.Texto8 = "CLIENTE CONTADO"
                    datoslistado.Texto9 = ""
                    datoslistado.Texto10 = ""
                    datoslistado.Texto11 = ""
                    datoslistado.Texto12 = ""
                    datoslistado.Texto13 = ""
                    datoslistado.Texto14 = ""
                    datoslistado.Texto15 = ""
                End If

                datoslistado.Texto16 = "NOTA DE ENTREGA"
                datoslistado.Texto1 = IIf(Observaciones.Length = 0, "", Observaciones)
                datoslistado.Texto2 = IIf(TextoAdicional1.Length = 0, "", TextoAdicional1)
                datoslistado.Texto7 = IIf(TextoAdicional2.Length = 0, "", TextoAdicional2)
                datoslistado.Texto3 = IIf(TextoAdicional3.Length = 0, "", TextoAdicional3)
                ' An empty TextoAdicional4 gives the fixed caption "NOTA DE ENTREGA N°". Every
                ' other field on these lines passes its value through unchanged, empty or not.
                datoslistado.Texto6 = IIf(TextoAdicional4.Length = 0, "NOTA DE ENTREGA N°", TextoAdicional4)
                datoslistado.Texto4 = IIf(TextoAdicional5.Length = 0, "", TextoAdicional5)
                datoslistado.Texto5 = IIf(PieTicket.Length = 0, "", PieTicket)
                datoslistado.Texto25 = IIf(CodigoCliente.Length = 0, "", CodigoCliente)
                datoslistado.Texto26 = IIf(DNICliente.Length = 0, "", DNICliente)
                datoslistado.Texto27 = IIf(IdVenta.Length = 0, "", IdVenta)
                datoslistado.Texto34 = DatosEmpresa
                datoslistado.Texto35 = Ruta
                datoslistado.Texto36 = TipoVenta

                ' The series prefix is built in three parts: the sale year and "/" when
                ' MostrarAnioSerie is set, then NumSerieVentas, then "/" and zero padding if
                ' anything was added so far.
                datoslistado.Texto17 = IIf(MostrarAnioSerie, Year(dtr("FechaVenta")) & "/", "")
                If esPresupuesto = False Then
                    datoslistado.Texto17 = datoslistado.Texto17 & NumSerieVentas
                    If datoslistado.Texto17.Length > 0 Then
                        datoslistado.Texto17 = datoslistado.Texto17 & "/"
                        ' Str puts a leading space before a non-negative number, so sale 123 gives
                        ' a length of 4. The loop then runs for i = 0 to 4 and appends five zeros,
                        ' turning a series of "A" into "A/00000".
                        For i As Integer = 0 To 8 - Str(NumeroVentaImprimir).Length
                            datoslistado.Texto17 = datoslistado.Texto17 & "0"
                        Next

                    End If
                End If

                ' These credit fields are copied from class-level values that are set outside this
                ' method.
                datoslistado.Texto22 = NombreAcreedorCreditoEmpresa
                datoslistado.Texto28 = CodigoVentaCredito
                datoslistado.Numerico29 = ImporteOriginalAcreedorEmpresa
                datoslistado.Numerico28 = ImporteCreditoVenta

                If Not IsDBNull(dtr("DescontarComision")) Then
                    If dtr("DescontarComision") = -1 Then
                        Comision = "DES"
                    End If
                End If

                If esPresupuesto = False Then
                    Detalles = " " & IIf(IsDBNull(dtr("Detalle1")), "", dtr("Detalle1"))
                    Detalles = Detalles & IIf(IsDBNull(dtr("Detalle2")), "", " " & dtr("Detalle2"))
                    Detalles = Detalles & IIf(IsDBNull(dtr("Detalle3")), "", " " & dtr("Detalle3"))
                    Detalles = Detalles & ""
                    Detalles = Detalles & IIf(IsDBNull(dtr("Detalle4")), dtr("FechaVenta"), dtr("Detalle4"))
                End If

                ' The signer's name is added after the creditor name already placed in Texto22.
                ' Only the Ventas path selects NombreFirmante, which is why the esPresupuesto
                ' check comes first.
                If esPresupuesto AndAlso Not IsDBNull(dtr("NombreFirmante")) Then
                    datoslistado.Texto22 = datoslistado.Texto22 & " Firmante:" & dtr("NombreFirmante")
                End If

                ' Memo1 is only assigned when CodigoPoblacion is non-empty; otherwise it keeps
                ' whatever value it had.
                If CodigoPoblacion.Length > 0 Then
                    datoslistado.Memo1 = CodigoPoblacion
                End If

            Next
        End If

        listaInformeFinal = New List(Of DatosListados)

        If esNotaEntrega = False Then
            ' The tax breakdown sums the header table by TipoIva. For a nota de entrega, CuotaIva
            ' and CuotaRecargo are forced to 0, so two rows at rate 21 with bases 100 and 50 give
            ' one line with base 150 and zero tax.
            Cadena = "SELECT TipoIva, SUM(BaseImponible) AS BaseImponible, SUM(CuotaIva) AS CuotaIva, SUM(CuotaRecargo) AS CuotaRecargo FROM " & variableEncabezado & " WHERE CdVenta = " & NumeroVentaImprimir
        Else
            Cadena = "SELECT TipoIva, SUM(BaseImponible) AS BaseImponible, 0 AS CuotaIva, 0 AS CuotaRecargo FROM " & variableEncabezado & " WHERE CdVenta = " & NumeroVentaImprimir
        End If
        Cadena = Cadena & " GROUP BY TipoIva ORDER BY TipoIva"

        dtr = ConexionBD.ConsultaBD_DataTableReader(Cadena)

        Do While dtr.Read()
            linea = New DatosListados
            linea.Numerico1 = dtr("TipoIva")
            linea.Numerico2 = dtr("BaseImponible")
            linea.Numerico3 = dtr("CuotaIva")
            linea.Numerico4 = dtr("CuotaRecargo")
            linea.Texto34 = DatosEmpresa
            linea.Numerico30 = NumeroDecimales
            listaInformeFinal.Add(linea)
        Loop

        ' These two fields are how the results leave the method. listaResultado holds the document
        ' rows and listaSubInforme holds one row per tax rate, in ascending TipoIva order.
        listaResultado = listaInforme
        listaSubInforme = listaInformeFinal

        ' TieneIRPF is only ever set to True here, whenever a client or albarán code was found. It
        ' is never reset to False in this method.
        If Alfanumerico2 <> 0 Then
            TieneIRPF = True
        End If
    End Sub

End Class
