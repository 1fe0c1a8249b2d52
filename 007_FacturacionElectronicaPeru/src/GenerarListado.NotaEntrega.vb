' Builds the data for a printed listing of one document, identified by NumeroVentaImprimir, as two
' lists of DatosListados: header rows published in listaResultado and detail rows in
' listaSubInforme. CrearListadoNotaEntrega runs three queries on ConexionBD in a fixed order. The
' first yields one header row per record and sums running amounts. The second yields one record
' whose totals, dates and party data are copied onto every header row. The third yields the detail
' lines. esPresupuesto picks the fragments spliced into the query texts, and UsarPrecioPVPsinIVA,
' set before any query runs, changes the amounts, a label and which detail query is used; the
' method also reads shared class state such as the company fields and listing options, and ends by
' calling CerrarBD.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class GenerarListado
    Public Sub CrearListadoNotaEntrega()
        ' FicheroControl is used once, at the end, where an empty value makes Texto1 fall back to
        ' CampoNombre(23460).
        Dim FicheroControl = NombreEmpresa

        Dim MostrarSalto As Boolean = False
        Dim MostrarSaltoObservaciones As Boolean = False


        ' Lista gets one DatosListados per row of the first query; the same objects are then given
        ' labels, overwritten with the second query's data and finally published as
        ' listaResultado.
        Dim Lista As New List(Of DatosListados)

        ' ImporteRetencionIRPF and TotalImporteIrpf are set from the second query; the other three
        ' are summed over the first query's rows and later copied onto every header row.
        Dim ImporteRetencionIRPF As String = ""
        Dim TotalImporteIrpf As Double = 0
        Dim TotalNeto As Double = 0
        Dim ImporteTotal As Double = 0
        Dim ImporteIva As Double = 0

        Dim FechaActual As Date = Date.Now
        Dim CodigoWeb As String = ""

        Dim UsarExtractoIrpf As Boolean = False

        ' e_mail and txtCliente hold CampoNombre values that are spliced repeatedly into the query
        ' texts; esPresupuesto decides which values they get, so every query built below follows
        ' the same choice.
        Dim e_mail As String = CampoNombre(29457)
        Dim ParCliente = CampoNombre(29498)
        Dim txtCliente = ParCliente

        If esPresupuesto = False Then
            e_mail = CampoNombre(8457)
            Dim ParDocumento = CampoNombre(11061)
            txtCliente = ParDocumento
        End If

        ' Read once here; it later decides which of two column sets fills the party fields when no
        ' separate record is found.
        UsarExtractoIrpf = UsarDatosEnvio()

        Dim TipoVenta = CampoNombre(18105)
        ' TipoVenta switches to CampoNombre(18129) only when the upper-cased CIF equals
        ' CampoNombre(18114) exactly.
        If UCase(CIF) = CampoNombre(18114) Then
            TipoVenta = CampoNombre(18129)
        End If

        ' Must be set before the first query is read: it changes the per-row Numerico6, the
        ' adjustment of totals after the second query, the Texto31 label and which detail query
        ' runs.
        UsarPrecioPVPsinIVA = ComprobarPrecioPVPsinIVA(e_mail, NumeroVentaImprimir)


        ' The query text alternates CampoNombre fragments with txtCliente, so the same template
        ' points at whichever value esPresupuesto selected above.
        Dim CadenaSQL As String = CampoNombre(29537) & txtCliente & CampoNombre(18161) & txtCliente & CampoNombre(18200) & txtCliente & CampoNombre(18243) & txtCliente & CampoNombre(18280) & txtCliente & CampoNombre(18329) & txtCliente & CampoNombre(18368) & txtCliente & CampoNombre(18413) & txtCliente & CampoNombre(18579)
        ' The extra fragment sits between the common part and the closing fragments that filter on
        ' NumeroVentaImprimir.
        If esPresupuesto = False Then
            CadenaSQL = CadenaSQL & CampoNombre(18596)
        End If

        CadenaSQL = CadenaSQL & CampoNombre(18854) & txtCliente & CampoNombre(18869) & txtCliente & CampoNombre(18884) & NumeroVentaImprimir

        Dim MiConsultaCabecera As OleDbDataReader = ConexionBD.ConsultaBD(CadenaSQL)


        ' Each record becomes one header row; a query with no records leaves Lista empty, and the
        ' later loops then have nothing to fill.
        While MiConsultaCabecera.Read

            Dim CabeceraLista As New DatosListados
            CabeceraLista.Numerico1 = NumeroVentaImprimir
            CabeceraLista.Texto18 = MiConsultaCabecera.Item(CampoNombre(18999))
            CabeceraLista.Texto19 = MiConsultaCabecera.Item(CampoNombre(11498))

            ' Each flag becomes True on the first row whose CampoNombre(11498) column contains the
            ' searched text and is never reset in the loop; the second check compares the
            ' upper-cased value.
            If MostrarSalto = False Then
                If MiConsultaCabecera.Item(CampoNombre(11498)).ToString.Contains(CampoNombre(21385)) Then
                    MostrarSalto = True
                End If
            End If

            If MostrarSaltoObservaciones = False Then
                If UCase(MiConsultaCabecera.Item(CampoNombre(11498))).ToString.Contains(CampoNombre(29722)) Then
                    MostrarSaltoObservaciones = True
                End If
            End If

            CabeceraLista.Numerico2 = MiConsultaCabecera.Item(CampoNombre(2691))
            CabeceraLista.Numerico3 = MiConsultaCabecera.Item(CampoNombre(11425))
            CabeceraLista.Numerico4 = MiConsultaCabecera.Item(CampoNombre(11479))
            CabeceraLista.Numerico5 = MiConsultaCabecera.Item(CampoNombre(11454))
            CabeceraLista.Numerico6 = MiConsultaCabecera.Item(CampoNombre(11628))

            ' Outside the price-without-tax mode, Numerico6 adds the CampoNombre(8787) column to
            ' the row value, e.g. 100 and 5 give 105; the totals below use the raw value without
            ' this addition.
            If UsarPrecioPVPsinIVA = False Then
                CabeceraLista.Numerico6 = MiConsultaCabecera.Item(CampoNombre(11628)) + MiConsultaCabecera.Item(CampoNombre(8787))
            End If

            CabeceraLista.Texto30 = ""

            ' Texto30 stays empty when esPresupuesto is True. Otherwise each block needs its first
            ' column non-null, and the second block assigns afresh instead of appending, so when
            ' both are present only its text remains.
            If esPresupuesto = False Then
                If IsDBNull(MiConsultaCabecera.Item(CampoNombre(21392))) = False Then
                    CabeceraLista.Texto30 = CampoNombre(21415) & MiConsultaCabecera.Item(CampoNombre(21460))
                    If IsDBNull(MiConsultaCabecera.Item(CampoNombre(21483))) = False Then
                        CabeceraLista.Texto30 = CabeceraLista.Texto30 & CampoNombre(21510) & MiConsultaCabecera.Item(CampoNombre(21537))
                    End If
                End If

                If IsDBNull(MiConsultaCabecera.Item(CampoNombre(21564))) = False Then
                    CabeceraLista.Texto30 = CampoNombre(21595) & MiConsultaCabecera.Item(CampoNombre(21564))
                    If IsDBNull(MiConsultaCabecera.Item(CampoNombre(21638))) = False Then
                        CabeceraLista.Texto30 = CabeceraLista.Texto30 & CampoNombre(21510) & MiConsultaCabecera.Item(CampoNombre(21673))
                    End If
                End If
            End If


            ' A row with 100 in column CampoNombre(11628) and 18 in column CampoNombre(11479) adds
            ' 100 to TotalNeto, 118 to ImporteTotal and 18 to ImporteIva.
            TotalNeto = TotalNeto + MiConsultaCabecera.Item(CampoNombre(11628))
            ImporteTotal = ImporteTotal + (MiConsultaCabecera.Item(CampoNombre(11628)) + MiConsultaCabecera.Item(CampoNombre(11479)))
            ImporteIva = ImporteIva + MiConsultaCabecera.Item(CampoNombre(11479))


            Lista.Add(CabeceraLista)

        End While

        ' The reader is closed before the variable is reused for the second query.
        MiConsultaCabecera.Close()

        ' The labels are set before the header values are copied below, so the price mode (Texto31),
        ' the shipping fields (Texto40 to Texto42) and the customer observations (Texto45) keep their
        ' data over them.
        For Each ElementoLinea In Lista

            ' Every header row gets the same translated labels through traducirTexto.
            ElementoLinea.Texto48 = traducirTexto(ConexionBD, CampoNombre(31254))
            ElementoLinea.Texto51 = traducirTexto(ConexionBD, CampoNombre(31267))
            ElementoLinea.Texto29 = traducirTexto(ConexionBD, CampoNombre(26029))
            ElementoLinea.Texto31 = traducirTexto(ConexionBD, CampoNombre(31290))
            ElementoLinea.Texto52 = traducirTexto(ConexionBD, CampoNombre(31305))
            ElementoLinea.Texto53 = traducirTexto(ConexionBD, CampoNombre(31316))
            ElementoLinea.Texto45 = traducirTexto(ConexionBD, CampoNombre(6744))
            ElementoLinea.Texto44 = traducirTexto(ConexionBD, CampoNombre(31327))
            ElementoLinea.Texto47 = traducirTexto(ConexionBD, CampoNombre(25968))
            ElementoLinea.Texto46 = traducirTexto(ConexionBD, CampoNombre(31350))

            ElementoLinea.Texto37 = traducirTexto(ConexionBD, CampoNombre(25911))
            ElementoLinea.Texto38 = traducirTexto(ConexionBD, CampoNombre(25928))
            ElementoLinea.Texto39 = traducirTexto(ConexionBD, CampoNombre(25949))
            ElementoLinea.Texto40 = traducirTexto(ConexionBD, CampoNombre(31377))
            ElementoLinea.Texto43 = traducirTexto(ConexionBD, CampoNombre(31384))
            ElementoLinea.Texto41 = traducirTexto(ConexionBD, CampoNombre(31395))
            ElementoLinea.Texto42 = traducirTexto(ConexionBD, CampoNombre(31416))

            ElementoLinea.Texto50 = traducirTexto(ConexionBD, CampoNombre(32171))

        Next

        ' The default template lies under Application.StartupPath; a file named by
        ' PlantillaLocalListado in the CampoNombre(23412) folder replaces it only when that file
        ' exists.
        Dim FicheroPlantilla = Application.StartupPath & CampoNombre(29741)
        If IsDBNull(PlantillaLocalListado) = True Or PlantillaLocalListado.Length > 0 Then
            If File.Exists(Application.StartupPath & CampoNombre(23412) & PlantillaLocalListado) Then
                FicheroPlantilla = Application.StartupPath & CampoNombre(23412) & PlantillaLocalListado
            End If
        End If


        ' The second query splices e_mail between fragments; of the two IIf parts, one adds e_mail
        ' and CampoNombre(21975) when esPresupuesto is True and the other adds CampoNombre(22010)
        ' when it is False, and the text ends with the filter on NumeroVentaImprimir.
        CadenaSQL = CampoNombre(18146) & e_mail & CampoNombre(21708) & e_mail & CampoNombre(19078) & e_mail & CampoNombre(21741) & e_mail & CampoNombre(21780) & e_mail & CampoNombre(21809) & e_mail & CampoNombre(21870) & e_mail & CampoNombre(21921) & e_mail & CampoNombre(29778) & IIf(esPresupuesto = True, e_mail & CampoNombre(21975), "") & IIf(esPresupuesto = False, CampoNombre(22010), "") & CampoNombre(22081) & e_mail & CampoNombre(22096) & CampoNombre(22145) & CampoNombre(22194) & CampoNombre(22237) & CampoNombre(22302) & CampoNombre(22355) & CampoNombre(22410) & CampoNombre(22457) & CampoNombre(22508) & CampoNombre(22573) & CampoNombre(41271) & CampoNombre(41336) & CampoNombre(41391) & CampoNombre(29840) & CampoNombre(29903) & CampoNombre(29956) & CampoNombre(30005) & CampoNombre(30068) & CampoNombre(41448) & CampoNombre(41511) & CampoNombre(41564) & CampoNombre(41619) & CampoNombre(41680) & CampoNombre(22638) & CampoNombre(22707) & CampoNombre(22776) & CampoNombre(22845) & CampoNombre(18854) & e_mail & CampoNombre(22904) & e_mail & CampoNombre(22951) & CampoNombre(18869) & e_mail & CampoNombre(19481) & NumeroVentaImprimir

        MiConsultaCabecera = ConexionBD.ConsultaBD(CadenaSQL)


        ' Only the first row of this query is used. If it returns no row, the header rows get no
        ' totals, customer, company or template data, but they still get the translated labels
        ' above.
        If MiConsultaCabecera.Read Then

            ' The CampoNombre(13796) check runs second, so when both columns are non-zero it wins:
            ' values 15 and 7 leave TotalImporteIrpf at 7 with the CampoNombre(23022) text. Null
            ' or zero columns leave the empty text and 0.
            If IsDBNull(MiConsultaCabecera.Item(CampoNombre(23004))) = False Then
                If MiConsultaCabecera.Item(CampoNombre(23004)) <> 0 Then
                    ImporteRetencionIRPF = CampoNombre(23013)
                    TotalImporteIrpf = MiConsultaCabecera.Item(CampoNombre(23004))
                End If
            End If

            If IsDBNull(MiConsultaCabecera.Item(CampoNombre(13796))) = False Then
                If MiConsultaCabecera.Item(CampoNombre(13796)) <> 0 Then
                    ImporteRetencionIRPF = CampoNombre(23022)
                    TotalImporteIrpf = MiConsultaCabecera.Item(CampoNombre(13796))
                End If
            End If

            ' The CampoNombre(8787) value comes off both totals, but only TotalNeto is rounded
            ' away from zero to DecimalCantidadesImpresion places: 250.125 minus 10 with 2 places
            ' gives 240.13, while ImporteTotal keeps full precision.
            If UsarPrecioPVPsinIVA = True Then
                ImporteTotal = ImporteTotal - MiConsultaCabecera.Item(CampoNombre(8787))
                TotalNeto = Math.Round(TotalNeto - MiConsultaCabecera.Item(CampoNombre(8787)), DecimalCantidadesImpresion, MidpointRounding.AwayFromZero)
            End If


            ' Header-level values are repeated on every header row, so each row carries the same
            ' totals, date, party and company data.
            For Each ElementoLinea In Lista


                ElementoLinea.Texto31 = IIf(UsarPrecioPVPsinIVA = True, CampoNombre(483), CampoNombre(10820))
                ElementoLinea.Numerico30 = DecimalCantidadesImpresion
                ElementoLinea.Numerico7 = ImporteTotal
                ElementoLinea.Numerico8 = ImporteIva
                ElementoLinea.Numerico9 = TotalNeto
                ElementoLinea.Numerico10 = MiConsultaCabecera.Item(CampoNombre(8787))
                ElementoLinea.Numerico11 = MiConsultaCabecera.Item(CampoNombre(8776))
                ElementoLinea.Texto21 = ImporteRetencionIRPF
                ElementoLinea.Numerico20 = TotalImporteIrpf
                ElementoLinea.Fecha1 = MiConsultaCabecera.Item(CampoNombre(8717))
                ElementoLinea.Texto20 = Fecha

                ' A CampoNombre(23056) value above 0 fills the party fields; otherwise Texto8 gets
                ' the CampoNombre(23209) text and Texto9 to Texto15 are emptied, while Texto40 to
                ' Texto42 and Texto45 keep their labels.
                If MiConsultaCabecera.Item(CampoNombre(23056)) > 0 Then

                    Dim UsuarioDocumento = ""
                    Dim UsuarioDNI = ""
                    Dim UsuarioDireccion = ""
                    Dim UsuarioPoblacion = ""
                    Dim UsuarioProvincia = ""
                    Dim UsuarioTelefono = ""
                    Dim UsuarioEmail = ""
                    Dim UsuarioPais = ""
                    Dim UsuarioObservacion = ""

                    Dim ExisteUsuario As Boolean = False


                    ' With BuscarPreciosCliente, a separate query keyed by NumeroVentaImprimir
                    ' runs once for each header row, while the second query's reader is still
                    ' open; only its first row is read, and ExisteUsuario records whether one came
                    ' back.
                    If BuscarPreciosCliente = True Then

                        Dim CadenaSQLSelect As String = CampoNombre(30131) & NumeroVentaImprimir & CampoNombre(30517)
                        Dim MiConsultaUsuario = ConexionBD.ConsultaBD(CadenaSQLSelect)


                        If MiConsultaUsuario.Read Then

                            ' A null column becomes an empty string, so none of these fields
                            ' receives DBNull.
                            UsuarioDocumento = IIf(IsDBNull(MiConsultaUsuario.Item(CampoNombre(10526))), "", MiConsultaUsuario.Item(CampoNombre(10526)))
                            UsuarioDNI = IIf(IsDBNull(MiConsultaUsuario.Item(CampoNombre(30542))), "", MiConsultaUsuario.Item(CampoNombre(30542)))
                            UsuarioDireccion = IIf(IsDBNull(MiConsultaUsuario.Item(CampoNombre(30571))), "", MiConsultaUsuario.Item(CampoNombre(30571)))
                            UsuarioPoblacion = IIf(IsDBNull(MiConsultaUsuario.Item(CampoNombre(30600))), "", MiConsultaUsuario.Item(CampoNombre(30600)))
                            UsuarioProvincia = IIf(IsDBNull(MiConsultaUsuario.Item(CampoNombre(15352))), "", MiConsultaUsuario.Item(CampoNombre(15352)))

                            UsuarioTelefono = IIf(IsDBNull(MiConsultaUsuario.Item(CampoNombre(10670))), "", MiConsultaUsuario.Item(CampoNombre(10670)))
                            UsuarioEmail = IIf(IsDBNull(MiConsultaUsuario.Item(CampoNombre(30629))), "", MiConsultaUsuario.Item(CampoNombre(30629)))
                            UsuarioPais = IIf(IsDBNull(MiConsultaUsuario.Item(CampoNombre(23106))), "", MiConsultaUsuario.Item(CampoNombre(23106)))
                            UsuarioObservacion = IIf(IsDBNull(MiConsultaUsuario.Item(CampoNombre(23198))), "", MiConsultaUsuario.Item(CampoNombre(23198)))
                            ExisteUsuario = True

                        End If


                        MiConsultaUsuario.Close()

                    End If

                    ' A record from the separate query supplies Texto8 to Texto15 and Texto45;
                    ' Texto40 to Texto42 keep their translated labels in this case.
                    If ExisteUsuario = True Then

                        ElementoLinea.Texto8 = UsuarioDocumento
                        ElementoLinea.Texto9 = UsuarioProvincia
                        ElementoLinea.Texto10 = UsuarioDNI
                        ElementoLinea.Texto11 = UsuarioTelefono
                        ElementoLinea.Texto12 = UsuarioPais
                        ElementoLinea.Texto13 = UsuarioEmail
                        ElementoLinea.Texto14 = UsuarioDireccion
                        ElementoLinea.Texto15 = UsuarioPoblacion
                        ElementoLinea.Texto45 = UsuarioObservacion


                    Else

                        ' Texto8, Texto9 and Texto11 come from the same columns either way; the
                        ' remaining fields come from the set chosen by UsarExtractoIrpf.
                        ElementoLinea.Texto8 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(10526))), "", MiConsultaCabecera.Item(CampoNombre(10526)))
                        ElementoLinea.Texto9 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(15352))), "", MiConsultaCabecera.Item(CampoNombre(15352)))
                        ElementoLinea.Texto11 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(10670))), "", MiConsultaCabecera.Item(CampoNombre(10670)))


                        If UsarExtractoIrpf = True Then

                            ElementoLinea.Texto10 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(30644))), "", MiConsultaCabecera.Item(CampoNombre(30644)))
                            ElementoLinea.Texto12 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(30671))), "", MiConsultaCabecera.Item(CampoNombre(30671)))
                            ElementoLinea.Texto13 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(30688))), "", MiConsultaCabecera.Item(CampoNombre(30688)))
                            ElementoLinea.Texto14 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(30701))), "", MiConsultaCabecera.Item(CampoNombre(30701)))
                            ElementoLinea.Texto15 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(30728))), "", MiConsultaCabecera.Item(CampoNombre(30728)))


                            ' Texto40 stays empty unless both columns are non-null, and then holds
                            ' the second one.
                            ElementoLinea.Texto40 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(41739))) OrElse IsDBNull(MiConsultaCabecera.Item(CampoNombre(41766))), "", MiConsultaCabecera.Item(CampoNombre(41766)))
                            ElementoLinea.Texto41 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(41793))), "", MiConsultaCabecera.Item(CampoNombre(41793)))
                            ElementoLinea.Texto42 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(41810))), "", MiConsultaCabecera.Item(CampoNombre(41810)))

                            Dim txtNombreCliente As String = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(41831))), "", MiConsultaCabecera.Item(CampoNombre(41831)))
                            Dim txtTelefonoCliente As String = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(41856))), "", MiConsultaCabecera.Item(CampoNombre(41856)))

                            ' Non-empty values override the Texto8 and Texto11 just set above;
                            ' empty values leave them.
                            If txtNombreCliente.Length > 0 Then ElementoLinea.Texto8 = txtNombreCliente
                            If txtTelefonoCliente.Length > 0 Then ElementoLinea.Texto11 = txtTelefonoCliente
                        Else

                            ElementoLinea.Texto10 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(23077))), "", MiConsultaCabecera.Item(CampoNombre(23077)))

                            ElementoLinea.Texto12 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(23106))), "", MiConsultaCabecera.Item(CampoNombre(23106)))
                            ElementoLinea.Texto13 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(23125))), "", MiConsultaCabecera.Item(CampoNombre(23125)))
                            ElementoLinea.Texto14 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(23140))), "", MiConsultaCabecera.Item(CampoNombre(23140)))
                            ElementoLinea.Texto15 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(23169))), "", MiConsultaCabecera.Item(CampoNombre(23169)))


                            ElementoLinea.Texto40 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(41881))) OrElse IsDBNull(MiConsultaCabecera.Item(CampoNombre(41910))), "", MiConsultaCabecera.Item(CampoNombre(41910)))
                            ElementoLinea.Texto41 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(41939))), "", MiConsultaCabecera.Item(CampoNombre(41939)))
                            ElementoLinea.Texto42 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(41958))), "", MiConsultaCabecera.Item(CampoNombre(41958)))

                        End If

                        ' Both column sets take Texto45 from the same column, replacing its
                        ' translated label.
                        ElementoLinea.Texto45 = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(23198))), "", MiConsultaCabecera.Item(CampoNombre(23198)))

                    End If
                Else
                    ElementoLinea.Texto8 = CampoNombre(23209)
                    ElementoLinea.Texto9 = ""
                    ElementoLinea.Texto10 = ""
                    ElementoLinea.Texto11 = ""
                    ElementoLinea.Texto12 = ""
                    ElementoLinea.Texto13 = ""
                    ElementoLinea.Texto14 = ""
                    ElementoLinea.Texto15 = ""

                End If


                ElementoLinea.Texto16 = CampoNombre(41981)

                ' Empty company fields fall back to fixed CampoNombre texts, except Movil, CIF,
                ' Provincia and OtrosDatosEmpresa, which fall back to an empty string.
                ElementoLinea.Texto1 = IIf(FicheroControl.Length = 0, CampoNombre(23460), FicheroControl)
                ElementoLinea.Texto2 = IIf(Email.Length = 0, CampoNombre(23501), Email)
                ElementoLinea.Texto7 = IIf(WebEmpresa.Length = 0, CampoNombre(27595), WebEmpresa)
                ElementoLinea.Texto3 = IIf(Direccion.Length = 0, CampoNombre(30778), Direccion)
                ElementoLinea.Texto6 = IIf(Telefono.Length = 0, CampoNombre(23548), Telefono)
                ElementoLinea.Texto4 = IIf(Movil.Length = 0, "", Movil)
                ElementoLinea.Texto5 = IIf(Poblacion.Length = 0, CampoNombre(23590), Poblacion)
                ElementoLinea.Texto25 = IIf(CIF.Length = 0, "", CIF)
                ElementoLinea.Texto26 = IIf(Provincia.Length = 0, "", Provincia)
                ElementoLinea.Texto27 = IIf(OtrosDatosEmpresa.Length = 0, "", OtrosDatosEmpresa)

                ElementoLinea.Texto34 = CodigoInterno
                ElementoLinea.Texto35 = FicheroPlantilla
                ElementoLinea.Texto36 = TipoVenta

                ' Texto17 starts with the year of the CampoNombre(8717) date plus a separator only
                ' when ImprimirNumeroPedido is True; when esPresupuesto is True it keeps just
                ' that.
                ElementoLinea.Texto17 = IIf(ImprimirNumeroPedido = True, Year(MiConsultaCabecera.Item(CampoNombre(8717))) & CampoNombre(3809), "")
                If esPresupuesto = False Then
                    ElementoLinea.Texto17 = ElementoLinea.Texto17 & SerieDocumento
                    If ElementoLinea.Texto17.Length > 0 Then
                        ElementoLinea.Texto17 = ElementoLinea.Texto17 & CampoNombre(3809)
                        ' Str gives a positive number a leading space, so 123 has length 4 and the
                        ' loop runs i = 0 to 4, appending CampoNombre(11058) five times; numbers
                        ' of eight or more digits add nothing.
                        For i = 0 To 8 - Str(NumeroVentaImprimir).Length
                            ElementoLinea.Texto17 = ElementoLinea.Texto17 & CampoNombre(11058)
                        Next
                    End If
                End If


                ' Texto22 starts as NumeroListadoSerie; when esPresupuesto is True and
                ' CampoNombre(30825) is non-null, that value is appended further down.
                ElementoLinea.Texto22 = NumeroListadoSerie


                ElementoLinea.Texto28 = ComercialFactura
                ElementoLinea.Numerico29 = FechaComparacionSerieListadoCorrecta
                ElementoLinea.Numerico28 = SerieListadoCorrecta

                If IsDBNull(MiConsultaCabecera.Item(CampoNombre(23625))) = False Then
                    If MiConsultaCabecera.Item(CampoNombre(23625)) = -1 Then
                        CodigoWeb = CampoNombre(23650)
                    End If
                End If


                If esPresupuesto = False Then
                    Dim VendedorTexto As String = CampoNombre(23665)
                    Dim txtVendedor = IIf(IsDBNull(MiConsultaCabecera.Item(CampoNombre(23674))), "", MiConsultaCabecera.Item(CampoNombre(23674)))
                    VendedorTexto = VendedorTexto & txtVendedor

                    If IsDBNull(MiConsultaCabecera.Item(CampoNombre(23707))) = False Then
                        VendedorTexto = VendedorTexto & CampoNombre(23740)
                        VendedorTexto = VendedorTexto & MiConsultaCabecera.Item(CampoNombre(23707))
                    End If

                    If IsDBNull(MiConsultaCabecera.Item(CampoNombre(23745))) = False Then
                        VendedorTexto = VendedorTexto & CampoNombre(23740)
                        VendedorTexto = VendedorTexto & MiConsultaCabecera.Item(CampoNombre(23745))
                    End If


                    VendedorTexto = VendedorTexto & CampoNombre(23778)

                    If IsDBNull(MiConsultaCabecera.Item(CampoNombre(23829))) Then
                        VendedorTexto = VendedorTexto & MiConsultaCabecera.Item(CampoNombre(8717))
                    Else
                        VendedorTexto = VendedorTexto & MiConsultaCabecera.Item(CampoNombre(23829))
                    End If

                End If

                If esPresupuesto = True Then
                    If IsDBNull(MiConsultaCabecera.Item(CampoNombre(30825))) = False Then
                        ElementoLinea.Texto22 = ElementoLinea.Texto22 & CampoNombre(30854) & MiConsultaCabecera.Item(CampoNombre(30825))
                    End If
                End If

                ' Memo1 is set only when ObservacionesListado is non-empty; otherwise it keeps the
                ' value it had on the new object.
                If ObservacionesListado.Length > 0 Then ElementoLinea.Memo1 = ObservacionesListado

            Next

        End If

        ' Lineas holds the detail rows that become listaSubInforme.
        Dim Lineas As New List(Of DatosListados)


        ' The price mode picks one of two query openings; both then filter on txtCliente and
        ' NumeroVentaImprimir and end with the same CampoNombre(24441) fragment.
        If UsarPrecioPVPsinIVA = False Then
            CadenaSQL = CampoNombre(23862) & txtCliente & CampoNombre(24130) & NumeroVentaImprimir
        Else
            CadenaSQL = CampoNombre(24173) & txtCliente & CampoNombre(24130) & NumeroVentaImprimir
        End If

        CadenaSQL = CadenaSQL & CampoNombre(24441)

        ' This closes the second query's reader, which stays open through the loop above,
        ' including when it returned no row.
        MiConsultaCabecera.Close()
        MiConsultaCabecera = ConexionBD.ConsultaBD(CadenaSQL)

        ' Each detail row carries four numeric columns plus CodigoInterno and the print decimal
        ' places; no totals are computed for the lines.
        While MiConsultaCabecera.Read

            Dim ElementoDetalleListado As New DatosListados

            ElementoDetalleListado.Numerico1 = MiConsultaCabecera.Item(CampoNombre(24488))
            ElementoDetalleListado.Numerico2 = MiConsultaCabecera.Item(CampoNombre(12294))
            ElementoDetalleListado.Numerico3 = MiConsultaCabecera.Item(CampoNombre(24503))
            ElementoDetalleListado.Numerico4 = MiConsultaCabecera.Item(CampoNombre(24520))

            ElementoDetalleListado.Texto34 = CodigoInterno
            ElementoDetalleListado.Numerico30 = DecimalCantidadesImpresion


            Lineas.Add(ElementoDetalleListado)

        End While

        ' Called only after the last reader has been read.
        CerrarBD()

        Dim Imprimir As Boolean = False

        ' Results are handed over through class members instead of a return value.
        listaResultado = Lista
        listaSubInforme = Lineas

        ' This method only ever sets TieneIRPF to True and never to False.
        If TotalImporteIrpf <> 0 Then TieneIRPF = True

    End Sub

End Class
