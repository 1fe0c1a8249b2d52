' Writes a Peruvian electronic note as four pipe-delimited text files in the folder given to the
' constructor: a header (.NOT), item lines (.NTD), tax totals (.TRI) and legends (.LEY). The
' constructor only stores the emitter, the receiver, the detail DataSet, the totals and the motive
' data. GenerarDocumento must be called afterwards to fill NotaPeru objects from that state and
' write each file in turn. crearCadena turns one object into a single line by reading its
' properties, and crearArchivoTexto writes that text under a name built from the emitter id,
' document type, series and number.
Imports ComprobacionQR
Imports System.IO
Imports System.Globalization
Public Class NotaElectronicaPeru
    Dim cTipoDocumento As String
    Dim cNumDocumento As String = ""
    Dim cSerie As String = ""
    Dim cConsecutivo As String = ""
    Dim cTotOtrosCargos As Decimal
    Dim cTotServGravados As Decimal
    Dim cTotServExonerados As Decimal
    Dim cTotMercanciasGravadas As Decimal
    Dim cTotMercanciasExonerdas As Decimal
    Dim cTotGravados As Decimal
    Dim cTotExonerados As Decimal
    Dim cTotVenta As Decimal
    Dim cTotDescuentos As Decimal
    Dim cTotVentaNeta As Decimal
    Dim cTotImpuestos As Decimal
    Dim cTotComprobante As Decimal
    Dim cNomArchivoPDF As String = ""
    Dim cRutaArchivo As String = ""
    Dim cFecEmision As String
    Dim cHoraEmision As String
    Dim oEmisor As EmisorPV
    Dim oReceptor As ReceptorPV
    Dim dsDetalle As DataSet
    Dim cCodMoneda As String = ""
    Dim cContabilizar As String
    Dim cCodMotivo As String
    Dim cDesMotivo As String
    Dim cAfectado As String
    Dim cTipoAfectado As String
    ''' <summary>
    ''' Folder that crearArchivoTexto joins with a backslash and the file name, so all four files of
    ''' the note land there.
    ''' </summary>
    Dim cCarpeta As String

    Sub New(tipoDocumento As String, numeroConsecutivo As String, serie As String, emisor As EmisorPV, receptor As ReceptorPV, dsDetalle As DataSet, codigoMoneda As String, TotalServGravados As Decimal, TotalServExentos As Decimal, TotalMercanciasGravadas As Decimal, TotalMercanciasExentas As Decimal, TotalGravado As Decimal, TotalExento As Decimal, TotalVenta As Decimal, TotalDescuentos As Decimal, TotalVentaNeta As Decimal, TotalImpuesto As Decimal, TotalComprobante As Decimal, FechaEmision As String, HoraEmision As String, codMotivo As String, desMotivo As String, numDocAfectado As String, tipDocAfectado As String, carpeta As String)

        cTipoDocumento = tipoDocumento
        cNumDocumento = numeroConsecutivo
        cSerie = serie
        oEmisor = emisor
        oReceptor = receptor
        Me.dsDetalle = dsDetalle
        cCodMoneda = codigoMoneda
        ' FormatNumber returns the amount as text with two decimals, and assigning that text back
        ' to a Decimal parses it under the current culture, so each stored total keeps two
        ' decimals; for example, 12.3456 is stored as 12.35.
        cTotServGravados = FormatNumber(TotalServGravados, 2)
        cTotServExonerados = FormatNumber(TotalServExentos, 2)
        cTotMercanciasGravadas = FormatNumber(TotalMercanciasGravadas, 2)
        cTotMercanciasExonerdas = FormatNumber(TotalMercanciasExentas, 2)
        cTotGravados = FormatNumber(TotalGravado, 2)
        cTotExonerados = FormatNumber(TotalExento, 2)
        cTotVenta = FormatNumber(TotalVenta, 2)
        cTotDescuentos = FormatNumber(TotalDescuentos, 2)
        cTotVentaNeta = FormatNumber(TotalVentaNeta, 2)
        cTotImpuestos = FormatNumber(TotalImpuesto, 2)
        cTotComprobante = FormatNumber(TotalComprobante, 2)
        cFecEmision = FechaEmision
        cHoraEmision = HoraEmision
        cCodMotivo = codMotivo
        cDesMotivo = desMotivo
        cAfectado = numDocAfectado
        cTipoAfectado = tipDocAfectado
        cCarpeta = carpeta

    End Sub

    Public Sub GenerarDocumento()

        Dim nota As New NotaPeru.DocumentoElectronico
        Dim cabecera As New NotaPeru.Cabecera
        Dim detalle As NotaPeru.Detalle
        Dim tributo As NotaPeru.Tributo
        Dim leyenda As NotaPeru.Leyenda
        Dim nombreArchivo As String
        Dim archivoDetalles As String
        Dim archivoTributos As String
        Dim archivoLeyendas As String
        Dim numItemsReceptor As Integer

        ' Dates, receiver identity, currency and motive come straight from the constructor's
        ' values, while the operation type and the two version ids are fixed here.
        cabecera.tipOperacion = "0101"
        cabecera.fecEmision = cFecEmision
        cabecera.horEmision = cHoraEmision
        cabecera.fecVencimiento = "-"
        cabecera.codLocalEmisor = oEmisor.Ubicacion_Ciudad
        cabecera.tipDocUsuario = oReceptor.Identificacion_Tipo
        cabecera.numDocUsuario = oReceptor.Identificacion_Numero
        cabecera.rznSocialUsuario = oReceptor.Nombre
        cabecera.tipMoneda = cCodMoneda
        cabecera.codMotivo = cCodMotivo
        cabecera.desMotivo = cDesMotivo
        cabecera.numDocAfectado = cAfectado
        cabecera.tipDocAfectado = cTipoAfectado
        ' Amounts are written with the invariant culture, so a dot is the decimal separator
        ' whatever the current culture, and 12.50 is written as "12.50".
        cabecera.sumTotTributos = cTotImpuestos.ToString(CultureInfo.InvariantCulture)
        cabecera.sumTotValVenta = cTotVenta.ToString(CultureInfo.InvariantCulture)
        cabecera.sumPrecioVenta = cTotComprobante.ToString(CultureInfo.InvariantCulture)
        cabecera.sumDescTotal = cTotDescuentos.ToString(CultureInfo.InvariantCulture)
        ' Fields this note does not use are set to empty text rather than left unset, because
        ' crearCadena calls ToString on every property value.
        cabecera.sumOtrosCargos = ""
        cabecera.sumTotalAnticipos = ""
        ' Both sumImpVenta and sumPrecioVenta carry the same comprobante total.
        cabecera.sumImpVenta = cTotComprobante.ToString(CultureInfo.InvariantCulture)
        cabecera.ublVersionId = "2.1"
        cabecera.customizationId = "2.0"

        nota.cabecera = cabecera

        ' With emitter id "20100", type "07", series "F001" and number "123", the base name is
        ' "20100-07-F001-123", and each file adds its own extension.
        nombreArchivo = oEmisor.Identificacion_Numero & "-" & cTipoDocumento & "-" & cSerie & "-" & cNumDocumento
        ' The header file is written before the detail rows are read, so it already exists if the
        ' detail loop then fails.
        crearArchivoTexto(nombreArchivo & ".NOT", crearCadena(nota.cabecera))

        nota.detalle = New List(Of NotaPeru.Detalle)

        ' Requires the DataSet to hold a table named "Table", the default name a DataAdapter gives
        ' its first filled table, with one row per item.
        For Each fila As DataRow In dsDetalle.Tables("Table").Rows

            detalle = New NotaPeru.Detalle
            detalle.codUnidadMedida = fila("TipoUnidadMedida").ToString
            ' Numeric cells are converted from text that uses a dot for thousands and a comma for
            ' decimals: "1.234,50" loses its dot and becomes "1234.50".
            detalle.ctdUnidadItem = fila("Cantidad").ToString().Replace(".", "").Replace(",", ".")
            detalle.codProducto = fila("CodigoMercaderia").ToString
            detalle.codProductoSUNAT = "-"
            detalle.desItem = fila("Detalle").ToString
            detalle.mtoValorUnitario = fila("PrecioUnitario").ToString().Replace(".", "").Replace(",", ".")
            detalle.sumTotTributosItem = fila("ImpuestoNeto").ToString().Replace(".", "").Replace(",", ".")
            ' The IGV code, name and type come from the same three pFunciones lookups that the tax
            ' total uses further down.
            detalle.codTriIGV = pFunciones.ObtenerCodigoTributo("IGV")
            detalle.mtoIgvItem = fila("ImpuestoNeto").ToString().Replace(".", "").Replace(",", ".")
            detalle.mtoBaseIgvItem = fila("MontoTotal").ToString().Replace(".", "").Replace(",", ".")
            detalle.nomTributoIgvItem = pFunciones.ObtenerNombreTributo("IGV")
            detalle.codTipTributoIgvItem = pFunciones.ObtenerTipoTributo("IGV")
            detalle.tipAfeIGV = "IGV"
            detalle.porIgvItem = fila("IVA").ToString().Replace(".", "").Replace(",", ".")
            ' The ISC, other-tax and ICBPER groups are filled with "-" codes and empty amounts, so
            ' every item line keeps the same number of fields.
            detalle.codTriISC = "-"
            detalle.mtoIscItem = ""
            detalle.mtoBaseIscItem = ""
            detalle.nomTributoIscItem = ""
            detalle.codTipTributoIscItem = ""
            detalle.tipSisISC = ""
            detalle.porIscItem = ""
            detalle.codTriOtro = "-"
            detalle.mtoTriOtroItem = ""
            detalle.mtoBaseTriOtroItem = ""
            detalle.nomTributoOtroItem = ""
            detalle.codTipTributoOtroItem = ""
            detalle.porTriOtroItem = ""
            detalle.codTriIcbper = "-"
            detalle.mtoTriIcbperItem = ""
            detalle.ctdBolsasTriIcbperItem = ""
            detalle.nomTributoIcbperItem = ""
            detalle.codTipTributoIcbperItem = ""
            detalle.mtoTriIcbperUnidad = ""
            ' Unit sale price reuses PrecioUnitario, and the sale value reuses MontoTotal, the
            ' same column that gives the IGV base.
            detalle.mtoPrecioVentaUnitario = fila("PrecioUnitario").ToString().Replace(".", "").Replace(",", ".")
            detalle.mtoValorVentaItem = fila("MontoTotal").ToString().Replace(".", "").Replace(",", ".")
            detalle.mtoValorReferencialUnitario = ""
            nota.detalle.Add(detalle)

        Next

        ' The counter adds a line break after every item except the last: with three items, 3 > 1
        ' and 3 > 2 add breaks, while 3 > 3 does not.
        numItemsReceptor = 1

        archivoDetalles = ""

        For Each itemReceptor In nota.detalle

            archivoDetalles &= crearCadena(itemReceptor)

            If nota.detalle.Count > numItemsReceptor Then
                archivoDetalles &= vbCrLf
            End If

            numItemsReceptor = numItemsReceptor + 1
        Next

        crearArchivoTexto(nombreArchivo & ".NTD", archivoDetalles)

        nota.tributos = New List(Of NotaPeru.Tributo)

        ' A single IGV entry sums the whole note: the taxable base is cTotVenta and the tax is
        ' cTotImpuestos, both written with the invariant culture like the header amounts.
        tributo = New NotaPeru.Tributo
        tributo.ideTributo = pFunciones.ObtenerCodigoTributo("IGV")
        tributo.nomTributo = pFunciones.ObtenerNombreTributo("IGV")
        tributo.codTipTributo = pFunciones.ObtenerTipoTributo("IGV")
        tributo.mtoBaseImponible = cTotVenta.ToString(CultureInfo.InvariantCulture)
        tributo.mtoTributo = cTotImpuestos.ToString(CultureInfo.InvariantCulture)
        nota.tributos.Add(tributo)

        archivoTributos = ""

        For Each itemtributo In nota.tributos
            archivoTributos &= crearCadena(itemtributo)
        Next

        crearArchivoTexto(nombreArchivo & ".TRI", archivoTributos)


        nota.leyendas = New List(Of NotaPeru.Leyenda)

        ' Legend code "1000" holds the comprobante total written out in words by
        ' Conversion.Enletras.
        leyenda = New NotaPeru.Leyenda
        leyenda.codLeyenda = "1000"
        leyenda.desLeyenda = Conversion.Enletras(cTotComprobante)
        nota.leyendas.Add(leyenda)

        archivoLeyendas = ""

        For Each itemleyenda In nota.leyendas
            archivoLeyendas &= crearCadena(itemleyenda)
        Next

        crearArchivoTexto(nombreArchivo & ".LEY", archivoLeyendas)


    End Sub

    ''' <summary>
    ''' Builds one line from any object by reading its public properties through reflection and
    ''' appending each value's text followed by a pipe. The line therefore ends in a pipe:
    ''' properties "X" and "" give "X||". Every property must hold a value, since ToString is called
    ''' on each one.
    ''' </summary>
    Public Function crearCadena(obj As Object) As String

        Dim Resultado As String = ""
        Dim Tipo = obj.GetType()
        Dim Propiedades = Tipo.GetProperties()

        For Each prop In Propiedades
            Resultado &= prop.GetValue(obj, Nothing).ToString & "|"
        Next

        Return Resultado

    End Function

    Public Sub crearArchivoTexto(nomArchivo As String, texto As String)
        Dim sfile As System.IO.StreamWriter
        ' Opens in overwrite mode. Running this again for the same document replaces the
        ' existing files instead of adding lines to them.
        sfile = My.Computer.FileSystem.OpenTextFileWriter(cCarpeta & "\" & nomArchivo, False)
        ' WriteLine adds a line break after the text, so each file, including the .NTD file, ends
        ' with one break after its last line.
        sfile.WriteLine(texto)
        sfile.Close()
    End Sub


End Class
