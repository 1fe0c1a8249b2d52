' Builds the rows for a printed listing of one document, selected by NumeroVentaImprimir: it reads
' the document's detail lines, then its header row, then the rows for a subreport, and, when
' esPresupuesto is False, a payment history. Each detail row becomes a DatosListados in
' datosListado, and the header row's totals, client and vehicle data are then copied onto every
' one of those objects, so each line carries the whole header. Class fields carry the shared
' state: esPresupuesto picks which pair of tables is queried, mostrarPVP steers how amounts are
' built, and the results are handed back through listaResultado, listaSubInforme and
' listaObservaciones. The steps must run in this order, because the header pass relies on the
' totals that the detail pass has summed.
Imports System.IO
Imports System.Security.Cryptography
Imports ThoughtWorks.QRCode.Codec

Partial Public Class GenerarListado

    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads NumeroVentaImprimir, nOrdenNuevaWeb,
    ''' esPresupuesto, numeroDecimales and other class fields, and writes its output into
    ''' listaResultado, listaSubInforme and listaObservaciones. Callers must set those fields before
    ''' the call and read the lists after it.
    ''' </summary>
    Public Sub CrearListadoOrdenTrabajo()

        ' A class-level flag. This method sets it to True and never resets it.
        esOrdenTrabajo = True

        ' Copied once here. Later every line's Texto1 gets it, or a fixed fallback value when it
        ' is empty.
        Dim concepBase1 As String = codigoConceptoBase1
        ' Starts False and turns True the first time a detail row's column contains the searched
        ' value. After that, later rows skip the check.
        Dim mostrarPVPPorDefecto As Boolean = False
        Dim datosListado As List(Of DatosListados) = New List(Of DatosListados)


        ' Running values for the header pass. The detail loop sums into dtoVehiculo, baseVehiculo
        ' and importeVehiculo, and the header row may adjust them and sets matricula and
        ' precioVehiculo before all of them are copied onto every line.
        Dim matricula As String = ""
        Dim precioVehiculo As Double = 0
        Dim dtoVehiculo As Double = 0
        Dim baseVehiculo As Double = 0
        Dim importeVehiculo As Double = 0

        Dim fecha As DateTime = DateTime.Now
        Dim fechaEntrada As DateTime = fecha
        Dim observaciones1 As String = ""
        Dim observaciones2 As String = ""

        ' The header and detail tables start as one pair and are swapped to a second pair when
        ' esPresupuesto is False. Every later query is built from whichever pair is chosen here.
        Dim tablaCabecera As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(19575)
        Dim tablaDetalles As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(19618)
        If esPresupuesto = False Then
            tablaCabecera = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8457)
            tablaDetalles = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11061)
        End If


        ' UCase makes the match ignore the case of tipoEmpresaBBDD. On a match the default value
        ' is replaced, and the result ends up in Texto36 of every line.
        Dim tablaMensajes As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18105)

        If UCase(tipoEmpresaBBDD) = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18114) Then
            tablaMensajes = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18129)
        End If

        ' mostrarPVP is a class field decided from the chosen header table and the document
        ' number. It later switches how Numerico6 is built, whether the header adjustment is
        ' applied, the Texto31 value and which subreport query runs.
        mostrarPVP = mostrarPVP_FAC_VEN(tablaCabecera, NumeroVentaImprimir)

        ' The detail query is assembled by concatenation, and each fragment is prefixed with
        ' tablaDetalles so that its columns are qualified by the chosen table.
        Dim instruccionSQL As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18146) &
            tablaDetalles & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18161) &
            tablaDetalles & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18200) &
            tablaDetalles & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18243) &
            tablaDetalles & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18280) &
            tablaDetalles & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18329) &
            tablaDetalles & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18368) &
            tablaDetalles & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21308) &
            tablaDetalles & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18413) &
            tablaDetalles & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18450) &
            tablaDetalles & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18579)
        Dim reader As OleDb.OleDbDataReader

        ' The detail loop reads its extra columns only when esPresupuesto is False, which is the
        ' same condition that adds this fragment.
        If esPresupuesto = False Then
            instruccionSQL += A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18596)
        End If

        ' Appends the filter on the document number, so only this document's lines are returned.
        instruccionSQL = instruccionSQL & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18854) &
            tablaDetalles & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18869) &
            tablaDetalles & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18884) &
            NumeroVentaImprimir
        ' The extra filter on nOrdenNuevaWeb is added only for positive values. With zero or a
        ' negative value, all of the document's lines are read.
        If nOrdenNuevaWeb > 0 Then
            instruccionSQL = instruccionSQL & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18911) &
                tablaDetalles & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21345) &
                nOrdenNuevaWeb
        End If

        reader = conexionBD.ConsultaBD(instruccionSQL)

        ' Each detail row produces one DatosListados. Numerico1 always holds the document number,
        ' which ties every line back to the document.
        While reader.Read
            Dim lineaFacturaVenta As New DatosListados
            lineaFacturaVenta.Numerico1 = NumeroVentaImprimir
            lineaFacturaVenta.Texto18 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18999))
            lineaFacturaVenta.Texto19 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11498))
            ' Texto40 is taken from obtenerNombreSeccion, which is given two columns of the
            ' current row.
            lineaFacturaVenta.Texto40 = obtenerNombreSeccion(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11521)), reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21368)))
            If mostrarPVPPorDefecto = False Then
                If reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11498)).ToString.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21385)) Then
                    mostrarPVPPorDefecto = True
                End If
            End If


            ' The reader values are assigned straight to the numeric fields, so a database null in
            ' these columns would fail the conversion. They are not checked with IsDBNull the way
            ' the Texto30 columns are.
            lineaFacturaVenta.Numerico2 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(2691))
            lineaFacturaVenta.Numerico3 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11425))
            lineaFacturaVenta.Numerico4 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11479))
            lineaFacturaVenta.Numerico5 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11454))
            lineaFacturaVenta.Numerico6 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11628))
            ' When mostrarPVP is False, Numerico6 is the column value plus a second column, so it
            ' is rebuilt from the same column read just above. For example, values of 10 and 2
            ' give 12.
            If mostrarPVP = False Then
                lineaFacturaVenta.Numerico6 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11628)) + reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8787))
            End If



            ' Reset first so that, when esPresupuesto is True, every line keeps an empty Texto30.
            lineaFacturaVenta.Texto30 = ""
            If esPresupuesto = False Then
                ' Texto30 is built in two stages. A fixed prefix and a column are added when the
                ' first column is not null, and a separator and another column are appended when a
                ' second column is also non-null.
                If IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21392))) = False Then
                    lineaFacturaVenta.Texto30 = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21415) & reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21460))
                    If IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21483))) = False Then
                        lineaFacturaVenta.Texto30 = lineaFacturaVenta.Texto30 & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21510) & reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21537))
                    End If
                End If
                ' If this column is not null, Texto30 is assigned anew, so whatever the block
                ' above built is replaced rather than extended.
                If IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21564))) = False Then
                    lineaFacturaVenta.Texto30 = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21595) & reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21564))
                    If IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21638))) = False Then
                        lineaFacturaVenta.Texto30 = lineaFacturaVenta.Texto30 & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21510) & reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21673))
                    End If
                End If
            End If
            ' The totals accumulate across all rows. For example, two rows with column values of
            ' 10 and 20, and of 100 and 200 in the other column, give dtoVehiculo 30, baseVehiculo
            ' 330 and importeVehiculo 300.
            dtoVehiculo += reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11628))
            baseVehiculo += reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11628)) + reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11479))
            importeVehiculo += reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11479))
            datosListado.Add(lineaFacturaVenta)
        End While
        ' The detail reader is closed here before the header query reuses the same variable.
        reader.Close()

        ' The labels are set before the header row is read, so the fields copied there (Texto20 to
        ' Texto22, Texto32 to Texto34, Texto36 and Texto45) keep their data over them. Each call
        ' queries through conexionBD once per line and per label.
        For Each datos As DatosListados In datosListado


            ' Each line gets the same translated labels. The header pass further down overwrites
            ' several of these fields.
            datos.Texto20 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25739))
            datos.Texto21 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25778))
            datos.Texto22 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25807))
            datos.Texto23 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25820))
            datos.Texto24 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25833))
            datos.Texto28 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25848))
            datos.Texto29 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25861))
            datos.Texto44 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25886))
            datos.Texto32 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25911))
            datos.Texto33 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25928))
            datos.Texto34 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25949))
            datos.Texto45 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25968))
            datos.Texto36 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25979))
            datos.Texto37 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10239))
            datos.Texto38 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(26014))
            datos.Texto39 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10057))
            datos.Texto41 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(26029))
            datos.Texto42 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(26040))
            datos.Texto43 = traducirTexto(conexionBD, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(26057))
        Next datos

        ' The header query is built the same way as the detail query but is qualified by
        ' tablaCabecera. Exactly one of the two IIf parts adds text, chosen by esPresupuesto, and
        ' the query ends with the filter on the document number.
        instruccionSQL = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18146) &
            tablaCabecera & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21708) &
            tablaCabecera & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(19078) &
            tablaCabecera & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21741) &
            tablaCabecera & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21780) &
            tablaCabecera & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21809) &
            tablaCabecera & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21870) &
            tablaCabecera & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21921) &
            tablaCabecera & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18413) &
            tablaCabecera & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21952) &
            IIf(esPresupuesto = True, tablaCabecera & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(21975), "") &
            IIf(esPresupuesto = False, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22010), "") &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22081) & tablaCabecera &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22096) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22145) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22194) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22237) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22302) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22355) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22410) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22457) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22508) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22573) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22638) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22707) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22776) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22845) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18854) & tablaCabecera &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22904) & tablaCabecera &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(22951) &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(18869) & tablaCabecera &
            A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(19481) & NumeroVentaImprimir
        reader = conexionBD.ConsultaBD(instruccionSQL)

        ' Only the first header row is used. If none is returned, the lines keep their translated
        ' labels and receive no totals, client or vehicle data.
        If reader.Read Then
            ' Each of the two columns counts only when it is non-null and non-zero. When both
            ' qualify, the second check runs last, so its fixed value and price are the ones kept
            ' in matricula and precioVehiculo.
            If IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23004))) = False Then
                If reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23004)) <> 0 Then
                    matricula = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23013)
                    precioVehiculo = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23004))
                End If
            End If
            If IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13796))) = False Then
                If reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13796)) <> 0 Then
                    matricula = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23022)
                    precioVehiculo = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(13796))
                End If
            End If

            ' With mostrarPVP True, the header column is taken off both running totals, and the
            ' discount is rounded away from zero to numeroDecimales places. For example, with
            ' baseVehiculo 330, dtoVehiculo 30, a header value of 5 and 2 decimals, the results
            ' are 325 and 25.00.
            If mostrarPVP = True Then
                baseVehiculo -= reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8787))
                dtoVehiculo = Math.Round(dtoVehiculo - reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8787)), numeroDecimales, MidpointRounding.AwayFromZero)
            End If

            For Each datos As DatosListados In datosListado ' enviamos datos del cliente, del pack y el resumen del resto.
                datos.Texto31 = IIf(mostrarPVP = True, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(483), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10820))
                ' The same header and total values are written onto every line, so any single line
                ' can print the document totals.
                datos.Numerico30 = numeroDecimales
                datos.Numerico7 = baseVehiculo
                datos.Numerico8 = importeVehiculo
                datos.Numerico9 = dtoVehiculo
                datos.Numerico10 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8787))
                datos.Numerico11 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8776))
                ' These assignments replace the translated labels that were set in the loop above
                ' for Texto21, Texto20, Texto22, Texto32, Texto33, Texto34 and Texto36.
                datos.Texto21 = matricula
                datos.Numerico20 = precioVehiculo
                datos.Fecha1 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8717))
                datos.Texto20 = textoNumeroVenta
                ' When the header column is positive, the client fields are copied with database
                ' nulls turned into "". Otherwise Texto8 gets a fixed value and Texto9 to Texto15
                ' are blanked, while Texto45 keeps its translated label.
                If reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23056)) > 0 Then
                    datos.Texto8 = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10526))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10526)))
                    datos.Texto9 = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(15352))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(15352)))
                    datos.Texto10 = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23077))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23077)))
                    datos.Texto11 = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10670))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(10670)))
                    datos.Texto12 = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23106))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23106)))
                    datos.Texto13 = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23125))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23125)))
                    datos.Texto14 = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23140))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23140)))
                    datos.Texto15 = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23169))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23169)))
                    datos.Texto45 = IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23198))), "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23198)))
                Else
                    datos.Texto8 = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23209)
                    datos.Texto9 = ""
                    datos.Texto10 = ""
                    datos.Texto11 = ""
                    datos.Texto12 = ""
                    datos.Texto13 = ""
                    datos.Texto14 = ""
                    datos.Texto15 = ""
                End If
                ' Vehicle data is loaded only when the column is non-null and the value is
                ' positive. The cpf_ fields are read right after CargarDatosVehiculo runs, and
                ' empty ones fall back to fixed values or "".
                If IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23242))) = False Then
                    If reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23259)) > 0 Then
                        CargarDatosVehiculo(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23259)))
                        Dim pathFotoVehiculo As String = Application.StartupPath + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23276)
                        datos.Texto2 = IIf(cpf_marca_modelo.Length = 0, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23315), cpf_marca_modelo)
                        datos.Texto7 = IIf(cpf_bastidor.Length = 0, "", cpf_bastidor)
                        datos.Texto3 = IIf(cpf_matricula.Length = 0, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23352), cpf_matricula)
                        datos.Texto4 = IIf(cpf_fechaMatriculacion.Length = 0, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23381), cpf_fechaMatriculacion)
                        datos.Texto25 = IIf(cpf_secciones.Length = 0, "", cpf_secciones)
                        datos.Texto5 = IIf(cpf_hitos.Length = 0, "", cpf_hitos)
                        datos.Texto27 = IIf(cpf_proximosHitos.Length = 0, "", cpf_proximosHitos)
                        ' Texto35 is set only when File.Exists finds the combined path. Otherwise
                        ' it keeps whatever value it had.
                        If cpf_carpetaFotos.Length > 0 Then ' la carpeta donde estan las fotos no esta vacia
                            ' ponemos el path del vehiculo. Vamos a mirar si hay almenos una foto del vehiculo.
                            If (System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23412) & cpf_carpetaFotos)) = True Then
                                pathFotoVehiculo = System.Windows.Forms.Application.StartupPath & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23412) & cpf_carpetaFotos
                                datos.Texto35 = pathFotoVehiculo
                            End If
                        End If
                    End If
                End If

                datos.Texto16 = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23427)
                datos.Texto1 = IIf(concepBase1.Length = 0, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23460), concepBase1)
                datos.Texto32 = IIf(dimensiones.Length = 0, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23501), dimensiones)
                ' Texto33 joins three parts with the same separator. The first two fall back to
                ' fixed values when empty, and the third falls back to "".
                datos.Texto33 = IIf(textoAdicional1.Length = 0, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23548), textoAdicional1) & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23583) & IIf(textoAdicional2.Length = 0, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23590), textoAdicional2) & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23583) & IIf(textoAdicional3.Length = 0, "", textoAdicional3)
                datos.Texto34 = observacionesGenerales
                datos.Texto36 = tablaMensajes

                ' The year of the header date prefix is added only when numeroSerie is True. When
                ' esPresupuesto is False, serieFactura is appended after it.
                datos.Texto17 = IIf(numeroSerie = True, Year(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8717))) & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3809), "")
                If esPresupuesto = False Then
                    datos.Texto17 += serieFactura
                    If datos.Texto17.Length > 0 Then
                        datos.Texto17 += A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3809)
                        ' Padding is added only if Texto17 is not empty. Str gives a positive
                        ' number a leading space, so for the number 125 it returns " 125", four
                        ' characters long, and the loop runs from 0 to 4, appending the padding
                        ' value five times.
                        For intA As Integer = 0 To 8 - Str(NumeroVentaImprimir).Length
                            datos.Texto17 += A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(11058)
                        Next
                    End If
                End If
                datos.Texto22 = textoInforme
                ' observaciones1 is set only when the column holds -1. It stays "" for null or any
                ' other value.
                If IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23625))) = False Then
                    If reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23625)) = -1 Then
                        observaciones1 = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23650)
                    End If
                End If
                If esPresupuesto = False Then
                    ' observaciones2 is rebuilt on each pass of the header loop from header
                    ' columns, with nulls turned into "" or skipped together with their separator.
                    ' IIf evaluates both of its branches, so both columns are read on every pass.
                    observaciones2 = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23665) & IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23674))) = True, "", reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23674)))
                    observaciones2 &= IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23707))) = True, "", A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23740) & reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23707)))
                    observaciones2 &= IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23745))), "", A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23740) & reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23745)))
                    observaciones2 &= A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23778)
                    ' When this column is null, the header date column is used in its place.
                    observaciones2 &= IIf(IsDBNull(reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23829))), reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8717)), reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23829)))
                End If
            Next
        End If
        ' The header reader is closed after the copy loop, because that loop reads the header row
        ' for every line.
        reader.Close()
        ' Llenamos el subinforme de Observaciones
        Dim datosListadoCuentas As List(Of DatosListados) = New List(Of DatosListados)
        ' The query text is chosen by mostrarPVP, and both forms are filtered on the same detail
        ' table and document number. A common suffix is appended to either form.
        If mostrarPVP = False Then
            instruccionSQL = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(23862) + tablaDetalles + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(24130) & NumeroVentaImprimir
        Else
            instruccionSQL = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(24173) + tablaDetalles + A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(24130) & NumeroVentaImprimir
        End If
        instruccionSQL += A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(24441)
        reader = conexionBD.ConsultaBD(instruccionSQL)

        ' Each returned row becomes one subreport entry with four numeric columns. Each entry also
        ' carries observacionesGenerales and numeroDecimales, so the subreport can format amounts
        ' the same way as the main listing.
        While reader.Read
            Dim datosObservaciones As New DatosListados
            datosObservaciones.Numerico1 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(24488))
            datosObservaciones.Numerico2 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(12294))
            datosObservaciones.Numerico3 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(24503))
            datosObservaciones.Numerico4 = reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(24520))
            datosObservaciones.Texto34 = observacionesGenerales
            datosObservaciones.Numerico30 = numeroDecimales
            datosListadoCuentas.Add(datosObservaciones)
        End While
        Me.CerrarConexion()
        Dim PosdatosDeConsultaLibre As Boolean = False

        If esPresupuesto = False Then

            ' With no detail line the balance starts at zero. Numerico11
            ' here is the header value copied onto every line above.
            Dim totalPagos As Double = If(datosListado.Count > 0, datosListado(0).Numerico11, 0)
            Dim pagadoTotalmente As Boolean = False

            ' If the query returns no row, both flags stay False and the payment history is
            ' skipped. A zero value in the column enables the history, and any other value only
            ' sets PosdatosDeConsultaLibre.
            instruccionSQL = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(24535) & NumeroVentaImprimir
            reader = conexionBD.ConsultaBD(instruccionSQL)
            If reader.Read Then
                If reader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(24763)) = 0 Then
                    pagadoTotalmente = True
                Else
                    PosdatosDeConsultaLibre = True
                End If
            End If
            reader.Close()
            If pagadoTotalmente = True Then
                Dim SumarDeclaracion As Boolean = True
                ' This code runs only when esPresupuesto is False, which is the case where
                ' tablaCabecera was given this same value near the top, so SumarDeclaracion is
                ' False here. The Boolean is concatenated into the SQL as its text form.
                If tablaCabecera = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8457) Then
                    SumarDeclaracion = False
                Else
                    SumarDeclaracion = True
                End If
                ' The payment query is built from the document number and SumarDeclaracion,
                ' followed by a fixed suffix, and is read into a DataTable rather than a reader.
                instruccionSQL = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(24780) & NumeroVentaImprimir & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25392) & SumarDeclaracion & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(3418)
                instruccionSQL += A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25558)
                Dim tablaPagos As DataTable = conexionBD.ConsultaBD_DataTable(instruccionSQL)
                If tablaPagos.Rows.Count > 0 Then
                    PosdatosDeConsultaLibre = True
                    For Each dr As DataRow In tablaPagos.Rows
                        ' The payments run as a balance that starts from the header value. For
                        ' example, a start of 500 with payments of 200 and 150 gives 300 and then
                        ' 150, each rounded to numeroDecimales places. Every payment row is added
                        ' to listaObservaciones, and its text ends with the balance after that
                        ' payment.
                        totalPagos = Math.Round(totalPagos - dr(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25603)), numeroDecimales, MidpointRounding.AwayFromZero)
                        Dim observaciones4 As New DatosListados
                        observaciones4.Texto1 = dr(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8717)) & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25614) & dr(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25603)) & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25639) & dr(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25644)) & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25661) & totalPagos
                        listaObservaciones.Add(observaciones4)
                    Next
                End If
                ' When MuestraPagos is True, every line's Texto16 is replaced, overriding the
                ' value the header pass set. This happens only after the document has passed the
                ' payment check above.
                If MuestraPagos = True Then
                    For Each items As DatosListados In datosListado
                        items.Texto16 = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(25690)
                    Next
                End If
            End If
        End If

        ' The lists are handed over by assignment at the very end, so both fields keep their
        ' earlier contents until the method finishes.
        listaResultado = datosListado
        listaSubInforme = datosListadoCuentas
    End Sub

End Class
