' SUSTITUTO de los servicios de la Agencia Tributaria (VeriFactu) que llama 008: el envío de altas, modificaciones,
' abonos, anulaciones y subsanaciones, y la consulta de una factura. Ese servicio (y su certificado) no está aquí y no
' se llama a ninguna dirección: cada envío lee el registro de la factura (tabla facturas: por su identificador, su
' número, su serie y número o el código de envío que ya tenga) y lo comprueba como la Agencia: los campos obligatorios,
' el NIF del destinatario (obligatorio salvo en las simplificadas F2 y R5) con su letra o dígito de control, y que la
' base más el impuesto den el total. Aceptada: estado_vf 'correcto' y un CSV sacado del registro en
' z_factura_emitida_xml; rechazada: estado_vf 'incorrecto' con el código y la descripción del error en mensaje_vf.
' El sustituto siempre responde: ErrorServidor queda en False. La consulta de una factura arma aquí su petición
' (ConsultaGuiPV); la comunicación es la de la hacienda sustituta de stubs/Hacienda (ComunicacionPV.ConsultaDatosWR).

''' <summary>El envío de un registro de facturación a la Agencia Tributaria.</summary>
Public MustInherit Class EnvioVeriFactu
    Protected ReadOnly bd As ConexionNet
    Public ReadOnly Property Identificador As String
    Public ReadOnly Property EsBoleta As Boolean
    ''' <summary>True cuando el servidor de la Agencia no ha respondido (el sustituto siempre responde).</summary>
    Public Property ErrorServidor As Boolean

    Protected Sub New(bd As ConexionNet, identificador As String, esBoleta As Boolean)
        Me.bd = bd
        Me.Identificador = identificador
        Me.EsBoleta = esBoleta
    End Sub

    ''' <summary>La Agencia recibe el registro, lo comprueba y contesta; la respuesta queda en la factura.</summary>
    Public Sub Enviar()
        Dim registros As New DataTable
        Using orden As New NpgsqlCommand("SELECT f.* FROM facturas f LEFT JOIN z_factura_emitida_xml z ON z.cod_factura = CAST(f.numero AS text)" &
                " WHERE @id IN (f.identificador, CAST(f.numero AS text), f.serie || f.numero, z.cod_envio_aeat) ORDER BY f.tipofac = @tipofac DESC LIMIT 1", bd._conexion)
            orden.Parameters.AddWithValue("id", If(Identificador, ""))
            orden.Parameters.AddWithValue("tipofac", If(EsBoleta, 2, 1))
            Call New NpgsqlDataAdapter(orden).Fill(registros)
        End Using
        If registros.Rows.Count = 0 Then Return
        Dim f As DataRow = registros.Rows(0)
        Dim errorRegistro As String = Comprobar(f)
        Dim sql As String = "UPDATE facturas SET estado_vf = @estado, mensaje_vf = @mensaje WHERE numero = @numero AND tipofac = @tipofac"
        If errorRegistro = "" Then sql &= "; DELETE FROM z_factura_emitida_xml WHERE cod_factura = CAST(@numero AS text); INSERT INTO z_factura_emitida_xml VALUES (CAST(@numero AS text), @csv, @factura)"
        ' El CSV (código seguro de verificación) sale del envío y del registro: uno distinto por registro.
        Dim huella As Byte() = System.Security.Cryptography.SHA256.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(
            String.Join("|", Me.GetType().Name, f("tipofac"), f("serie"), f("numero"), f("fecha"), f("cifcliente"), f("total"))))
        Using orden As New NpgsqlCommand(sql, bd._conexion)
            orden.Parameters.AddWithValue("estado", If(errorRegistro = "", "correcto", "incorrecto"))
            orden.Parameters.AddWithValue("mensaje", If(errorRegistro = "", "Aceptada", errorRegistro))
            orden.Parameters.AddWithValue("numero", f("numero"))
            orden.Parameters.AddWithValue("tipofac", f("tipofac"))
            orden.Parameters.AddWithValue("csv", BitConverter.ToString(huella).Replace("-", "").Substring(0, 16))
            orden.Parameters.AddWithValue("factura", f("serie").ToString() & f("numero").ToString())
            orden.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>El código y la descripción del primer error del registro; vacío si la Agencia lo acepta.</summary>
    Private Shared Function Comprobar(f As DataRow) As String
        For Each campo As String In {"numero", "fecha", "tipo_factura", "baseimpo", "impuesto", "total"}
            If IsDBNull(f(campo)) OrElse CStr(f(campo)).Trim() = "" Then Return "1001 - Falta el campo obligatorio " & campo
        Next
        Dim nif As String = If(IsDBNull(f("cifcliente")), "", CStr(f("cifcliente")).Trim().ToUpper())
        If nif = "" AndAlso Not {"F2", "R5"}.Contains(CStr(f("tipo_factura")).Trim().ToUpper()) Then Return "1002 - Falta el NIF del destinatario"
        If nif <> "" AndAlso Not NifValido(nif) Then Return "1003 - El NIF del destinatario " & nif & " no es válido"
        If Math.Abs(CDec(f("baseimpo")) + CDec(f("impuesto")) - CDec(f("total"))) >= 0.01D Then
            Return "1004 - La base " & f("baseimpo") & " más el impuesto " & f("impuesto") & " no dan el total " & f("total")
        End If
        Return ""
    End Function

    ''' <summary>
    ''' El NIF español: DNI (8 cifras), NIE (X, Y o Z y 7 cifras) o NIF K, L o M (7 cifras), con la letra del resto entre
    ''' 23; o el de una entidad (letra, 7 cifras y el control de la suma de sus cifras, como dígito o como letra).
    ''' </summary>
    Private Shared Function NifValido(nif As String) As Boolean
        If System.Text.RegularExpressions.Regex.IsMatch(nif, "^(\d{8}|[XYZKLM]\d{7})[A-Z]$") Then
            Dim cifras As String = nif.Substring(0, 8)
            If "XYZ".Contains(cifras(0)) Then cifras = "XYZ".IndexOf(cifras(0)) & cifras.Substring(1)
            Return nif(8) = "TRWAGMYFPDXBNJZSQVHLCKE"(CInt(CLng(cifras.TrimStart("K"c, "L"c, "M"c)) Mod 23))
        End If
        If System.Text.RegularExpressions.Regex.IsMatch(nif, "^[ABCDEFGHJNPQRSUVW]\d{7}[0-9A-J]$") Then
            Dim suma As Integer = 0
            For i As Integer = 1 To 7
                Dim cifra As Integer = AscW(nif(i)) - 48
                suma += If(i Mod 2 = 1, (cifra * 2) \ 10 + (cifra * 2) Mod 10, cifra)
            Next
            Dim control As Integer = (10 - suma Mod 10) Mod 10
            Return nif(8) = CStr(control) OrElse nif(8) = "JABCDEFGHI"(control)
        End If
        Return False
    End Function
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
