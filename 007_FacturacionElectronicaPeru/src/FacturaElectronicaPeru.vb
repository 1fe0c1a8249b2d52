' Turns one invoice's totals and detail rows into four pipe-delimited text files in a folder. The
' constructor stores the header data and rounds each total to two decimals, taking the tax out of
' the sale and document totals. GenerarDocumento then fills the FacturaPeru header, detail,
' tribute and legend objects in that order, writing each group as soon as it is built. crearCadena
' flattens each object by joining its public property values with pipes. crearArchivoTexto writes
' the text under a shared base name plus a per-group extension.
Imports System.IO

Public Class FacturaElectronicaPeru
    Private TipoDoc As String
    Private NumeroConsecutivo As String = ""
    Private Serie As String = ""
    Private Emisor As EmisorPV
    Private Receptor As ReceptorPV
    Private PaisReceptor As String = ""
    Private CodigoActividad As String = ""
    Private Sucursal As String = ""
    ''' <summary>
    ''' Source of the invoice lines; GenerarDocumento reads only the table named by
    ''' DatosMaestro.Item_MultipleBase3.
    ''' </summary>
    Private dsDetalle As DataSet
    Private CodigoMoneda As String = ""
    Private TipoCambio As Decimal
    Private TotalServGravados, TotalServExentos, TotalMercanciasGravadas, TotalMercanciasExentas, TotalGravado, TotalExento, TotalVenta, TotalDescuentos, TotalVentaNeta, TotalImpuesto, TotalComprobante As Decimal
    Private codigoSeguridadQR As String
    Private FechaEmision As String
    Private HoraEmision As String
    ''' <summary>
    ''' Output folder; every generated file is written directly inside it.
    ''' </summary>
    Private Carpeta As String
    
    ''' <summary>
    ''' Stores everything GenerarDocumento needs, so construction must come first; nothing is
    ''' written until GenerarDocumento runs.
    ''' </summary>
    Sub New(tipoDocumento As String, numeroConsecutivo As String, serie As String, emisor As EmisorPV, receptor As ReceptorPV, dsDetalle As DataSet, codigoMoneda As String, TotalServGravados As Decimal, TotalServExentos As Decimal, TotalMercanciasGravadas As Decimal, TotalMercanciasExentas As Decimal, TotalGravado As Decimal, TotalExento As Decimal, TotalVenta As Decimal, TotalDescuentos As Decimal, TotalVentaNeta As Decimal, TotalImpuesto As Decimal, TotalComprobante As Decimal, FechaEmision As String, HoraEmision As String, carpeta As String)
        Me.TipoDoc = tipoDocumento
        Me.NumeroConsecutivo = numeroConsecutivo
        Me.Serie = serie
        Me.Emisor = emisor
        Me.Receptor = receptor
        Me.dsDetalle = dsDetalle
        Me.CodigoMoneda = codigoMoneda
        ' FormatNumber returns text with two decimals, which is converted back into the Decimal
        ' field, so each total is rounded to two places, e.g. 10.456 becomes 10.46.
        Me.TotalServGravados = FormatNumber(TotalServGravados, 2)
        Me.TotalServExentos = FormatNumber(TotalServExentos, 2)
        Me.TotalMercanciasGravadas = FormatNumber(TotalMercanciasGravadas, 2)
        Me.TotalMercanciasExentas = FormatNumber(TotalMercanciasExentas, 2)
        Me.TotalGravado = FormatNumber(TotalGravado, 2)
        Me.TotalExento = FormatNumber(TotalExento, 2)
        ' Stored sale total is net of tax: with TotalVenta 118 and TotalImpuesto 18 the field
        ' holds 100. TotalComprobante below gets the same subtraction.
        Me.TotalVenta = FormatNumber(TotalVenta - TotalImpuesto, 2)
        Me.TotalDescuentos = FormatNumber(TotalDescuentos, 2)
        Me.TotalVentaNeta = FormatNumber(TotalVentaNeta, 2)
        Me.TotalImpuesto = FormatNumber(TotalImpuesto, 2)
        Me.TotalComprobante = FormatNumber(TotalComprobante - TotalImpuesto, 2)
        Me.FechaEmision = FechaEmision
        Me.HoraEmision = HoraEmision
        Me.Carpeta = carpeta

    End Sub
    
    ''' <summary>
    ''' Builds the header, details, tributes and legend in that order, each followed at once by its
    ''' own file write. If a later step throws, the files already written stay on disk.
    ''' </summary>
    Sub GenerarDocumento()
        Dim Factura As New FacturaPeru.DocumentoElectronico
        Dim Cabecera As New FacturaPeru.Cabecera
        Cabecera.tipOperacion = DatosMaestro.TipoTarjeta.TipoOperacion_PagoCuentaTerceros
        Cabecera.fecEmision = FechaEmision
        Cabecera.horEmision = HoraEmision
        Cabecera.fecVencimiento = DatosMaestro.Item_Dos
        Cabecera.codLocalEmisor = Emisor.Ubicacion_Ciudad
        'Receptor
        Cabecera.tipDocUsuario = Receptor.Identificacion_Tipo
        Cabecera.numDocUsuario = Receptor.Identificacion_Numero
        Cabecera.rznSocialUsuario = Receptor.Nombre
        Cabecera.tipMoneda = CodigoMoneda
        'Datos Generales Factura Totales ver.AyudaDesarrollo documento Factura
        Cabecera.sumTotTributos = TotalImpuesto.ToString.Replace(",", "").Replace(".00", ",")
        Cabecera.sumTotValVenta = TotalVenta.ToString.Replace(",", "").Replace(".00", ",")
        Cabecera.sumPrecioVenta = TotalComprobante.ToString.Replace(",", "").Replace(".00", ",")
        Cabecera.sumDescTotal = TotalDescuentos.ToString.Replace(",", "").Replace(".00", ",")
        Cabecera.sumOtrosCargos = DatosMaestro.Item_Nueve
        Cabecera.sumTotalAnticipos = DatosMaestro.Item_Nueve
        ' Filled from the same net TotalComprobante as sumPrecioVenta, so both columns always
        ' carry the same amount.
        Cabecera.sumImpVenta = TotalComprobante.ToString.Replace(",", "").Replace(".00", ",")
        Cabecera.ublVersionId = DatosMaestro.Version_DosCero
        Cabecera.customizationId = DatosMaestro.CiustomizationID
        Factura.cabecera = Cabecera

        ' Base name shared by all four files: emitter id, document type, series and consecutive
        ' number, with the DatosMaestro.Item_Dos constant placed between each part.
        Dim nombreArchivo As String = Emisor.Identificacion_Numero & DatosMaestro.Item_Dos & TipoDoc & DatosMaestro.Item_Dos & Serie & DatosMaestro.Item_Dos & NumeroConsecutivo
        crearArchivoTexto(nombreArchivo & DatosMaestro.ExtensionDocumento_Cabecera, crearCadena(Factura.cabecera))

        Dim numero As Integer = 1
        Dim cadenaDetalle As String = ""

        Factura.detalle = New List(Of FacturaPeru.Detalle)
        Dim Detalle As FacturaPeru.Detalle

        ' One Detalle per row, in row order; column names come from DatosMaestro constants except
        ' the tax column, which is named literally.
        For Each fila As DataRow In dsDetalle.Tables(DatosMaestro.Item_MultipleBase3).Rows
            Detalle = New FacturaPeru.Detalle
            Detalle.codUnidadMedida = fila(DatosMaestro.Item_CincoMil).ToString
            Detalle.ctdUnidadItem = fila(DatosMaestro.Item_Cuatrocientos_Treinta_Ocho).ToString.Replace(",", "").Replace(".00", ",")
            Detalle.codProducto = fila(DatosMaestro.Item_Tres_MilTressientos_Once_Cuatro).ToString
            Detalle.codProductoSUNAT = DatosMaestro.Item_Dos
            Detalle.desItem = fila(DatosMaestro.Item_Tres_MilQuinientos_OchentaOcho).ToString
            Detalle.mtoValorUnitario = fila(DatosMaestro.Item_Tres_MilNovecietos_VeintiUno).ToString.Replace(",", "").Replace(".00", ",")
            ' The row's ImpuestoTotal fills both the per-item tax total and the IGV amount, so the
            ' two always match.
            Detalle.sumTotTributosItem = fila("ImpuestoTotal").ToString.Replace(",", "").Replace(".00", ",")
            Detalle.codTriIGV = DatosMaestro.TipoImpuesto.IdTributo(DatosMaestro.TipoImpuesto.TipoImpuesto_Dos)
            Detalle.mtoIgvItem = fila("ImpuestoTotal").ToString.Replace(",", "").Replace(".00", ",")
            Detalle.mtoBaseIgvItem = fila(DatosMaestro.Item_Tres_MilNovecietos_VeintiUno).ToString.Replace(",", "").Replace(".00", ",")
            Detalle.nomTributoIgvItem = DatosMaestro.TipoImpuesto.NombreImpuesto(DatosMaestro.TipoImpuesto.TipoImpuesto_Dos) 'me trae el nombre del impuesto
            Detalle.codTipTributoIgvItem = DatosMaestro.TipoImpuesto.CodigoTributo(DatosMaestro.TipoImpuesto.TipoImpuesto_Dos)
            Detalle.tipAfeIGV = DatosMaestro.TipoImpuesto.TipoImpuesto_Dos
            Detalle.porIgvItem = fila(DatosMaestro.Item_T_U_C_U).ToString.Replace(",", "").Replace(".00", ",")
            Detalle.codTriISC = DatosMaestro.Item_Dos
            'ISC
            Detalle.mtoIscItem = ""
            Detalle.mtoBaseIscItem = ""
            Detalle.nomTributoIscItem = ""
            Detalle.codTipTributoIscItem = ""
            Detalle.tipSisISC = ""
            Detalle.porIscItem = ""
            'otros
            Detalle.codTriOtro = DatosMaestro.Item_Dos
            Detalle.mtoTriOtroItem = ""
            Detalle.mtoBaseTriOtroItem = ""
            Detalle.nomTributoOtroItem = ""
            Detalle.codTipTributoOtroItem = ""
            Detalle.porTriOtroItem = ""
            'ICBPER
            Detalle.codTriIcbper = DatosMaestro.Item_Dos
            Detalle.mtoTriIcbperItem = ""
            Detalle.ctdBolsasTriIcbperItem = ""
            Detalle.nomTributoIcbperItem = ""
            Detalle.codTipTributoIcbperItem = ""
            Detalle.mtoTriIcbperUnidad = ""
            ' Unit value, IGV base and unit sale price all come from the same row column.
            Detalle.mtoPrecioVentaUnitario = fila(DatosMaestro.Item_Tres_MilNovecietos_VeintiUno).ToString.Replace(",", "").Replace(".00", ",")
            Detalle.mtoValorVentaItem = fila(DatosMaestro.Item_CuatroMil).ToString.Replace(",", "").Replace(".00", ",")
            Detalle.mtoValorReferencialUnitario = DatosMaestro.Item_Nueve
            Factura.detalle.Add(Detalle)

        Next
        ' numero counts the details already joined, so a line break goes only between entries.
        ' With three details, breaks follow the first and second but not the third.
        For Each Detalle In Factura.detalle
            cadenaDetalle = cadenaDetalle + crearCadena(Detalle)
            If Factura.detalle.Count > numero Then
                cadenaDetalle += DatosMaestro.Item_SaltonLinea
            End If
            numero += 1
        Next
        ' With no detail rows the string stays empty and the file holds only the line terminator
        ' added by WriteLine.
        crearArchivoTexto(nombreArchivo & DatosMaestro.ExtensionDocumento_Detalle, cadenaDetalle)

        Factura.tributos = New List(Of FacturaPeru.Tributo)
        Dim Tributo As New FacturaPeru.Tributo
        Tributo.ideTributo = DatosMaestro.TipoImpuesto.IdTributo(DatosMaestro.TipoImpuesto.TipoImpuesto_Dos)
        Tributo.nomTributo = DatosMaestro.TipoImpuesto.NombreImpuesto(DatosMaestro.TipoImpuesto.TipoImpuesto_Dos)
        Tributo.codTipTributo = DatosMaestro.TipoImpuesto.CodigoTributo(DatosMaestro.TipoImpuesto.TipoImpuesto_Dos)
        ' A single tribute whose base is the net sale total (tax already subtracted in the
        ' constructor) and whose amount is the total tax.
        Tributo.mtoBaseImponible = TotalVenta.ToString.Replace(",", "").Replace(".00", ",")
        Tributo.mtoTributo = TotalImpuesto.ToString.Replace(",", "").Replace(".00", ",")
        Factura.tributos.Add(Tributo)

        Dim cadenaTributo As String = ""
        For Each Tributo In Factura.tributos
            cadenaTributo = cadenaTributo + crearCadena(Tributo)
        Next
        crearArchivoTexto(nombreArchivo & DatosMaestro.ExtensionDocumento_Tributo, cadenaTributo)

        Factura.leyendas = New List(Of FacturaPeru.Leyenda)
        Dim leyenda As New FacturaPeru.Leyenda
        leyenda.codLeyenda = DatosMaestro.CodigoLeyenda
        ' Enletras receives the net TotalComprobante Decimal itself, not the comma-substituted
        ' text used in the other files.
        leyenda.desLeyenda = Conversion.Enletras(TotalComprobante)
        Factura.leyendas.Add(leyenda)

        Dim cadenaLeyenda As String = ""
        For Each i As FacturaPeru.Leyenda In Factura.leyendas
            cadenaLeyenda = cadenaLeyenda + crearCadena(i)
        Next
        crearArchivoTexto(nombreArchivo & DatosMaestro.ExtensionDocumento_Leyenda, cadenaLeyenda)

    End Sub

    ''' <summary>
    ''' Concatenates every public property value of obj, each followed by a pipe, so a
    ''' three-property object yields "a|b|c|". Field order follows the order GetProperties returns.
    ''' </summary>
    Function crearCadena(obj As Object) As String
        Dim cadena As String = ""
        Dim Type As Type
        Type = obj.GetType()
        Dim listaPropiedades As Reflection.PropertyInfo()
        listaPropiedades = Type.GetProperties()
        For Each propiedad As Reflection.PropertyInfo In listaPropiedades
            ' A property holding Nothing makes ToString throw, aborting the whole string.
            cadena = cadena + propiedad.GetValue(obj, Nothing).ToString + "|"
        Next
        Return cadena
    End Function
    Sub crearArchivoTexto(nomArchivo As String, texto As String)
        ' The False argument overwrites any existing file with the same name instead of appending
        ' to it.
        Dim contentFile As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(Carpeta + "\" + nomArchivo, False)
        ' WriteLine adds a line terminator after the text, so every file ends with a newline.
        contentFile.WriteLine(texto)
        contentFile.Close()
    End Sub

End Class
