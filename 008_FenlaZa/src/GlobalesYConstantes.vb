Imports Npgsql

' Lo que los ficheros de 008 usan: los globales del programa que carga la parte (Principal), las constantes
' con nombre de la facturación VeriFactu, las tablas y columnas de las facturas y la carpeta de ficheros auxiliares.

''' <summary>Los globales que 008 toma del programa que lo carga: la conexión de PostgreSQL y sus ayudantes.</summary>
Public Module Principal
    Public con As NpgsqlConnection
    Public bd As ConexionNet
    Public tipo_programa As String = ""
    Public disco_num As String = "", procesador As String = ""
    Public tam As RedimensionarNet

    ''' <summary>El texto en el idioma del programa (tabla idiomas: español -> valor); sin traducción, el mismo texto.</summary>
    Public Function traducirTexto(conexion As ConexionNet, texto As String) As String
        Using orden As New NpgsqlCommand("SELECT valor FROM idiomas WHERE español = @texto", conexion._conexion)
            orden.Parameters.AddWithValue("texto", texto)
            Dim valor As Object = orden.ExecuteScalar()
            Return If(valor Is Nothing OrElse IsDBNull(valor), texto, CStr(valor))
        End Using
    End Function

    ''' <summary>El tipo de comprobante fiscal de las facturas (preferencia COMPROBANTE_FISCAL); vacío si no hay.</summary>
    Public Function ObtenerComprobanteFiscal(conexion As ConexionNet) As String
        Using orden As New NpgsqlCommand("SELECT valorpreferencia FROM preferencias WHERE preferencia = 'COMPROBANTE_FISCAL'", conexion._conexion)
            Dim valor As Object = orden.ExecuteScalar()
            Return If(valor Is Nothing OrElse IsDBNull(valor), "", CStr(valor))
        End Using
    End Function
End Module

''' <summary>Tipos de factura de VeriFactu, ficheros de respuesta, errores de envío y tipos de programa.</summary>
Friend Module ConstantesVeriFactu
    Friend Const gTipoFacturaSimplificada As String = "F2"
    Friend Const gTipoFacturaRectificativa As String = "R1"
    Friend Const gTipoFacturaSimplificadaRectificativa As String = "R5"
    Friend Const gIVA_Extranjero As String = "extranjero"
    Friend Const gOPERACION_A_EXTRANJERO As String = "Operación a extranjero"
    Friend Const gTABLA_GENERAL_LOG As String = "log_general"
    Friend Const sufijo_recepcion_vf_anul As String = "_anul"
    Friend Const sufijo_recepcion_vf_R As String = "_R"
    Friend Const sufijo_recepcion_vf_alb As String = "_alb"
    Friend Const extension_comun As String = ".xml"
    Friend Const gError_ReceiveTimeout As String = "Se agotó el tiempo de espera de la respuesta"
    Friend Const gError_ClientNotOpen As String = "No se pudo abrir la conexión con el servicio"
    Friend Const gError_HTTP_404 As String = "No se encuentra el servicio (HTTP 404)"
    Friend Const gError_HTTP_500 As String = "Error del servidor (HTTP 500)"
    Friend Const gError_HTTPS_500 As String = "Error del servidor seguro (HTTPS 500)"
    Friend Const gError_WS_999 As String = "Error del servicio web (999)"
    Friend Const gError_WS_1100 As String = "Error del servicio web (1100)"
    Friend Const gTipoPrograma_Hosteleria As String = "hosteleria"
    Friend Const gTipoPrograma_hostelero_ESTRELLA As String = "estrella"
    Friend Const gTipoPrograma_hostelero_PICPOINT As String = "picpoint"
    Friend Const gTipoPrograma_facturacion As String = "facturacion"
    Friend Const gTipoPrograma_facturacion_lite As String = "facturacion lite"
    Friend Const gTipoPrograma_facturacion_lite_3_1 As String = "facturacion lite 3.1"

    ''' <summary>Total, impuesto y cliente de la factura rectificativa temporal (tablas CABFACTURAS_RECT y CABBOLETAS_RECT).</summary>
    Friend Function ObtenerDatosFacturaRectificativaTemp_F(ByVal bd As ConexionNet, ByVal numero As Long, ByRef impuesto As Double, ByRef total As Double, ByRef cliente As Long, ByVal esBoleta As Boolean) As Double
        Dim filas As New DataTable
        Using orden As New NpgsqlCommand("select IMPUESTOS, ENTREGATOTAL, CLIENTE from " & IIf(esBoleta, "CABBOLETAS_RECT", "CABFACTURAS_RECT") & " WHERE NUMVENTA = @numero", bd._conexion)
            orden.Parameters.AddWithValue("numero", numero)
            Call New NpgsqlDataAdapter(orden).Fill(filas)
        End Using
        Dim lector As DataTableReader = filas.CreateDataReader()
        If lector.Read Then
            impuesto = lector("IMPUESTOS")
            total = lector("ENTREGATOTAL")
            cliente = lector("CLIENTE")
        End If
        lector.Close()
        Return total
    End Function
End Module

''' <summary>Las tablas de facturas que lee el envío VeriFactu.</summary>
Friend Class tablas
    Friend Const facturas_ As String = "facturas"
    Friend Const facturas_anuladas_ As String = "facturas_anuladas"
End Class

''' <summary>Las columnas de una factura que lee el envío VeriFactu.</summary>
Friend Class DatosFactura
    Friend Const Identificador As String = "identificador"
    Friend Const rect_Serie As String = "rect_serie"
    Friend Const rect_numero As String = "rect_numero"
    Friend Const rect_Tipo As String = "rect_tipo"
End Class

''' <summary>Carpeta de los ficheros auxiliares: junto al programa.</summary>
Friend Class Propiedades
    Friend Shared ReadOnly Property Carpeta_Ficheros_Auxiliares As String
        Get
            Return Application.StartupPath & IO.Path.DirectorySeparatorChar
        End Get
    End Property
End Class

''' <summary>Las consultas y columnas de los logotipos, leyendas y parámetros de impresión de las facturas.</summary>
Friend Class C_Select
    Friend Const t_CARGA_LOGO As String = "SELECT * FROM copyright"
    Friend Const t_CARGA_COPYRIGHT As String = "SELECT * FROM copyright"
    Friend Const t_CARGA_LOGO_MARCA_WEB As String = "SELECT * FROM copyright"
    Friend Const t_CARGA_LOGO_PIE As String = "SELECT logo_pie AS opc_impresion FROM copyright"
    Friend Const t_CARGA_PARAMETROS_GENERALES As String = "SELECT opc_impresion FROM parametros_generales"
    Friend Const c_cop_logo As String = "cop_logo"
    Friend Const c_cop_logo_at As String = "cop_logo_at"
    Friend Const c_cop_leyenda_fact_at_1 As String = "cop_leyenda_fact_at_1"
    Friend Const c_cop_leyenda_fact_1 As String = "cop_leyenda_fact_1"
    Friend Const c_cop_leyenda_fact_2 As String = "cop_leyenda_fact_2"
    Friend Const c_pla_ref_cat As String = "pla_ref_cat"
    Friend Const c_cms_ens_logoDestino As String = "cms_ens_logodestino"
    Friend Const c_cop_logoEstadoFacturacion As String = "cop_logoestadofacturacion"
    Friend Const c_mostrarTextoFirma As String = "mostrartextofirma"
    Friend Const c_logoCertificado As String = "logocertificado"
    Friend Const c_copyright As String = "copyright"
    Friend Const c_logoMarcaWeb As String = "logomarcaweb"
    Friend Const c_opcImpresion As String = "opc_impresion"
End Class

''' <summary>La carpeta de imágenes de los informes (junto al programa) y el valor de sí.</summary>
Friend Class C_Global
    Friend Shared ReadOnly d_ImagenesInformes As String = IO.Path.DirectorySeparatorChar & "ImagenesInformes" & IO.Path.DirectorySeparatorChar
    Friend Const v_Si As String = "SI"
End Class

Friend Class C_Insert_Update
    Friend Const t_Inserta_Parametros As String = "INSERT INTO parametros_generales (opc_impresion) VALUES ('NO')"
End Class

Friend Module Licencias
    ''' <summary>
    ''' El servidor de licencias de las comprobaciones CompruebaAz*: el de la variable SERVIDOR_LICENCIAS, o esta máquina.
    ''' Aquí no hay servicio de licencias: la llamada no obtiene respuesta y la licencia no se concede.
    ''' </summary>
    Friend ReadOnly Property ServidorLicencias As String
        Get
            Return If(Environment.GetEnvironmentVariable("SERVIDOR_LICENCIAS"), "localhost")
        End Get
    End Property
End Module
