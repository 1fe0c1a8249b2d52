' Builds an annulment resend XML document for an earlier invoice and returns it as an XmlDocument.
' The constructor stores the issuer, series, consecutive number, signature value, program and
' licence data, and the details of the previous invoice in fields. CreaXMLFacturaElectronica opens
' an in-memory UTF-8 writer and passes it to the private writer routine. That routine streams the
' element tree from those fields and flushes the writer. The stream is then rewound and loaded
' back as a DOM.
Imports System.Xml
Imports System.IO
Public Class FacturaAnulacionReenvioVF

    Dim xmlFactura As XmlDocument
    Dim StreamXML As MemoryStream
    Dim NumeroConsecutivo As String = ""
    Dim huella As String = ""
    Dim emisor As EmisorPV
    Dim Receptor As ReceptorPV
    Dim serie As String
    Dim Licencia As String
    Dim Nombre_ProgInfor As String
    Dim conClienteCorreo As Boolean
    Dim cifEmpresa As String
    Dim NumeroFacturaAnterior As Long
    Dim SerieFacturaAnterior As String
    Dim FechaFacturaAnterior As String
    Dim signatureAnterior As String
    Dim VersionProg As String

    Private m_CodImponible As String = ""
    Private m_TipoDocumento As String = ""
    Private m_CodigoMoneda As String = ""

    '20190807
    Private CodigoHusoHorarioPorFechaEquipo As String = "CRI"

    Private dsDatosReceptor As DataSet
    Private dsLineasFactura As DataSet
    Private PrefijoEmpresa As String = ""

    Private TotalVenta As Decimal
    Private TotalDescuentos As Decimal
    Private SubTotal As Decimal
    Private TotalImpuestoVenta As Decimal
    Private MontoTotalLinea As Decimal
    Private TotalMercanciasGravadas As Decimal
    Private TotalMercanciasExentas As Decimal
    Private TotalGravados As Decimal
    Private totalVentaNeta As Decimal
    Private TotalExonerado As Decimal
    Private TotalComprobante As Decimal
    Private TotalNoSujeta As Decimal

    ''' <summary>
    ''' Only stores its arguments in fields; the XML is built later, so the values must be in place
    ''' before CreaXMLFacturaElectronica is called.
    ''' </summary>
    Public Sub New(ByVal numeroConsecutivo As String, ByVal huella As String,
                   ByVal emisor As EmisorPV, ByVal serie As String,
                   ByVal Licencia As String, ByVal NomProg As String,
                   ByVal conCliete As Boolean,
                   ByVal VersionProg As String,
                    ByVal cifEmpresa As String,
                   ByVal NumeroFacturaAnterior As Long,
                   ByVal FechaAnterior As String,
                   ByVal serieAnterior As String,
                   ByVal signatureAnterior As String)

        Me.NumeroConsecutivo = numeroConsecutivo
        Me.huella = huella
        Me.emisor = emisor
        Me.serie = serie
        Me.NumeroFacturaAnterior = NumeroFacturaAnterior
        Me.SerieFacturaAnterior = serieAnterior
        Me.FechaFacturaAnterior = FechaAnterior
        Me.signatureAnterior = signatureAnterior

        Me.Licencia = Licencia
        Me.Nombre_ProgInfor = NomProg
        Me.conClienteCorreo = conCliete
        Me.VersionProg = VersionProg
        Me.cifEmpresa = cifEmpresa
        ' The code is set once at construction from the machine's local time zone, replacing the
        ' "CRI" field initializer.
        CodigoHusoHorarioPorFechaEquipo = ObtenerCodigoHusoHorarioPorFechaEquipo()
    End Sub
    Public Function ObtenerCodigoHusoHorarioPorFechaEquipo() As String

        Dim tz As TimeZoneInfo
        tz = TimeZoneInfo.Local

        ' BaseUtcOffset ignores daylight saving, and .Hours keeps only whole hours. For example,
        ' UTC-6 gives -6, which falls to Case Else and returns "CRI", and UTC+5:30 gives 5, which
        ' also returns "CRI"; only offsets of exactly 1 or 2 hours give "MEX" or "ESP".
        Select Case tz.BaseUtcOffset.Hours
            Case 0
                Return "CRI"
            Case 1
                Return "MEX"
            Case 2
                Return "ESP"
            Case Else
                Return "CRI"
        End Select

    End Function
    Public Function CreaXMLFacturaElectronica() As XmlDocument
        Try
            StreamXML = New MemoryStream()

            ' The writer targets the StreamXML field, so each call replaces the stream left by the
            ' previous call.
            Dim xmlw As New Xml.XmlTextWriter(StreamXML, System.Text.Encoding.UTF8())

            Dim xmlFactura As New XmlDocument
            ' The helper ends with Flush, which pushes the writer's buffered output into StreamXML
            ' before the stream is read.
            CreaXMLFacturaElectronicaFE_Tiquete_FPO(xmlw)
            ' Rewinds to the start so that Load reads the whole document rather than starting at
            ' the end where writing stopped.
            Dim longitudXML As Long = StreamXML.Seek(0, SeekOrigin.Begin)
            ' Load parses the bytes the writer produced, so malformed output surfaces here as an
            ' exception that goes to the caller.
            xmlFactura.Load(StreamXML)
            xmlw.Close()
            Return xmlFactura
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Writes the whole document in one forward pass. Start and end calls are paired by position,
    ''' so adding or moving an element means keeping its WriteEndElement in matching order.
    ''' </summary>
    Private Sub CreaXMLFacturaElectronicaFE_Tiquete_FPO(ByVal xmlw As XmlTextWriter)

        Try

            xmlw.WriteStartDocument()
            xmlw.WriteStartElement("ReenvioFE", "ReenvioFE", "urn:xmlns:ReenvioFE:ANF")
            xmlw.WriteAttributeString("xmlns", "ReenvioFE", Nothing, "urn:xmlns:ReenvioFE:ANF")
            xmlw.WriteAttributeString("xmlns", "cac", Nothing, "urn:xmlns:ReenvioFE:CommonAggregateComponents:v1.1.0")
            xmlw.WriteAttributeString("xmlns", "cbc", Nothing, "urn:xmlns:ReenvioFE:CommonBasicComponents:v1.1.0")
            xmlw.WriteAttributeString("xmlns", "", Nothing, "")


            ' Encabezado is opened and closed at once, so it is written as an empty element.
            xmlw.WriteStartElement("ReenvioFE", "Encabezado", Nothing)
            xmlw.WriteEndElement()
            xmlw.WriteStartElement("ReenvioFE", "DetalleFactura", Nothing)
            ' Emisor is not closed before Receptor starts, so Receptor and everything after it
            ' nest inside Emisor.
            xmlw.WriteStartElement("cac", "Emisor", Nothing)

            xmlw.WriteStartElement("cac", "PartyTaxScheme", Nothing)
            xmlw.WriteStartElement("cbc", "", Nothing)
            xmlw.WriteElementString("cbc", "RegistrationName", Nothing, emisor.Nombre)
            xmlw.WriteElementString("cbc", "CompanyID", Nothing, emisor.Identificacion_Numero)
            xmlw.WriteEndElement()
            xmlw.WriteEndElement()

            xmlw.WriteStartElement("cac", "Receptor", Nothing)
            xmlw.WriteStartElement("cbc", "Party", Nothing)
            xmlw.WriteElementString("cbc", "EndpointID", Nothing, "")
            xmlw.WriteStartElement("cbc", "PartyTaxScheme", Nothing)
            xmlw.WriteElementString("cbc", "", Nothing, emisor.Identificacion_Numero)
            ' The consecutive is the plain concatenation of series and number; for example, "B"
            ' and "0007" give "B0007".
            xmlw.WriteElementString("cbc", "NumeroConsecutivo", Nothing, serie & NumeroConsecutivo)
            xmlw.WriteElementString("cbc", "IssueDate", Nothing, Date.Now.ToString("yyyy-MM-dd"))
            xmlw.WriteEndElement()
            ' The annulled invoice is identified in full only when its number is positive and its
            ' series is non-empty. Otherwise a lone CodigoReferencia "Anulación" is written.
            xmlw.WriteStartElement("cbc", "Anulacion", Nothing)
            If NumeroFacturaAnterior > 0 Then
                If Not String.IsNullOrEmpty(SerieFacturaAnterior) Then
                    xmlw.WriteStartElement("cbc", "Identificacion", Nothing)
                    xmlw.WriteElementString("cbc", "IdentificadorEmisor", Nothing, emisor.Identificacion_Numero)
                    ' Long.ToString adds no padding; for example, series "A" with number 125
                    ' yields "A125".
                    xmlw.WriteElementString("cbc", "NumeroConsecutivo", Nothing, SerieFacturaAnterior & NumeroFacturaAnterior.ToString())
                    xmlw.WriteElementString("cbc", "FechaEmisionDoc", Nothing, FechaFacturaAnterior)
                    ' The previous signature is optional; when it is empty or Nothing, the
                    ' Identificacion block omits Firma.
                    If Not String.IsNullOrEmpty(signatureAnterior) Then
                        xmlw.WriteElementString("cbc", "Firma", Nothing, signatureAnterior) '10-3-2019
                    End If

                    xmlw.WriteEndElement()

                Else
                    ' Reached when the number is positive but no series was given.
                    xmlw.WriteElementString("cbc", "CodigoReferencia", Nothing, "Anulación")
                End If
            Else
                ' Reached when the previous invoice number is zero or negative.
                xmlw.WriteElementString("cbc", "CodigoReferencia", Nothing, "Anulación")
            End If
            xmlw.WriteEndElement()
            xmlw.WriteStartElement("cbc", "Otros", Nothing)
            xmlw.WriteElementString("cbc", "RegistrationName", Nothing, "Anulación Factura")
            xmlw.WriteElementString("cbc", "CompanyID", Nothing, cifEmpresa)
            xmlw.WriteElementString("cbc", "", Nothing, Nombre_ProgInfor)
            xmlw.WriteElementString("cbc", "CustomizationID", Nothing, "CRI")
            xmlw.WriteElementString("cbc", "ProgramID", Nothing, VersionProg)
            xmlw.WriteElementString("cbc", "", Nothing, Licencia)
            xmlw.WriteElementString("cbc", "CodigoContable", Nothing, "Anulación")
            xmlw.WriteElementString("cbc", "VersionAPI", Nothing, "")
            xmlw.WriteElementString("cbc", "VersionUBL", Nothing, "")
            xmlw.WriteEndElement()
            xmlw.WriteElementString("cbc", "", Nothing, Date.Now.ToString(""))
            xmlw.WriteElementString("cbc", "", Nothing, "CRI")
            ' The huella passed to the constructor is written as the final Firma of the Party
            ' element opened under Receptor.
            xmlw.WriteElementString("cbc", "Firma", Nothing, huella)
            ' These closing calls close Party, Receptor, Emisor, DetalleFactura and then the root,
            ' in that order.
            xmlw.WriteEndElement()
            xmlw.WriteEndElement()
            xmlw.WriteEndElement()
            xmlw.WriteEndElement()
            xmlw.WriteEndElement()
            ' WriteEndDocument also closes any element still left open.
            xmlw.WriteEndDocument()
            xmlw.Flush()
        Catch ex As Exception

            ' Any failure while writing is rethrown as a new Exception with a fixed prefix and the
            ' original message text. Callers therefore see this message, not the original
            ' exception type.
            Throw New Exception("Error al crear el XML FE_TIQUETE - FPO. " + ex.Message)
        End Try
    End Sub

End Class
