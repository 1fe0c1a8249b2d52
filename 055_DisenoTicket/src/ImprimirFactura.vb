' Builds the print rows for one order into a database table and then records per-group totals for
' that order. It first reads the header settings: the payment string, the boleta text, the
' replacement description and the tip. It then reads the order header and the related user and
' waiter names. Each detail row becomes one new table row, and the header values are repeated on
' every row. The adapter inserts the rows, and a summary built from two dictionaries is written
' through DatabaseUpdater. The method relies on class fields such as accesoDatos, Cconn_sistem,
' diferenciaPedidoPrefactura, decimalesTotal, CinfAux2, nummesa_fin and the cadena* values.
Imports Resources

Partial Public Class ImprimirFactura

    ''' <summary>
    ''' numero is added to the header and detail queries and passed to the TicketQueries lookups.
    ''' esBoleta selects the other pair of table fragments and skips the environment-specific
    ''' lookups.
    ''' </summary>
    Public Sub CrearFactura(numero As Long, esBoleta As Boolean)
        Dim textoBoleta As String = ""
        ' This general lookup supplies the default payment string. It is replaced by the
        ' order-specific one only for a non-boleta call whose lowercased environment name equals
        ' the decoded value.
        Dim mercadoPagoYCodigo As String = TicketQueries.ObtenerCadenaMercadoPago(accesoDatos)
        If Not esBoleta Then
            If tipoAmbiente.ToLower() = ResourceStrings.DecodeString(66332) Then
                mercadoPagoYCodigo = TicketQueries.ObtenerMercadoPagoYCodigo(accesoDatos, numero)
                textoBoleta = TicketQueries.ObtenerTextoBoleta(accesoDatos, numero)
            End If
        End If
        Dim cadena As String = ""
        Dim drComisionable As DataTableReader
        ' Both fragments are spliced into later SQL. The title fragment goes into the header
        ' query, and the other goes into the pre-invoice total lookup and the detail query.
        Dim campoMesaTitulo As String = ResourceStrings.DecodeString(26791)
        Dim campoMesa As String = ResourceStrings.DecodeString(32942)
        If esBoleta Then
            campoMesaTitulo = ResourceStrings.DecodeString(26852)
            campoMesa = ResourceStrings.DecodeString(33096)
        End If

        Dim consExistePedidoBusiness As String = ResourceStrings.DecodeString(62914)
        Dim idPedidosDetNuevo As Integer = DatabaseUpdater.GrabacionBD(consExistePedidoBusiness)

        Dim dtTemp As New System.Data.DataTable
        ' The command builder derives an insert command from this adapter's select.
        ' GetInsertCommand(True) names the parameters after the columns, and the later Update
        ' depends on that insert command to write each added row.
        Dim adaptadorTemp As New System.Data.OleDb.OleDbDataAdapter(ResourceStrings.DecodeString(62955), Cconn_sistem)
        Dim mcommand4 As New System.Data.OleDb.OleDbCommandBuilder(adaptadorTemp)
        adaptadorTemp.InsertCommand = mcommand4.GetInsertCommand(True)
        ' Fill also loads the table's columns, which NewRow needs before the loop can set fields
        ' by name.
        Dim cantidadConsulta4 As Integer = adaptadorTemp.Fill(dtTemp)

        Dim fechaHoraDescarga As Date
        Dim cantidadDescargas As Double
        Dim descripcionPedidoBoleta As String = ""
        ' This starts as a decoded default. The loop below overwrites it with every non-null value
        ' it reads, so the last non-null row wins and an empty result keeps the default.
        Dim descipcioPedidoReemplazo1 As String = ResourceStrings.DecodeString(28706)
        cadena = ResourceStrings.DecodeString(63000)
        drComisionable = accesoDatos.ConsultaBD_DataTableReader(cadena)
        Do While drComisionable.Read()
            If Not IsDBNull(drComisionable.Item(ResourceStrings.DecodeString(63083))) Then descipcioPedidoReemplazo1 = drComisionable.Item(ResourceStrings.DecodeString(63083))
        Loop
        Dim porcentajePropina As Double
        Dim conceptoPropinaObs As String = ResourceStrings.DecodeString(34160)
        Dim conceptoPropina As String = ""
        Dim valorPropina As Double = 0
        Dim totalPedprefi As Double
        ' The customer total only decides whether a tip is considered at all. The tip amount
        ' itself is taken from the pre-invoice total below.
        Dim totalPedidoCliente As Double = TicketQueries.ObtenerTotalPedidoCliente(accesoDatos, numero)
        ' With a customer total of zero or less, the tip stays 0 and the concept stays empty.
        If totalPedidoCliente > 0 Then
            conceptoPropina = ResourceStrings.DecodeString(25789)
            ' porcentajePropina and conceptoPropinaObs are passed to ObtenerConceptoPropina, and
            ' its result replaces the decoded text assigned just above.
            conceptoPropina = ObtenerConceptoPropina(porcentajePropina, conceptoPropinaObs)
            ' The tip is applied only with a non-empty concept and a percentage above zero.
            ' Otherwise it stays 0.
            If Len(conceptoPropina) > 0 And porcentajePropina > 0 Then
                If Not diferenciaPedidoPrefactura Then
                    ' FormatNumber rounds to decimalesTotal places and CDbl turns the text back
                    ' into a number, so the tip uses the rounded total. For example, 80.456 with 2
                    ' decimals becomes 80.46.
                    totalPedprefi = CDbl(FormatNumber(TicketQueries.ObtenerTotalPrefactura(accesoDatos, numero, campoMesa), decimalesTotal, , , ))
                Else
                    totalPedprefi = CDbl(FormatNumber(TicketQueries.ObtenerTotalPrefactura(accesoDatos, numero, campoMesa), decimalesTotal, , , ))
                End If
                ' The tip is computed once for the whole order and repeated on every printed row.
                ' For example, a total of 80 at 10 percent gives 8.
                valorPropina = totalPedprefi * (porcentajePropina / 100)
            End If
        End If

        Dim nombreCamarero As String = ""
        Dim apellidosCamarero As String = ""
        Dim codigoCamarero As String = ""
        Dim nombreUsuarioPedidoPrefactura As String = ""
        Dim apellidosUsuarioPedidoPrefactura As String = ""
        Dim nombrePersonaComanda As String = ""
        Dim apellidosPersonaComanda As String = ""
        Dim codigoUsuarioComanda As String = ""
        Dim nombreCamareroPrefactura As String = ""
        Dim apellidosCamareroPrefactura As String = ""
        Dim codigoCamareroPrefactura As String = ""

        ' The order number is appended to the decoded SQL pieces as text, after the title fragment
        ' chosen by esBoleta.
        cadena = ResourceStrings.DecodeString(66373) & campoMesaTitulo & ResourceStrings.DecodeString(34006) & numero
        drComisionable = accesoDatos.ConsultaBD_DataTableReader(cadena)

        ' If the header row is missing, the date keeps the default Date value, the download count
        ' stays 0 and all names stay empty.
        If drComisionable.Read() Then
            ' The date column is converted straight to Date. Unlike the count, it has to be
            ' non-null in the header row.
            fechaHoraDescarga = drComisionable.Item(ResourceStrings.DecodeString(63191))
            ' A null count is treated as 0.
            If IsDBNull(drComisionable.Item(ResourceStrings.DecodeString(34104))) Then
                cantidadDescargas = 0
            Else
                cantidadDescargas = drComisionable.Item(ResourceStrings.DecodeString(34104))
            End If
            If Not IsDBNull(drComisionable.Item(ResourceStrings.DecodeString(45577))) Then
                descripcionPedidoBoleta = drComisionable.Item(ResourceStrings.DecodeString(45577))
                ' Both replacements run in this order, so the second one also sees any text the
                ' first one produced.
                descripcionPedidoBoleta = Replace(descripcionPedidoBoleta, ResourceStrings.DecodeString(66484), ResourceStrings.DecodeString(34605))
                descripcionPedidoBoleta = Replace(descripcionPedidoBoleta, ResourceStrings.DecodeString(66487), ResourceStrings.DecodeString(5099))
            End If
            ' A value above zero in this header column starts a second lookup, keyed by another
            ' column of the same header row. Zero or less leaves every user and waiter name empty.
            If drComisionable.Item(ResourceStrings.DecodeString(2523)) > 0 Then
                cadena = ResourceStrings.DecodeString(65225) & drComisionable.Item(ResourceStrings.DecodeString(5729))
                ' The reader variable is replaced here. Every header field needed later must
                ' already have been read from the first result before this line.
                drComisionable = accesoDatos.ConsultaBD_DataTableReader(cadena)
                If drComisionable.Read() Then
                    ' The two name columns are joined with the decoded text 28706, which is also
                    ' the starting default of descipcioPedidoReemplazo1.
                    nombreUsuarioPedidoPrefactura = drComisionable.Item(ResourceStrings.DecodeString(4436)) & ResourceStrings.DecodeString(28706) & drComisionable.Item(ResourceStrings.DecodeString(39840))
                    ' IIf evaluates both arguments, so the column is read even when it is null and
                    ' has to exist in the result.
                    apellidosUsuarioPedidoPrefactura = IIf(IsDBNull(drComisionable.Item(ResourceStrings.DecodeString(63760))), "", drComisionable.Item(ResourceStrings.DecodeString(63760)))

                    nombreCamareroPrefactura = IIf(IsDBNull(drComisionable.Item(ResourceStrings.DecodeString(4523))), "", drComisionable.Item(ResourceStrings.DecodeString(4523)))
                    apellidosCamareroPrefactura = IIf(IsDBNull(drComisionable.Item(ResourceStrings.DecodeString(4468))), "", drComisionable.Item(ResourceStrings.DecodeString(4468)))
                    nombreCamarero = IIf(IsDBNull(drComisionable.Item(ResourceStrings.DecodeString(4487))), "", drComisionable.Item(ResourceStrings.DecodeString(4487)))
                    apellidosCamarero = IIf(IsDBNull(drComisionable.Item(ResourceStrings.DecodeString(31848))), "", drComisionable.Item(ResourceStrings.DecodeString(31848)))
                    codigoCamarero = IIf(IsDBNull(drComisionable.Item(ResourceStrings.DecodeString(4506))), "", drComisionable.Item(ResourceStrings.DecodeString(4506)))
                    ' When the first waiter code column is null or empty, the code falls back to
                    ' the second column.
                    If codigoCamarero.Length = 0 Then
                        codigoCamarero = IIf(IsDBNull(drComisionable.Item(ResourceStrings.DecodeString(58083))), "", drComisionable.Item(ResourceStrings.DecodeString(58083)))
                    End If

                    nombrePersonaComanda = IIf(IsDBNull(drComisionable.Item(ResourceStrings.DecodeString(31792))), "", drComisionable.Item(ResourceStrings.DecodeString(31792)))
                    apellidosPersonaComanda = IIf(IsDBNull(drComisionable.Item(ResourceStrings.DecodeString(31813))), "", drComisionable.Item(ResourceStrings.DecodeString(31813)))
                    codigoUsuarioComanda = IIf(IsDBNull(drComisionable.Item(ResourceStrings.DecodeString(31826))), "", drComisionable.Item(ResourceStrings.DecodeString(31826)))
                End If
            End If
        End If

        ' Both dictionaries use the same key, each detail row's grouping value as a Double. One
        ' sums the tip-free column per group. The other sums the group amount column, minus the
        ' tip-free column in difference mode.
        Dim DiccionarioTotalesAgrupablesSinPropinas As New Dictionary(Of Double, Double)
        Dim DiccionarioTotalesPedprefiAgrSinPropina As New Dictionary(Of Double, Double)
        ' The detail query combines the same table fragment used for the pre-invoice total with
        ' the order number.
        cadena = ResourceStrings.DecodeString(51452) & campoMesa & ResourceStrings.DecodeString(63779) & numero
        drComisionable = accesoDatos.ConsultaBD_DataTableReader(cadena)
        Dim nuevaFila As System.Data.DataRow

        Dim impAgrPre As Double
        Dim impAgrCom As Double


        Do While drComisionable.Read()
            ' NewRow takes the schema loaded by Fill. The row joins dtTemp only when Rows.Add runs
            ' at the end of this iteration.
            nuevaFila = dtTemp.NewRow
            nuevaFila.Item(ResourceStrings.DecodeString(63822)) = numeroDocumento
            ' When CinfAux2 is empty, only the table number is printed, with no prefix.
            nuevaFila.Item(ResourceStrings.DecodeString(63835)) = IIf(CinfAux2 <> "",
                  CinfAux2 & ResourceStrings.DecodeString(63848) & nummesa_fin, nummesa_fin)
            nuevaFila.Item(ResourceStrings.DecodeString(63853)) = IIf(CinfAux2 <> "", CinfAux2 & ResourceStrings.DecodeString(63848), ResourceStrings.DecodeString(63868))
            ' The fiscal, serial, certificate and identifier values are class fields. They are
            ' copied unchanged into every row of this order.
            nuevaFila.Item(ResourceStrings.DecodeString(63881)) = (Me.cadenaRegistroFiscal)
            nuevaFila.Item(ResourceStrings.DecodeString(63894)) = Me.cadenaNumeroSerie
            nuevaFila.Item(ResourceStrings.DecodeString(63907)) = Me.cadenaCertificado
            nuevaFila.Item(ResourceStrings.DecodeString(63920)) = nombreUsuarioPedidoPrefactura
            nuevaFila.Item(ResourceStrings.DecodeString(63933)) = ResourceStrings.DecodeString(63948) & Me.cadenaIdentificador
            nuevaFila.Item(ResourceStrings.DecodeString(63959)) = nombreCamareroPrefactura
            ' When no order-specific boleta text was loaded, every row gets the decoded fallback
            ' text.
            nuevaFila.Item(ResourceStrings.DecodeString(63974)) = IIf(textoBoleta.Length > 0, textoBoleta, ResourceStrings.DecodeString(66034))
            nuevaFila.Item(ResourceStrings.DecodeString(63989)) = apellidosUsuarioPedidoPrefactura
            nuevaFila.Item(ResourceStrings.DecodeString(64004)) = apellidosCamarero
            nuevaFila.Item(ResourceStrings.DecodeString(64019)) = apellidosCamareroPrefactura
            nuevaFila.Item(ResourceStrings.DecodeString(64034)) = nombreCamarero
            nuevaFila.Item(ResourceStrings.DecodeString(66049)) = nombrePersonaComanda
            nuevaFila.Item(ResourceStrings.DecodeString(66064)) = codigoUsuarioComanda
            nuevaFila.Item(ResourceStrings.DecodeString(66079)) = apellidosPersonaComanda
            nuevaFila.Item(ResourceStrings.DecodeString(64049)) = fechaHoraDescarga
            nuevaFila.Item(ResourceStrings.DecodeString(64077)) = numero
            nuevaFila.Item(ResourceStrings.DecodeString(64096)) = drComisionable.Item(ResourceStrings.DecodeString(46219))
            nuevaFila.Item(ResourceStrings.DecodeString(64109)) = drComisionable.Item(ResourceStrings.DecodeString(5983))
            nuevaFila.Item(ResourceStrings.DecodeString(64128)) = drComisionable.Item(ResourceStrings.DecodeString(34104))
            nuevaFila.Item(ResourceStrings.DecodeString(64147)) = drComisionable.Item(ResourceStrings.DecodeString(64168))
            nuevaFila.Item(ResourceStrings.DecodeString(64191)) = cantidadDescargas
            nuevaFila.Item(ResourceStrings.DecodeString(64212)) = drComisionable.Item(ResourceStrings.DecodeString(44763))
            ' Without the difference mode, this column is overwritten with the sum of the two
            ' amounts. For example, 10 + 2.5 stores 12.5 instead of 10.
            If diferenciaPedidoPrefactura = False Then nuevaFila.Item(ResourceStrings.DecodeString(64212)) = drComisionable.Item(ResourceStrings.DecodeString(44763)) + drComisionable.Item(ResourceStrings.DecodeString(33960))
            nuevaFila.Item(ResourceStrings.DecodeString(64231)) = drComisionable.Item(ResourceStrings.DecodeString(33960))
            ' The mode is also stored as one of two decoded labels, so each row shows which
            ' calculation filled the amount column above.
            If diferenciaPedidoPrefactura = True Then
                nuevaFila.Item(ResourceStrings.DecodeString(64250)) = CStr(ResourceStrings.DecodeString(64265))
            Else
                nuevaFila.Item(ResourceStrings.DecodeString(64250)) = CStr(ResourceStrings.DecodeString(64290))
            End If
            nuevaFila.Item(ResourceStrings.DecodeString(64321)) = drComisionable.Item(ResourceStrings.DecodeString(34856))
            nuevaFila.Item(ResourceStrings.DecodeString(64340)) = (Me.cadenaOperador)
            ' In every row this column holds either the general payment string or the
            ' order-specific one picked at the start.
            nuevaFila.Item(ResourceStrings.DecodeString(64355)) = mercadoPagoYCodigo
            nuevaFila.Item(ResourceStrings.DecodeString(64368)) = drComisionable.Item(ResourceStrings.DecodeString(26500))
            nuevaFila.Item(ResourceStrings.DecodeString(64381)) = codigoCamarero
            nuevaFila.Item(ResourceStrings.DecodeString(64396)) = codigoCamareroPrefactura
            nuevaFila.Item(ResourceStrings.DecodeString(64411)) = descripcionPedidoBoleta
            nuevaFila.Item(ResourceStrings.DecodeString(64426)) = descipcioPedidoReemplazo1
            nuevaFila.Item(ResourceStrings.DecodeString(64441)) = drComisionable.Item(ResourceStrings.DecodeString(66094))
            nuevaFila.Item(ResourceStrings.DecodeString(64456)) = drComisionable.Item(ResourceStrings.DecodeString(34123))
            nuevaFila.Item(ResourceStrings.DecodeString(64475)) = valorPropina
            nuevaFila.Item(ResourceStrings.DecodeString(64494)) = conceptoPropina

            ' The first row of a group creates entries in both dictionaries, and later rows of
            ' that group add to them. For example, in difference mode, group 1 with rows (12.5,
            ' 2.5) and (7, 1) ends with 10 + 6 = 16 and 2.5 + 1 = 3.5.
            If Not DiccionarioTotalesAgrupablesSinPropinas.Keys.Contains(CDbl(drComisionable.Item(ResourceStrings.DecodeString(34856)))) Then
                impAgrPre = drComisionable.Item(ResourceStrings.DecodeString(33911))
                ' With the order/pre-invoice difference on, the group amount leaves out the
                ' tip-free column. For example, 12.5 - 2.5 gives 10 for that row.
                If diferenciaPedidoPrefactura Then impAgrPre = impAgrPre - drComisionable.Item(ResourceStrings.DecodeString(33960))
                DiccionarioTotalesPedprefiAgrSinPropina.Add(drComisionable.Item(ResourceStrings.DecodeString(34856)), impAgrPre)
                DiccionarioTotalesAgrupablesSinPropinas.Add(drComisionable.Item(ResourceStrings.DecodeString(34856)), drComisionable.Item(ResourceStrings.DecodeString(33960)))
            Else
                impAgrCom = drComisionable.Item(ResourceStrings.DecodeString(33911))
                If diferenciaPedidoPrefactura Then impAgrCom = impAgrCom - drComisionable.Item(ResourceStrings.DecodeString(33960))
                ' The running group total grows by this row's amount, which in difference mode has
                ' already had the tip-free column subtracted.
                DiccionarioTotalesPedprefiAgrSinPropina(drComisionable.Item(ResourceStrings.DecodeString(34856))) = DiccionarioTotalesPedprefiAgrSinPropina(drComisionable.Item(ResourceStrings.DecodeString(34856))) + impAgrCom
                DiccionarioTotalesAgrupablesSinPropinas(drComisionable.Item(ResourceStrings.DecodeString(34856))) += drComisionable.Item(ResourceStrings.DecodeString(33960))
            End If
            dtTemp.Rows.Add(nuevaFila)
        Loop
        ' The detail reader is closed before the adapter writes the table.
        drComisionable.Close()
        ' Update sends one insert per added row through the builder's insert command. With no
        ' detail rows, nothing is inserted.
        adaptadorTemp.Update(dtTemp)

        ' The record is written only when the detail query returned at least one row. An order
        ' with no detail lines writes no grouped difference.
        If DiccionarioTotalesAgrupablesSinPropinas.Count > 0 Then
            Dim descripcionAgrupablesSinPropinas As String = ""
            ' Each group appends one block made of decoded fragments, the rounded group amount,
            ' the key and the tip-free sum. The text therefore has one block per group, in the
            ' dictionary's enumeration order.
            For Each kvp As KeyValuePair(Of Double, Double) In DiccionarioTotalesAgrupablesSinPropinas
                ' FormatNumber rounds to 3 decimals before the value is turned back into a Double.
                ' For example, 10.12345 becomes 10.123.
                Dim diferenciaAgrupable As Double = FormatNumber(DiccionarioTotalesPedprefiAgrSinPropina(kvp.Key), 3)
                ' The Doubles are joined with &, so their text follows the current culture's
                ' number format, including its decimal separator.
                descripcionAgrupablesSinPropinas &= ResourceStrings.DecodeString(66123) & diferenciaAgrupable & ResourceStrings.DecodeString(66138) & kvp.Key & ResourceStrings.DecodeString(28709) & kvp.Value & ResourceStrings.DecodeString(32881)
            Next
            ' The joined blocks are wrapped between two decoded fragments and passed to
            ' Update_BD_Local as a single argument. The remaining arguments are fixed: empty
            ' strings, False flags and -1L.
            Dim idDiferenciaUpdate As Integer = DatabaseUpdater.Update_BD_Local(ResourceStrings.DecodeString(66165), ResourceStrings.DecodeString(66182) & descripcionAgrupablesSinPropinas & ResourceStrings.DecodeString(227), "", False, "", False, "", "", "", -1L)
        End If
        ' This runs whether or not any rows or differences were written, after the print rows have
        ' been saved.
        UpdatEstadoValidacionPedido(ResourceStrings.DecodeString(66492))
    End Sub

End Class
