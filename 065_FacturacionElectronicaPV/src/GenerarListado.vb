' Builds the report rows for the work-order printout of one sale or quote, identified by
' NumeroVentaImprimir, and stores them in listaResultado and listaSubInforme. It first reads the
' line rows into DatosListados objects while keeping three running totals. It then fills the same
' label fields on every row and reads one header row whose totals, header fields, shop data and
' numbering it copies onto each line. A further query fills the subreport rows. For non-quotes, a
' payment check can append payment entries to the shared listaObservaciones. Throughout,
' esPresupuesto, muestraPackCliente and idLineaImprimir choose tables, queries and amounts, and
' shared class fields supply shop data.
Option Explicit On
Imports ComunicacionProsegur
Imports System.Drawing.Text
Imports System.IO
Imports System.Drawing.Printing
Imports System.ServiceModel
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports ThoughtWorks.QRCode.Codec
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Web
Imports System.Security.Cryptography.X509Certificates
Imports ComprobacionQR.ComprobacionQR
Imports System.ServiceModel.Syndication

Partial Public Class GenerarListado
    Public Sub CrearListadoOrdenTrabajo()

        ' Set before any query and never cleared by this method, so the shared flag stays True for
        ' the rest of the class after this call.
        esOrdenTrabajo = True

        Dim textoCondiciones As String = tcyc
        Dim encontrado As Boolean = False
        Dim listaDatos As New List(Of DatosListados)
        Dim matricula As String = ""
        Dim suma As Double = 0.0
        Dim iva As Double = 0.0
        Dim combustible As Double = 0.0
        Dim ivaCombustible As Double = 0.0
        Dim fechaVenta As Date = Date.Now
        Dim serieFacturacion As String = ""
        Dim serieFacturacionPrincipal As String = ""
        ' tabla feeds the single-row header query and tablaPresupuestos feeds the line and
        ' subreport queries. The defaults apply to quotes, and both names are swapped when
        ' esPresupuesto is False.
        Dim tabla As String = Cadenas.Obtener(22550)
        Dim tablaPresupuestos As String = Cadenas.Obtener(22593)
        If esPresupuesto = False Then
            tabla = Cadenas.Obtener(10649)
            tablaPresupuestos = Cadenas.Obtener(13545)
        End If
        Dim mostrarDatosVehiculo As String = Cadenas.Obtener(21080)
        ' UCase makes the match ignore the casing of tipoCobroFacturacion. The chosen value
        ' reaches every row as Texto36.
        If UCase(tipoCobroFacturacion) = Cadenas.Obtener(21089) Then
            mostrarDatosVehiculo = Cadenas.Obtener(21104)
        End If

        ' muestraPackCliente decides how the amount in column 10979 is handled. When False it is
        ' added into each line's Numerico6. When True it is subtracted from the totals after the
        ' header row is read. It also picks the subreport query and Texto31.
        muestraPackCliente = mostrarPackAlbaran(tabla, NumeroVentaImprimir)
        ' The table name is spliced in between fixed fragments, so the query text changes with
        ' esPresupuesto.
        Dim consultaSQL As String = Cadenas.Obtener(21121) & tablaPresupuestos & Cadenas.Obtener(21136) & tablaPresupuestos & Cadenas.Obtener(21175) & tablaPresupuestos & Cadenas.Obtener(21218) & tablaPresupuestos & Cadenas.Obtener(21255) & tablaPresupuestos & Cadenas.Obtener(21304) & tablaPresupuestos & Cadenas.Obtener(21343) & tablaPresupuestos & Cadenas.Obtener(24283) & tablaPresupuestos & Cadenas.Obtener(21388) & tablaPresupuestos & Cadenas.Obtener(21425) & tablaPresupuestos & Cadenas.Obtener(21554)

        If esPresupuesto = False Then
            consultaSQL = consultaSQL & Cadenas.Obtener(21571)
        End If

        consultaSQL = consultaSQL & Cadenas.Obtener(21829) & tablaPresupuestos & Cadenas.Obtener(21844) & tablaPresupuestos & Cadenas.Obtener(21859) & NumeroVentaImprimir
        ' A positive idLineaImprimir narrows the result to that one line. A value of zero or below
        ' leaves every line of the sale in the listing.
        If idLineaImprimir > 0 Then
            consultaSQL = consultaSQL & Cadenas.Obtener(21886) & tablaPresupuestos & Cadenas.Obtener(24320) & idLineaImprimir
        End If

        Dim consultaDatos As DataTableReader = conn.ConsultaBD_DataTableReader(consultaSQL)

        ' Each row read becomes one report line, tagged with the sale number in Numerico1.
        While consultaDatos.Read
            Dim datoLinea As New DatosListados
            datoLinea.Numerico1 = NumeroVentaImprimir
            datoLinea.Texto18 = consultaDatos(Cadenas.Obtener(21974))
            datoLinea.Texto19 = consultaDatos(Cadenas.Obtener(14100))

            datoLinea.Texto40 = obtenerNombreSeccion(consultaDatos(Cadenas.Obtener(14123)), consultaDatos(Cadenas.Obtener(24343)))
            If encontrado = False Then
                If consultaDatos(Cadenas.Obtener(14100)).ToString.Contains(Cadenas.Obtener(24360)) Then encontrado = True
            End If
            datoLinea.Numerico2 = consultaDatos(Cadenas.Obtener(3664))
            datoLinea.Numerico3 = consultaDatos(Cadenas.Obtener(14027))
            datoLinea.Numerico4 = consultaDatos(Cadenas.Obtener(14081))
            datoLinea.Numerico5 = consultaDatos(Cadenas.Obtener(14056))
            datoLinea.Numerico6 = consultaDatos(Cadenas.Obtener(14230))

            ' Without the pack, Numerico6 carries both amounts. For example, 10 in column 14230
            ' plus 2 in column 10979 gives 12. The totals below still use the raw column values.
            If muestraPackCliente = False Then
                datoLinea.Numerico6 = consultaDatos(Cadenas.Obtener(14230)) + consultaDatos(Cadenas.Obtener(10979))
            End If

            datoLinea.Texto30 = ""
            ' Only non-quotes get Texto30. If both blocks have data, the second block overwrites
            ' the first, because it assigns instead of appending. Each suffix is added only when
            ' its own column is not DBNull.
            If esPresupuesto = False Then
                If IsDBNull(consultaDatos(Cadenas.Obtener(24367))) = False Then
                    datoLinea.Texto30 = Cadenas.Obtener(24390) & consultaDatos(Cadenas.Obtener(24435))
                    If IsDBNull(consultaDatos(Cadenas.Obtener(24458))) = False Then datoLinea.Texto30 = datoLinea.Texto30 & Cadenas.Obtener(24485) & consultaDatos(Cadenas.Obtener(24512))
                End If
                If IsDBNull(consultaDatos(Cadenas.Obtener(24539))) = False Then
                    datoLinea.Texto30 = Cadenas.Obtener(24570) & consultaDatos(Cadenas.Obtener(24539))
                    If IsDBNull(consultaDatos(Cadenas.Obtener(24613))) = False Then datoLinea.Texto30 = datoLinea.Texto30 & Cadenas.Obtener(24485) & consultaDatos(Cadenas.Obtener(24648))
                End If
            End If

            ' The totals run over the raw columns. For rows (100, 21) and (50, 10.5) in columns
            ' 14230 and 14081, iva becomes 150, combustible 181.5 and ivaCombustible 31.5.
            iva = iva + consultaDatos(Cadenas.Obtener(14230))
            combustible = combustible + (consultaDatos(Cadenas.Obtener(14230)) + consultaDatos(Cadenas.Obtener(14081)))
            ivaCombustible = ivaCombustible + consultaDatos(Cadenas.Obtener(14081))

            listaDatos.Add(datoLinea)
        End While
        ' The reader is closed before the variable is reused for the header query.
        consultaDatos.Close()

        ' These label lookups run before the header row is read, so the customer title, plate,
        ' device name, address, CIF, vehicle flag and customer field copied there (Texto20 to
        ' Texto22, Texto32 to Texto34, Texto36, Texto45) keep their data over the labels.
        For Each elemento As DatosListados In listaDatos
            elemento.Texto20 = traducirTexto(conn, Cadenas.Obtener(28708))
            elemento.Texto21 = traducirTexto(conn, Cadenas.Obtener(28747))
            elemento.Texto22 = traducirTexto(conn, Cadenas.Obtener(28776))
            elemento.Texto23 = traducirTexto(conn, Cadenas.Obtener(28789))
            elemento.Texto24 = traducirTexto(conn, Cadenas.Obtener(28802))
            elemento.Texto28 = traducirTexto(conn, Cadenas.Obtener(28817))
            elemento.Texto29 = traducirTexto(conn, Cadenas.Obtener(28830))
            elemento.Texto44 = traducirTexto(conn, Cadenas.Obtener(28855))
            elemento.Texto32 = traducirTexto(conn, Cadenas.Obtener(28880))
            elemento.Texto33 = traducirTexto(conn, Cadenas.Obtener(28897))
            elemento.Texto34 = traducirTexto(conn, Cadenas.Obtener(28918))
            elemento.Texto45 = traducirTexto(conn, Cadenas.Obtener(28937))
            elemento.Texto36 = traducirTexto(conn, Cadenas.Obtener(28948))
            elemento.Texto37 = traducirTexto(conn, Cadenas.Obtener(12834))
            elemento.Texto38 = traducirTexto(conn, Cadenas.Obtener(28983))
            elemento.Texto39 = traducirTexto(conn, Cadenas.Obtener(12733))
            elemento.Texto41 = traducirTexto(conn, Cadenas.Obtener(28998))
            elemento.Texto42 = traducirTexto(conn, Cadenas.Obtener(29009))
            elemento.Texto43 = traducirTexto(conn, Cadenas.Obtener(29026))
        Next

        ' A single header row is fetched for the sale. Quotes add a table-qualified fragment and
        ' non-quotes add a different fixed fragment at the same position.
        consultaSQL = Cadenas.Obtener(21121) & tabla & Cadenas.Obtener(24683) & tabla & Cadenas.Obtener(22053) & tabla & Cadenas.Obtener(24716) & tabla & Cadenas.Obtener(24755) & tabla & Cadenas.Obtener(24784) & tabla & Cadenas.Obtener(24845) & tabla & Cadenas.Obtener(24896) & tabla & Cadenas.Obtener(21388) & tabla & Cadenas.Obtener(24927) & IIf(esPresupuesto = True, tabla & Cadenas.Obtener(24950), "") & IIf(esPresupuesto = False, Cadenas.Obtener(24985), "") & Cadenas.Obtener(25056) & tabla & Cadenas.Obtener(25071) & Cadenas.Obtener(25120) & Cadenas.Obtener(25169) & Cadenas.Obtener(25212) & Cadenas.Obtener(25277) & Cadenas.Obtener(25330) & Cadenas.Obtener(25385) & Cadenas.Obtener(25432) & Cadenas.Obtener(25483) & Cadenas.Obtener(25548) & Cadenas.Obtener(25613) & Cadenas.Obtener(25682) & Cadenas.Obtener(25751) & Cadenas.Obtener(25820) & Cadenas.Obtener(21829) & tabla & Cadenas.Obtener(25879) & tabla & Cadenas.Obtener(25926) & Cadenas.Obtener(21844) & tabla & Cadenas.Obtener(22456) & NumeroVentaImprimir
        consultaDatos = conn.ConsultaBD_DataTableReader(consultaSQL)
        ' With no header row, the lines keep only their translated labels and line values, and no
        ' totals are copied onto them.
        If consultaDatos.Read Then
            ' The two checks run in order. If both columns are non-null and nonzero, the second
            ' one wins both matricula and suma. If neither qualifies, matricula stays "" and suma
            ' stays 0.
            If IsDBNull(consultaDatos(Cadenas.Obtener(16467))) = False Then If consultaDatos(Cadenas.Obtener(16467)) <> 0 Then matricula = Cadenas.Obtener(25979) : suma = consultaDatos(Cadenas.Obtener(16467))
            If IsDBNull(consultaDatos(Cadenas.Obtener(16436))) = False Then If consultaDatos(Cadenas.Obtener(16436)) <> 0 Then matricula = Cadenas.Obtener(25988) : suma = consultaDatos(Cadenas.Obtener(16436))
            If muestraPackCliente = True Then
                ' combustible is reduced without rounding, but iva is rounded to numeroDecimales
                ' away from zero. With 2 decimals, 12.345 becomes 12.35.
                combustible = combustible - consultaDatos(Cadenas.Obtener(10979))
                iva = Math.Round(iva - consultaDatos(Cadenas.Obtener(10979)), numeroDecimales, MidpointRounding.AwayFromZero)
            End If

            ' Every line receives the same header values, so the totals repeat identically on each
            ' row.
            For Each dato As DatosListados In listaDatos
                dato.Texto31 = IIf(muestraPackCliente = True, Cadenas.Obtener(468), Cadenas.Obtener(13294))
                dato.Numerico30 = numeroDecimales
                dato.Numerico7 = combustible
                dato.Numerico8 = ivaCombustible
                dato.Numerico9 = iva
                dato.Numerico10 = consultaDatos(Cadenas.Obtener(10979))
                dato.Numerico11 = consultaDatos(Cadenas.Obtener(10968))
                dato.Texto21 = matricula
                dato.Numerico20 = suma
                dato.Fecha1 = consultaDatos(Cadenas.Obtener(10909))
                dato.Texto20 = tituloNombreCliente
                ' When column 26022 is not positive, Texto8 gets a fixed text and Texto9 to
                ' Texto15 are blanked. Texto45 is not touched in that branch, so it keeps the
                ' translated label set earlier.
                If consultaDatos(Cadenas.Obtener(26022)) > 0 Then
                    dato.Texto8 = IIf(IsDBNull(consultaDatos(Cadenas.Obtener(12995))), "", consultaDatos(Cadenas.Obtener(12995)))
                    dato.Texto9 = IIf(IsDBNull(consultaDatos(Cadenas.Obtener(13381))), "", consultaDatos(Cadenas.Obtener(13381)))
                    dato.Texto10 = IIf(IsDBNull(consultaDatos(Cadenas.Obtener(26043))), "", consultaDatos(Cadenas.Obtener(26043)))
                    dato.Texto11 = IIf(IsDBNull(consultaDatos(Cadenas.Obtener(13139))), "", consultaDatos(Cadenas.Obtener(13139)))
                    dato.Texto12 = IIf(IsDBNull(consultaDatos(Cadenas.Obtener(26072))), "", consultaDatos(Cadenas.Obtener(26072)))
                    dato.Texto13 = IIf(IsDBNull(consultaDatos(Cadenas.Obtener(26091))), "", consultaDatos(Cadenas.Obtener(26091)))
                    dato.Texto14 = IIf(IsDBNull(consultaDatos(Cadenas.Obtener(26106))), "", consultaDatos(Cadenas.Obtener(26106)))
                    dato.Texto15 = IIf(IsDBNull(consultaDatos(Cadenas.Obtener(26135))), "", consultaDatos(Cadenas.Obtener(26135)))
                    dato.Texto45 = IIf(IsDBNull(consultaDatos(Cadenas.Obtener(26164))), "", consultaDatos(Cadenas.Obtener(26164)))
                Else
                    dato.Texto8 = Cadenas.Obtener(26175)
                    dato.Texto9 = ""
                    dato.Texto10 = ""
                    dato.Texto11 = ""
                    dato.Texto12 = ""
                    dato.Texto13 = ""
                    dato.Texto14 = ""
                    dato.Texto15 = ""
                End If
                ' The block runs only when column 26208 is not null and column 26225 is positive.
                ' CargarDatosVehiculo runs again for each line before the shared shop fields below
                ' are copied.
                If IsDBNull(consultaDatos(Cadenas.Obtener(26208))) = False Then
                    If consultaDatos(Cadenas.Obtener(26225)) > 0 Then
                        CargarDatosVehiculo(consultaDatos(Cadenas.Obtener(26225)))

                        Dim logoCliente As String = Application.StartupPath & Cadenas.Obtener(26242)
                        dato.Texto2 = IIf(observacionesClientePie.Length = 0, Cadenas.Obtener(26281), observacionesClientePie)
                        dato.Texto7 = IIf(Direccion2.Length = 0, "", Direccion2)
                        dato.Texto3 = IIf(daliasLocal.Length = 0, Cadenas.Obtener(26318), daliasLocal)
                        dato.Texto4 = IIf(horarioLocal.Length = 0, Cadenas.Obtener(26347), horarioLocal)
                        dato.Texto25 = IIf(webLocal.Length = 0, "", webLocal)
                        dato.Texto5 = IIf(emailLocal.Length = 0, "", emailLocal)
                        dato.Texto27 = IIf(formaPago.Length = 0, "", formaPago)

                        ' Texto35 is set only when logo is non-empty and the file exists under the
                        ' startup path. Otherwise the row keeps no logo path.
                        If logo.Length > 0 Then
                            If IO.File.Exists(Application.StartupPath & Cadenas.Obtener(26378) & logo) Then
                                logoCliente = Application.StartupPath & Cadenas.Obtener(26378) & logo
                                dato.Texto35 = logoCliente
                            End If
                        End If
                    End If
                End If

                dato.Texto16 = Cadenas.Obtener(26393)
                dato.Texto1 = IIf(textoCondiciones.Length = 0, Cadenas.Obtener(26426), textoCondiciones)
                dato.Texto32 = IIf(dirLocal.Length = 0, Cadenas.Obtener(26467), dirLocal)
                ' Town, postcode and province are joined with the same separator. Empty town or
                ' postcode fall back to fixed texts, and an empty province leaves the trailing
                ' part blank.
                dato.Texto33 = IIf(POBLOCAL.Length = 0, Cadenas.Obtener(26514), POBLOCAL) & Cadenas.Obtener(26549) & IIf(CPLOCAL.Length = 0, Cadenas.Obtener(26556), CPLOCAL) & Cadenas.Obtener(26549) & IIf(PROLOCAL.Length = 0, "", PROLOCAL)
                dato.Texto34 = cifLocal
                dato.Texto36 = mostrarDatosVehiculo
                ' The year prefix comes from the same date column as Fecha1 and appears only when
                ' muestraAnyoFechaAlbaran is set.
                dato.Texto17 = IIf(muestraAnyoFechaAlbaran = True, Year(consultaDatos(Cadenas.Obtener(10909))) & Cadenas.Obtener(12366), "")
                If esPresupuesto = False Then
                    dato.Texto17 = dato.Texto17 & serieAlbaran
                    ' Padding is added only when a year prefix or serieAlbaran produced text. With
                    ' neither, Texto17 stays "".
                    If dato.Texto17.Length > 0 Then
                        dato.Texto17 = dato.Texto17 & Cadenas.Obtener(12366)
                        ' Str gives a positive number a leading space. For sale 123, Str is " 123"
                        ' with length 4, so i runs from 0 to 4 and the fragment is appended five
                        ' times. For 1234567 (length 8) it is appended once. For nine or more
                        ' digits the loop does not run.
                        For i As Integer = 0 To 8 - Str(NumeroVentaImprimir).Length
                            dato.Texto17 = dato.Texto17 & Cadenas.Obtener(26591)
                        Next
                    End If
                End If
                dato.Texto22 = nombreEquipo
                ' serieFacturacion changes only when the column holds exactly -1. Otherwise it
                ' stays "".
                If IsDBNull(consultaDatos(Cadenas.Obtener(26594))) = False Then If consultaDatos(Cadenas.Obtener(26594)) = -1 Then serieFacturacion = Cadenas.Obtener(26619)
                If esPresupuesto = False Then
                    ' The text is rebuilt from scratch on each pass, so every line yields the same
                    ' value. When column 26798 is null, the date from column 10909 is used in its
                    ' place.
                    serieFacturacionPrincipal = Cadenas.Obtener(26634) & IIf(IsDBNull(consultaDatos(Cadenas.Obtener(26643))) = True, "", consultaDatos(Cadenas.Obtener(26643)))
                    serieFacturacionPrincipal = serieFacturacionPrincipal & IIf(IsDBNull(consultaDatos(Cadenas.Obtener(26676))) = True, "", Cadenas.Obtener(26709) & consultaDatos(Cadenas.Obtener(26676)))
                    serieFacturacionPrincipal = serieFacturacionPrincipal & IIf(IsDBNull(consultaDatos(Cadenas.Obtener(26714))) = True, "", Cadenas.Obtener(26709) & consultaDatos(Cadenas.Obtener(26714)))
                    serieFacturacionPrincipal = serieFacturacionPrincipal & Cadenas.Obtener(26747)
                    serieFacturacionPrincipal = serieFacturacionPrincipal & IIf(IsDBNull(consultaDatos(Cadenas.Obtener(26798))) = True, consultaDatos(Cadenas.Obtener(10909)), consultaDatos(Cadenas.Obtener(26798)))
                End If
            Next
        End If

        ' listado para subinforme de albarán
        Dim listaSubInformeLocal As New List(Of DatosListados)
        ' The two subreport queries differ only in their leading fragment. Both are filtered by
        ' the same sale number and end with the same suffix.
        If muestraPackCliente = False Then
            consultaSQL = Cadenas.Obtener(26831) & tablaPresupuestos & Cadenas.Obtener(27099) & NumeroVentaImprimir
        Else
            consultaSQL = Cadenas.Obtener(27142) & tablaPresupuestos & Cadenas.Obtener(27099) & NumeroVentaImprimir
        End If
        consultaSQL = consultaSQL & Cadenas.Obtener(27410)

        consultaDatos = conn.ConsultaBD_DataTableReader(consultaSQL)
        While consultaDatos.Read
            Dim datoLocal As New DatosListados
            ' Each subreport row carries four numeric columns plus the shop CIF and the decimal
            ' count used for formatting.
            datoLocal.Numerico1 = consultaDatos(Cadenas.Obtener(27457))
            datoLocal.Numerico2 = consultaDatos(Cadenas.Obtener(14896))
            datoLocal.Numerico3 = consultaDatos(Cadenas.Obtener(27472))
            datoLocal.Numerico4 = consultaDatos(Cadenas.Obtener(27489))
            datoLocal.Texto34 = cifLocal
            datoLocal.Numerico30 = numeroDecimales
            listaSubInformeLocal.Add(datoLocal)
        End While
        diasPlazoFactura()

        Dim muestraSubInforme As Boolean = False
        If esPresupuesto = False Then
            ' Taken from the first line, or 0 when the line query returned no row.
            Dim importePendiente As Double = If(listaDatos.Count > 0, listaDatos(0).Numerico11, 0.0)
            Dim muestraCupon As Boolean = False
            ' When this query returns no row, both muestraCupon and muestraSubInforme stay False.
            consultaSQL = Cadenas.Obtener(27504) & NumeroVentaImprimir
            consultaDatos = conn.ConsultaBD_DataTableReader(consultaSQL)
            If consultaDatos.Read Then
                ' A zero in column 27732 sends the code on to look up payments. Any other value
                ' marks the subreport as shown with no payment lookup.
                If consultaDatos(Cadenas.Obtener(27732)) = 0 Then muestraCupon = True Else muestraSubInforme = True
            End If
            If muestraCupon = True Then
                Dim funcAux As Boolean = True
                ' Inside this branch tabla was set from string 10649, so funcAux ends False. It is
                ' concatenated into the SQL as its string form.
                If tabla = Cadenas.Obtener(10649) Then funcAux = False Else funcAux = True

                consultaSQL = Cadenas.Obtener(27749) & NumeroVentaImprimir & Cadenas.Obtener(28361) & funcAux & Cadenas.Obtener(4391)
                consultaSQL = consultaSQL & Cadenas.Obtener(28527)
                consultaDatos = conn.ConsultaBD_DataTableReader(consultaSQL)
                Dim dt As DataTable = conn.ConsultaBD_DataTable(consultaSQL)
                If dt.Rows.Count > 0 Then
                    muestraSubInforme = True
                    For Each fila As DataRow In dt.Rows
                        ' The balance starts from the first line's Numerico11 and drops by each
                        ' payment in row order, rounded each time. From 100, payments of 30 and
                        ' 25.5 show 70 and then 44.5, and each entry records the balance after its
                        ' payment.
                        importePendiente = Math.Round(importePendiente - fila(Cadenas.Obtener(28572)), numeroDecimales, MidpointRounding.AwayFromZero)
                        Dim observacion As New DatosListados
                        observacion.Texto1 = fila(Cadenas.Obtener(10909)) & Cadenas.Obtener(28583) & fila(Cadenas.Obtener(28572)) & Cadenas.Obtener(28608) & fila(Cadenas.Obtener(28613)) & Cadenas.Obtener(28630) & importePendiente
                        ' Entries are appended to the shared listaObservaciones, which this method
                        ' never clears.
                        listaObservaciones.Add(observacion)
                    Next
                End If

                ' With MuestraPagos set, every line's Texto16 is replaced, overriding the fixed
                ' text assigned from the header row.
                If MuestraPagos = True Then
                    For Each interno As DatosListados In listaDatos
                        interno.Texto16 = Cadenas.Obtener(28659)
                    Next
                End If
            End If
        End If


        ' The lists are published only here, at the end, so the shared result fields are replaced
        ' only after every query has run.
        listaResultado = listaDatos
        listaSubInforme = listaSubInformeLocal
    End Sub

End Class
