' Miembros de FuncionesComunes y FuncionesModificacionFacturas (007) que llaman las cajas, los mantenimientos y
' frmDatosVF: los de VeriFactu, hechos como sus pares de TicketBAI.
Partial Public Module FuncionesComunes
    Public claveCertificadoVeriFactu As String = ""
    Public NombrecertificadoVeriFactu As String = ""

    ''' <summary>VeriFactu: un impuesto vale si está en la tabla Impuestos; con avisar, además lo dice cuando no está.</summary>
    Public Function ComprobarImpuesto(ByVal conex As Global.Utilidades.ConexionBD, ByVal impuesto As Double, ByVal avisar As Boolean) As Boolean
        Dim dr As DataTableReader = conex.ConsultaBD_DataTableReader("SELECT Impuesto FROM Impuestos WHERE Impuesto = ?", impuesto)
        Dim existe As Boolean = dr.Read
        dr.Close()
        If Not existe AndAlso avisar Then MsgBox("No se ha encontrado el valor de impuesto " & impuesto & ".", MsgBoxStyle.Information)
        Return existe
    End Function

    ''' <summary>VeriFactu activado en DatosConfiguracion (como Principal.TieneActivadoVeriFactu de 034).</summary>
    Public Function TieneActivadoVeriFactu(ByVal bd As Global.Utilidades.ConexionBD) As Boolean
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("Select TieneActivadoVeriFactu from DatosConfiguracion")
        Dim activado As Boolean = dr.Read AndAlso Not IsDBNull(dr(0)) AndAlso dr(0) = "Si"
        dr.Close()
        Return activado
    End Function

    ''' <summary>Cualquier fila de ConsentimientoVeriFactu cuenta como consentimiento (como en 034).</summary>
    Public Function ExisteConsentimientoVeriFactu(ByVal bd As Global.Utilidades.ConexionBD) As Boolean
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("Select * from ConsentimientoVeriFactu")
        Dim existe As Boolean = dr.Read
        dr.Close()
        Return existe
    End Function

    ''' <summary>Los datos del certificado del emisor VeriFactu (bd_facturacion, la tabla de frmDatosVF).</summary>
    Public Sub CargarDatosVeriFactu(ByVal bd As Global.Utilidades.ConexionBD)
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("select nombre_certificado, clave_certificado from bd_facturacion")
        If dr.Read Then
            NombrecertificadoVeriFactu = IIf(IsDBNull(dr("nombre_certificado")), "", dr("nombre_certificado"))
            claveCertificadoVeriFactu = IIf(IsDBNull(dr("clave_certificado")), "", dr("clave_certificado"))
        End If
        dr.Close()
    End Sub

    ''' <summary>El emisor envía en línea (rbOnline de frmDatosVF) o guarda para enviar después.</summary>
    Public Function VeriFactuModoOnline(ByVal bd As Global.Utilidades.ConexionBD) As Boolean
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("select online from bd_facturacion")
        Dim enLinea As Boolean = dr.Read AndAlso Not IsDBNull(dr(0)) AndAlso CBool(dr(0))
        dr.Close()
        Return enLinea
    End Function

    ''' <summary>Marca que hay registros de VeriFactu por enviar.</summary>
    Public Sub PonerEstadoPendienteVeriFactu(ByVal bd As Global.Utilidades.ConexionBD)
        bd.GrabacionBD("UPDATE DatosConfiguracion SET PendienteVeriFactu = 'Si'")
    End Sub

    Public Function EnviosPendientesVeriFactu(ByVal bd As Global.Utilidades.ConexionBD) As Boolean
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("select PendienteVeriFactu from DatosConfiguracion")
        Dim pendiente As Boolean = dr.Read AndAlso Not IsDBNull(dr(0)) AndAlso dr(0) = "Si"
        dr.Close()
        Return pendiente
    End Function

    ''' <summary>La licencia de VeriFactu es la del terminal en licencias_dominios, como la de TicketBAI.</summary>
    Public Function TieneLicenciaActivaVeriFactu(ByVal bd As ConexionNet, ByVal idTerminal As String, ByVal mostraraviso As Boolean) As Boolean
        Return TieneLicenciaActiva(bd, idTerminal, mostraraviso)
    End Function

    Public Function ObtenerFVeriFactu(ByVal bd As ConexionNet, ByVal disco As String, ByVal proc As String) As DateTime
        Return ObtenerFTbai(bd, disco, proc)
    End Function

    Public Sub MostrarAvisoCaducidadVeriFactu(ByVal bd As ConexionNet, ByVal disco As String, ByVal proc As String)
        MostrarAvisoCaducidad(bd, disco, proc)
    End Sub

    ''' <summary>La dirección del cliente (y por referencia su población, código postal, móvil y provincia).</summary>
    Public Function ObtenerDatosVeriFactuClienteXCodigo(ByVal bd As Global.Utilidades.ConexionBD, ByVal codigo As Long, ByRef poblacion As String, ByRef cp As String, ByRef movil As String, ByRef provincia As String) As String
        Dim direccion As String = ""
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("select direccion, poblacion, cp, movil, provincia from clientes where codigo = ?", codigo)
        If dr.Read Then
            direccion = IIf(IsDBNull(dr("direccion")), "", dr("direccion"))
            poblacion = IIf(IsDBNull(dr("poblacion")), "", dr("poblacion"))
            cp = IIf(IsDBNull(dr("cp")), "", dr("cp"))
            movil = IIf(IsDBNull(dr("movil")), "", dr("movil"))
            provincia = IIf(IsDBNull(dr("provincia")), "", dr("provincia"))
        End If
        dr.Close()
        Return direccion
    End Function

    ''' <summary>NIE: X, Y o Z (0, 1, 2) seguidos del número y la letra del DNI.</summary>
    Public Function Verificar_NIE(ByVal valor As String) As Boolean
        valor = valor.ToUpper
        If valor.Length < 2 OrElse "XYZ".IndexOf(valor(0)) < 0 Then Return False
        Return Verificar_NIF("XYZ".IndexOf(valor(0)).ToString & valor.Substring(1))
    End Function

    ''' <summary>El código del programa (el número de su licencia en ObtenerLicenciaPrograma); "-1" si no es conocido.</summary>
    Public Function ObtenerCodigoPorNombre(ByVal nomPrograma As String) As String
        Dim nombre As String = "", licencia As String = "", cif As String = ""
        ObtenerLicenciaPrograma(nomPrograma, nombre, licencia, cif, False, "")
        Dim partes() As String = licencia.Split("_"c)
        If partes.Length > 1 AndAlso IsNumeric(partes(1)) Then Return CInt(partes(1)).ToString
        Return "-1"
    End Function

    ''' <summary>Alguna factura de este año ya se ha enviado a VeriFactu (FacturasGeneradas con firma).</summary>
    Public Function ExisteAlgunaFacturaEnviadaEsteAnio(ByVal bd As Global.Utilidades.ConexionBD) As Boolean
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("select Firma from FacturasGeneradas where Firma is not null and Fecha >= ?", New Date(Date.Now.Year, 1, 1))
        Dim existe As Boolean = dr.Read
        dr.Close()
        Return existe
    End Function

    ''' <summary>Los tipos que pide VeriFactu según el territorio (IVA; IGIC en Canarias; IPSI en Melilla) están en Impuestos.</summary>
    Private Function ComprobarImpuestosTerritorio(ByVal bd As Global.Utilidades.ConexionBD, ByVal canarias As Boolean, ByVal melilla As Boolean) As Boolean
        Dim tipos() As Double = {21, 10, 4}
        If canarias Then tipos = {7, 3, 0}
        If melilla Then tipos = {4, 1, 0.5}
        For Each tipo As Double In tipos
            If Not ComprobarImpuesto(bd, tipo, False) Then Return False
        Next
        Return True
    End Function

    Public Function comprobarImpuestosHosteleria(ByVal bd As Global.Utilidades.ConexionBD, ByVal canarias As Boolean, ByVal melilla As Boolean) As Boolean
        Return ComprobarImpuestosTerritorio(bd, canarias, melilla)
    End Function

    Public Function comprobarImpuestosFacturacion(ByVal bd As Global.Utilidades.ConexionBD, ByVal canarias As Boolean, ByVal melilla As Boolean) As Boolean
        Return ComprobarImpuestosTerritorio(bd, canarias, melilla)
    End Function

    Public Function comprobarImpuestosTPV(ByVal bd As Global.Utilidades.ConexionBD, ByVal tipoPrograma As String, ByVal canarias As Boolean, ByVal melilla As Boolean) As Boolean
        Return ComprobarImpuestosTerritorio(bd, canarias, melilla)
    End Function
End Module

Partial Public Module FuncionesModificacionFacturas
    ''' <summary>El número del siguiente abono de hostelería (NUMEROS, como ObtenerNumFactRetificativa).</summary>
    Public Function ObtenerNumAbonoHosteleria(ByVal bd As ConexionNet) As Long
        FuncionEsperaSemaforo(bd, "ABOHOS")
        PonerSemaforoRojo(bd, "ABOHOS")
        Dim numero As Long = 1
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader("select IDENTIFICADOR FROM NUMEROS WHERE TABLA = 'NUMABONOHOSTELERIA'")
        If dr.Read Then numero = dr("IDENTIFICADOR")
        dr.Close()
        If numero = 1 Then
            bd.GrabacionBD("INSERT INTO NUMEROS (TABLA, IDENTIFICADOR) VALUES ('NUMABONOHOSTELERIA', 2)")
        Else
            bd.GrabacionBD("UPDATE NUMEROS SET IDENTIFICADOR = ? WHERE TABLA = 'NUMABONOHOSTELERIA'", numero + 1)
        End If
        PonerSemaforoVerde(bd, "ABOHOS")
        Return numero
    End Function
End Module
