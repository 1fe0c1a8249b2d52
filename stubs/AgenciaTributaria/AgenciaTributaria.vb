' Sustituto de los servicios de la Agencia Tributaria (VeriFactu) que llama 008: el envío de altas, modificaciones,
' abonos, anulaciones y subsanaciones, y la consulta de una factura. Ese servicio (y su certificado) no está aquí:
' cada envío termina con ErrorServidor (el servidor no responde), así el envío automático se detiene sin marcar la
' factura como enviada. La consulta de una factura arma aquí su petición (ConsultaGuiPV); la comunicación es la de la
' hacienda sustituta de stubs/Hacienda (ComunicacionPV.ConsultaDatosWR).

''' <summary>El envío de un registro de facturación a la Agencia Tributaria.</summary>
Public MustInherit Class EnvioVeriFactu
    Protected ReadOnly bd As ConexionNet
    Public ReadOnly Property Identificador As String
    Public ReadOnly Property EsBoleta As Boolean
    ''' <summary>True cuando el servidor de la Agencia no ha respondido.</summary>
    Public Property ErrorServidor As Boolean

    Protected Sub New(bd As ConexionNet, identificador As String, esBoleta As Boolean)
        Me.bd = bd
        Me.Identificador = identificador
        Me.EsBoleta = esBoleta
    End Sub

    ''' <summary>No hay servicio de la Agencia Tributaria: el envío no sale.</summary>
    Public Sub Enviar()
        ErrorServidor = True
    End Sub
End Class

Public Class EnviarFacturaVF_R
    Inherits EnvioVeriFactu
    Public Sub New(bd As ConexionNet, identificador As String, esBoleta As Boolean)
        MyBase.New(bd, identificador, esBoleta)
    End Sub
End Class

Public Class EnviarFacturaVF_F
    Inherits EnvioVeriFactu
    Public Sub New(bd As ConexionNet, identificador As String, esBoleta As Boolean)
        MyBase.New(bd, identificador, esBoleta)
    End Sub
End Class

Public Class EnviarFacturaVF_T
    Inherits EnvioVeriFactu
    Public Sub New(bd As ConexionNet, identificador As String, esBoleta As Boolean)
        MyBase.New(bd, identificador, esBoleta)
    End Sub
End Class

Public Class ModificacionFacturaVF_R
    Inherits EnvioVeriFactu
    Public Sub New(bd As ConexionNet, codEnvio As String, codFactura As String, esBoleta As Boolean)
        MyBase.New(bd, codFactura, esBoleta)
    End Sub
End Class

Public Class ModificacionFacturaVF_F
    Inherits EnvioVeriFactu
    Public Sub New(bd As ConexionNet, serie As String, numero As String, esBoleta As Boolean)
        MyBase.New(bd, serie & numero, esBoleta)
    End Sub
End Class

Public Class ModificacionFacturaVF_T
    Inherits EnvioVeriFactu
    Public Sub New(bd As ConexionNet, serie As String, numero As String, esBoleta As Boolean)
        MyBase.New(bd, serie & numero, esBoleta)
    End Sub
End Class

Public Class AbonoFacturaVF_F
    Inherits EnvioVeriFactu
    Public Sub New(bd As ConexionNet, numero As String, serie As String, esBoleta As Boolean)
        MyBase.New(bd, serie & numero, esBoleta)
    End Sub
End Class

Public Class AbonoFacturaVF_T
    Inherits EnvioVeriFactu
    Public Sub New(bd As ConexionNet, numero As String, serie As String, esBoleta As Boolean)
        MyBase.New(bd, serie & numero, esBoleta)
    End Sub
End Class

Public Class AnulacionFacturaVF_R
    Inherits EnvioVeriFactu
    Public Sub New(bd As ConexionNet, codEnvio As String, esBoleta As Boolean)
        MyBase.New(bd, codEnvio, esBoleta)
    End Sub
End Class

Public Class AnulacionFacturaVF_F
    Inherits EnvioVeriFactu
    Public Sub New(bd As ConexionNet, serie As String, esBoleta As Boolean)
        MyBase.New(bd, serie, esBoleta)
    End Sub
End Class

Public Class AnulacionFacturaVF_T
    Inherits EnvioVeriFactu
    Public Sub New(bd As ConexionNet, serie As String, esBoleta As Boolean)
        MyBase.New(bd, serie, esBoleta)
    End Sub
End Class

Public Class SubsanacionAnulacionVF_F
    Inherits EnvioVeriFactu
    Public Sub New(bd As ConexionNet, serie As String, esBoleta As Boolean)
        MyBase.New(bd, serie, esBoleta)
    End Sub
End Class

''' <summary>La petición de consulta de una factura: número, emisor y fecha.</summary>
Public Class ConsultaGuiPV
    Private ReadOnly datos As New Dictionary(Of String, String)

    Public Sub New(numFactura As String, emisor As Object, fechaFacturaCompleta As String, tipo As String, fechaEmision As String, fechaGeneracion As String,
                   versionAcuse As String, tipoContingencia As String, ambiente As String, motivoContingencia As String, totalPagar As String,
                   observaciones As String, umTribHecho As String, numTribHecho As String, datosAdicionales As String)
        datos("NumSerieFactura") = numFactura
        datos("IDEmisorFactura") = If(emisor Is Nothing, "", CStr(CallByName(emisor, "Identificacion_Numero", CallType.Get)))
        datos("FechaExpedicionFactura") = fechaEmision
        datos("Ambiente") = ambiente
    End Sub

    Public Function CreaXMLFacturaElectronica() As XmlDocument
        Dim documento As New XmlDocument
        Dim raiz As XmlElement = documento.CreateElement("ConsultaFactuSistemaFacturacion")
        For Each dato In datos
            raiz.AppendChild(documento.CreateElement(dato.Key)).InnerText = If(dato.Value, "")
        Next
        documento.AppendChild(raiz)
        Return documento
    End Function
End Class
