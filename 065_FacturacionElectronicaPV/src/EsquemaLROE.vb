' Builds an XML listing of issued invoices from an EmisorPV, a DataSet and six header strings
' given at construction. In each class, CreaXMLFacturaElectronica writes through an XmlTextWriter
' into an in-memory stream, using one of two private builders chosen by the esEmpresa flag. It
' then rewinds the stream and parses it into the XmlDocument it returns. Both builders write the
' same header and one LRFacturasEmitidas element per row of the "tBaiHeader" table; they differ
' only in whether each entry also carries the issuer NIF.
Imports System.IO
Imports System.Xml
Public Class EsquemaLROE

    Dim doc As XmlDocument
    Dim memStream As MemoryStream

    ''' <summary>
    ''' Supplies the NIF and name written once under ObligadoTributario in the header.
    ''' </summary>
    Dim mEmisor As EmisorPV

    ''' <summary>
    ''' Only its "tBaiHeader" table is read, and each row becomes one invoice entry.
    ''' </summary>
    Dim dsTick As DataSet
    'Llevaran los datos de la cabecera del LROE
    Dim mModelo As String
    Dim mCapitulo As String
    Dim mSubCapitulo As String
    Dim mOperacion As String
    Dim mVersion As String
    Dim mEjercicio As String

    ''' <summary>
    ''' True selects the layout whose entries hold only IDFactura; False adds an IDEmisorFactura
    ''' block to each entry.
    ''' </summary>
    Dim esEmpresa As Boolean

#Region "Constructor"
    ''' <summary>
    ''' Stores every argument as given with no checks, so a null emisor or DataSet only fails later,
    ''' when the XML is built.
    ''' </summary>
    Public Sub New(ByVal emisor As EmisorPV, dsTicketbai As DataSet, ByVal modelo As String, ByVal capitulo As String, ByVal subcapitulo As String, ByVal operacion As String, ByVal version As String, ByVal ejercicio As String, ByVal esEmpresa As Boolean)
        mEmisor = emisor
        Me.dsTick = dsTicketbai
        Me.mModelo = modelo
        Me.mCapitulo = capitulo
        Me.mSubCapitulo = subcapitulo
        Me.mOperacion = operacion
        Me.mVersion = version
        Me.mEjercicio = ejercicio
        Me.esEmpresa = esEmpresa
    End Sub
#End Region




#Region "ESTRUCTURA XML BÁSICA DE LA FACTURA"
    ''' <summary>
    ''' Example: with esEmpresa False and two rows in "tBaiHeader", the result holds the root, then
    ''' Cabecera, then a Facturas element with two LRFacturasEmitidas entries in row order, each
    ''' with IDFactura and IDEmisorFactura/NIF.
    ''' </summary>
    Public Function CreaXMLFacturaElectronica() As XmlDocument
        Try
            ' A fresh stream is created on each call, so calling again builds a new document
            ' instead of appending to earlier output.
            memStream = New MemoryStream
            Dim writer = New XmlTextWriter(memStream, System.Text.Encoding.UTF8)
            Dim doc As XmlDocument = New XmlDocument()
            If esEmpresa Then
                crearListadoFacturasJunto(writer)
            Else
                crearListadoFacturas(writer)
            End If

            ' The builders flush before returning, so the stream already holds the whole document;
            ' without rewinding to position 0, Load would start at the end and find no root
            ' element.
            memStream.Seek(0, System.IO.SeekOrigin.Begin)
            doc.Load(memStream)
            ' Closing the XmlTextWriter also closes the memory stream, so this must stay after
            ' Load.
            writer.Close()
            Return doc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Sub crearListadoFacturas(ByVal writer As XmlTextWriter)
        Try
            ' Because the writer was given UTF8, the declaration states that encoding.
            writer.WriteStartDocument()
            writer.WriteStartElement("LROE_PJ_240_Fact_Emitidas")
            ' This xmlns attribute sets the default namespace for the root and for every element
            ' written beneath it.
            writer.WriteAttributeString("xmlns", "https://www.batuz.eus/fitxategiak/batuz/ticketbai/sinadura_elektronikoaren_zehaztapenak_especificaciones_de_firma_electronica_v1_0.pdf")

            writer.WriteStartElement("Cabecera")
            writer.WriteElementString("ModeloFactura", mModelo)
            writer.WriteElementString("CapituloLRFacturasEmitidas", mCapitulo)
            writer.WriteElementString("SubcapituloLRFacturasEmitidas", mSubCapitulo)
            writer.WriteElementString("Operacion", mOperacion)
            writer.WriteElementString("Version", mVersion)
            writer.WriteElementString("Ejercicio", mEjercicio)
            writer.WriteStartElement("ObligadoTributario")
            writer.WriteElementString("NIF", mEmisor.Identificacion_Numero)
            writer.WriteElementString("ApellidosNombreRazonSocial", mEmisor.Nombre)
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteStartElement("Facturas")
            ' An empty table yields an empty Facturas element. A missing table makes Tables(...)
            ' return Nothing, and the loop then throws.
            For Each drTicket As DataRow In dsTick.Tables("tBaiHeader").Rows
                writer.WriteStartElement("LRFacturasEmitidas")
                ' The column value is converted implicitly to String, and a DBNull value fails
                ' that conversion.
                writer.WriteElementString("IDFactura", drTicket("tbh_invoice"))
                writer.WriteStartElement("IDEmisorFactura")
                writer.WriteStartElement("NIF")
                writer.WriteString(drTicket("tbh_cpr_company_taxpayer_id"))
                writer.WriteEndElement()
                writer.WriteEndElement() 'cerramos IDEmisorFactura
                writer.WriteEndElement() 'cerramos LRFacturasEmitidas
            Next
            writer.WriteEndElement() 'cerramos Facturas
            ' WriteEndDocument closes the root element, which is still open and is never closed
            ' explicitly.
            writer.WriteEndDocument()
            ' Flush pushes buffered output into the memory stream so CreaXMLFacturaElectronica can
            ' read it back.
            writer.Flush()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes the same declaration, root and Cabecera as crearListadoFacturas; only the content of
    ''' each invoice differs.
    ''' </summary>
    Private Sub crearListadoFacturasJunto(ByVal writer As XmlTextWriter)
        Try
            writer.WriteStartDocument()
            writer.WriteStartElement("LROE_PJ_240_Fact_Emitidas")
            writer.WriteAttributeString("xmlns", "https://www.batuz.eus/fitxategiak/batuz/ticketbai/sinadura_elektronikoaren_zehaztapenak_especificaciones_de_firma_electronica_v1_0.pdf")

            writer.WriteStartElement("Cabecera")
            writer.WriteElementString("ModeloFactura", mModelo)
            writer.WriteElementString("CapituloLRFacturasEmitidas", mCapitulo)
            writer.WriteElementString("SubcapituloLRFacturasEmitidas", mSubCapitulo)
            writer.WriteElementString("Operacion", mOperacion)
            writer.WriteElementString("Version", mVersion)
            writer.WriteElementString("Ejercicio", mEjercicio)
            writer.WriteStartElement("ObligadoTributario")
            writer.WriteElementString("NIF", mEmisor.Identificacion_Numero)
            writer.WriteElementString("ApellidosNombreRazonSocial", mEmisor.Nombre)
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteStartElement("Facturas")
            For Each drTicket As DataRow In dsTick.Tables("tBaiHeader").Rows
                writer.WriteStartElement("LRFacturasEmitidas")
                ' Entries here carry IDFactura alone, so tbh_cpr_company_taxpayer_id is never read
                ' in this layout.
                writer.WriteElementString("IDFactura", drTicket("tbh_invoice"))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement() 'cerramos Facturas
            writer.WriteEndDocument()
            writer.Flush()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

End Class


''' <summary>
''' Writes the same elements and header fields as EsquemaLROE, so its output differs from that class
''' only through the constructor arguments, such as the operacion value.
''' </summary>
Public Class EsquemaModificacionLROE

    Dim doc As XmlDocument
    Dim memStream As MemoryStream

    Dim mEmisor As EmisorPV
    Dim dsTick As DataSet
    'Llevaran los datos de la cabecera del LROE
    Dim mModelo As String
    Dim mCapitulo As String
    Dim mSubCapitulo As String
    Dim mOperacion As String
    Dim mVersion As String
    Dim mEjercicio As String
    ''' <summary>
    ''' Chooses between the IDFactura-only layout (True) and the layout that also writes
    ''' IDEmisorFactura (False).
    ''' </summary>
    Dim esEmpresa As Boolean

#Region "Constructor"
    ''' <summary>
    ''' Copies every argument into fields unchanged; nothing is validated until the XML is built.
    ''' </summary>
    Public Sub New(ByVal emisor As EmisorPV, dsTicketbai As DataSet, ByVal modelo As String, ByVal capitulo As String, ByVal subcapitulo As String, ByVal operacion As String, ByVal version As String, ByVal ejercicio As String, ByVal esEmpresa As Boolean)
        mEmisor = emisor
        Me.dsTick = dsTicketbai
        Me.mModelo = modelo
        Me.mCapitulo = capitulo
        Me.mSubCapitulo = subcapitulo
        Me.mOperacion = operacion
        Me.mVersion = version
        Me.mEjercicio = ejercicio
        Me.esEmpresa = esEmpresa
    End Sub
#End Region


#Region "ESTRUCTURA XML BÁSICA DE LA FACTURA"
    ''' <summary>
    ''' The same rule applies here: a new stream and a new document are made on every call, and any
    ''' exception propagates.
    ''' </summary>
    Public Function CreaXMLFacturaElectronica() As XmlDocument
        Try
            memStream = New MemoryStream
            Dim writer = New XmlTextWriter(memStream, System.Text.Encoding.UTF8)
            Dim doc As XmlDocument = New XmlDocument()

            If esEmpresa Then
                crearListadoFacturasJunto(writer)
            Else
                crearListadoFacturas(writer)
            End If

            ' Load needs the stream at position 0; the builder's Flush has already written all
            ' bytes into the stream.
            memStream.Seek(0, System.IO.SeekOrigin.Begin)
            doc.Load(memStream)
            ' Closing the writer also closes memStream, which is why this follows Load.
            writer.Close()
            Return doc
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Sub crearListadoFacturas(ByVal writer As XmlTextWriter)
        Try
            writer.WriteStartDocument()
            writer.WriteStartElement("LROE_PJ_240_Fact_Emitidas")
            ' Every element below the root inherits this default namespace.
            writer.WriteAttributeString("xmlns", "https://www.batuz.eus/fitxategiak/batuz/ticketbai/sinadura_elektronikoaren_zehaztapenak_especificaciones_de_firma_electronica_v1_0.pdf")

            writer.WriteStartElement("Cabecera")
            writer.WriteElementString("ModeloFactura", mModelo)
            writer.WriteElementString("CapituloLRFacturasEmitidas", mCapitulo)
            writer.WriteElementString("SubcapituloLRFacturasEmitidas", mSubCapitulo)
            writer.WriteElementString("Operacion", mOperacion)
            writer.WriteElementString("Version", mVersion)
            writer.WriteElementString("Ejercicio", mEjercicio)
            writer.WriteStartElement("ObligadoTributario")
            writer.WriteElementString("NIF", mEmisor.Identificacion_Numero)
            writer.WriteElementString("ApellidosNombreRazonSocial", mEmisor.Nombre)
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteStartElement("Facturas")
            ' Rows are written in table order; zero rows leave Facturas empty.
            For Each drTicket As DataRow In dsTick.Tables("tBaiHeader").Rows
                writer.WriteStartElement("LRFacturasEmitidas")
                writer.WriteElementString("IDFactura", drTicket("tbh_invoice"))
                writer.WriteStartElement("IDEmisorFactura")
                writer.WriteStartElement("NIF")
                ' WriteString escapes markup characters in the taxpayer ID; a DBNull value fails
                ' the implicit String conversion.
                writer.WriteString(drTicket("tbh_cpr_company_taxpayer_id"))
                writer.WriteEndElement()
                writer.WriteEndElement() 'cerramos IDEmisorFactura
                writer.WriteEndElement() 'cerramos LRFacturasEmitidas
            Next
            writer.WriteEndElement() 'cerramos Facturas
            ' Closes the root element, which was left open, and ends the document.
            writer.WriteEndDocument()
            ' Without this Flush, buffered output could be missing from the stream when it is
            ' rewound and loaded.
            writer.Flush()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Same header as the other builder, with shorter invoice entries.
    ''' </summary>
    Private Sub crearListadoFacturasJunto(ByVal writer As XmlTextWriter)
        Try
            writer.WriteStartDocument()
            writer.WriteStartElement("LROE_PJ_240_Fact_Emitidas")
            writer.WriteAttributeString("xmlns", "https://www.batuz.eus/fitxategiak/batuz/ticketbai/sinadura_elektronikoaren_zehaztapenak_especificaciones_de_firma_electronica_v1_0.pdf")

            writer.WriteStartElement("Cabecera")
            writer.WriteElementString("ModeloFactura", mModelo)
            writer.WriteElementString("CapituloLRFacturasEmitidas", mCapitulo)
            writer.WriteElementString("SubcapituloLRFacturasEmitidas", mSubCapitulo)
            writer.WriteElementString("Operacion", mOperacion)
            writer.WriteElementString("Version", mVersion)
            writer.WriteElementString("Ejercicio", mEjercicio)
            writer.WriteStartElement("ObligadoTributario")
            writer.WriteElementString("NIF", mEmisor.Identificacion_Numero)
            writer.WriteElementString("ApellidosNombreRazonSocial", mEmisor.Nombre)
            writer.WriteEndElement()
            writer.WriteEndElement()

            writer.WriteStartElement("Facturas")
            For Each drTicket As DataRow In dsTick.Tables("tBaiHeader").Rows
                writer.WriteStartElement("LRFacturasEmitidas")
                ' Each entry holds only the tbh_invoice value, converted implicitly to String.
                writer.WriteElementString("IDFactura", drTicket("tbh_invoice"))
                writer.WriteEndElement()
            Next
            writer.WriteEndElement() 'cerramos Facturas
            writer.WriteEndDocument()
            writer.Flush()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

End Class
