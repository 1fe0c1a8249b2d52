' Constantes de la facturación electrónica que usan las clases de 007: nombres de
' tablas y columnas (las de los DataSet que ellas mismas crean), carpetas de los comprobantes, extensiones y las
' etiquetas de las respuestas de TicketBAI. Los valores salen de sus nombres y de cómo se usan.

Public Module ConstantesModulos
    Public Const tabla_facturaselectronicas As String = "facturas_electronicas"
    Public Const TABLA_ITEMS As String = "Items"
    Public Const TABLA_LINEAS_FAC As String = "LineasFactura"
    Public Const CODIGO_ITEMS_DB As String = "BaseImponible"
    Public Const COLUMNA_IVA_ITEM_DB As String = "TipoImpositivo"
    Public Const COLUMNA_CUOTAIVA_DB As String = "CuotaImpuesto"
    Public Const COLUMNA_PCTIMPUESTOS As String = "PctImpuestos"
    Public Const COLUMNA_CLAVEREGIMENESPECIAL As String = "ClaveRegimenEspecial"
    Public Const NUM_LINEA_COLUMNA_DB As String = "NumLinea"
    Public Const CODIGO_FE_DB As String = "Codigo"
    Public Const CANTIDAD_DB As String = "Cantidad"
    Public Const PRECIO_DB As String = "Precio"
    Public Const DESCRIPCION_DB As String = "Descripcion"
    Public Const DESCUENTO_DB As String = "Descuento"
    Public Const PVP_DB As String = "PVP"
    Public Const SUB_TOTAL_PVP_DB As String = "SubTotalPVP"
    Public Const BASE_IMPONIBLE_DB As String = "BaseImponibleLinea"
    Public Const TIPO_iva_item_DB As String = "TipoIva"
    Public Const CUOTA_IVA_DB As String = "CuotaIva"
    Public Const TIPO_PRODUCTO_COLUMNA_DB As String = "TipoProducto"
    Public Const PORCENTAJE_RE_DB As String = "PorcentajeRE"
    Public Const CUOTA_RECARGO_DB As String = "CuotaRecargo"
    ''' <summary>El porcentaje del recargo de equivalencia que marca una línea con recargo.</summary>
    Public Const REQ As String = "5.2"
    Public Const ARTICULO_TEXT_PREDEFINIDO As String = "ARTICULO"
    Public Const CONSULTAR_TIPO_PRODUCTO As String = "SELECT TipoProducto FROM ARTICULOS WHERE Codigo = "
    Public Const LETRAS_ESPAÑOL As String = "ES"
    Public Const LETRAS_SPAIN As String = "SPAIN"
    Public Const LETRAS_NOMBRE_RECEPTOR As String = "CLIENTE"
    Public Const TIPO_FACTURA_COMPLETA As String = "F1"
    Public Const TIPO_FACTURA_SIMPLIFICADA_XCLIENTE As String = "F3"
    Public Const TIPO_PROGRAMA_A3DOtros As String = "a3dotros"
    Public Const TIPO_PROGRAMA_A3DSun As String = "a3dsun"
    Public Const RUTA_ALMACEN_COMPROBANTES As String = "\Comprobantes"
    Public Const RUTA_ALMACEN_COMPROBANTES_ZIP As String = "\Comprobantes\Zip"
    Public Const RUTA_ALMACEN_COMPROBANTES_DEFINITIVA As String = "\Comprobantes\Definitivos"
    Public Const RUTA_FACTURAS_FIRMADAS As String = "\Firmadas\"
    Public Const EXTENSION_FICHERO_XML As String = ".xml"
    Public Const EXTENSION_FICHERO_SIGNATURE As String = "_firmado"
    Public Const EXTENSION_FICHERO_SIGNATURE_XML As String = "_firmado.xml"
    Public Const FILE_PDF As String = "PDF"
    Public Const ID_TICKETBAI As String = "IdentificadorTBAI"
    Public Const ESTADO_TBAI As String = "Estado"
    Public Const ESTADO_TBAI_ANULADA As String = "Anulada"
    Public Const ESTADO_TBAI_PDTE_ANULAR As String = "PendienteAnular"
    Public Const NUM_DOCUMENTO_TBAI As String = "NumFactura"
    Public Const SEPARADOR_VALORES_QR_TBAI As String = "|"
    ' Las de la anulación de tickets (AnulacionFacturaPV_T): tablas y columnas de su SQL.
    Public Const TABLA_FACTURA_ELECTRONICA As String = "FACTURA_ELECTRONICA"
    Public Const TABLA_FACTURA_DETALLE As String = "FACTURA_DETALLE"
    Public Const TABLA_CASA_MATRIZ As String = "CASA_MATRIZ"
    Public Const SELECT_POR_TODO_CLIENTE As String = "SELECT * FROM CLIENTES WHERE Codigo = "
    Public Const CAMPO_F_DETAPRECIO As String = "DETA_PRECIO"
    Public Const TIPO_UNIDAD As String = "UNIDAD"
End Module

''' <summary>Texto en Base64 (UTF-8) del XML de VeriFactu que envía GenerarLROE.</summary>
Public Module FuncionesPV
    Public Function EncodeStrToBase64(ByVal texto As String) As String
        Return Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(texto))
    End Function
End Module

Public Module Constantes
    Public Const PAIS_ESPAÑA As String = "ESPAÑA"
    Public Const PAIS_ESPAÑA_COD As String = "ES"
    Public Const PAIS_CURAZAO_COD As String = "CW"
    ''' <summary>Tipo de identificación fiscal del receptor sin NIF.</summary>
    Public Const NO_IDFISCAL_NO As String = "0"
    ' La base de configuración del equipo que lee frmDatosVF.ObtenerDisco_Procesador (nada la llama) y su ayuda técnica.
    Public Const OLEDB_Connection_Provider As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="
    Public Const configuracion_datos_origen As String = "\Configuracion.mdb"
    Public Const Soporte_Tecnico_spa_cnfg_systeminfo As String = "select * from systeminfo"
    Public Const sistema_nroserie As String = "nroserie"
    Public Const sistema_identificador As String = "identificador"
    Public Const acp_arch_SoporteTecnico As String = "\SoporteTecnico.exe"
End Module

''' <summary>
''' Valores de los ficheros de texto del facturador de SUNAT (SFS) que escribe FacturaElectronicaPeru. Lo que fija el
''' formato (extensiones, versión, salto de línea) está escrito; los miembros con nombre de número (Item_Dos...,
''' TipoImpuesto_Dos) y los tributos son una tabla oculta del código que no está en el repositorio: dan "".
''' </summary>
Public Class DatosMaestro
    Public Const Item_Dos As String = ""
    Public Const Item_Nueve As String = ""
    Public Const Item_SaltonLinea As String = vbCrLf
    Public Const Version_DosCero As String = "2.1"
    Public Const CiustomizationID As String = "2.0"
    Public Const CodigoLeyenda As String = "1000"
    Public Const ExtensionDocumento_Cabecera As String = ".CAB"
    Public Const ExtensionDocumento_Detalle As String = ".DET"
    Public Const ExtensionDocumento_Tributo As String = ".TRI"
    Public Const ExtensionDocumento_Leyenda As String = ".LEY"
    Public Const Item_MultipleBase3 As String = ""
    Public Const Item_CincoMil As String = ""
    Public Const Item_Cuatrocientos_Treinta_Ocho As String = ""
    Public Const Item_Tres_MilTressientos_Once_Cuatro As String = ""
    Public Const Item_Tres_MilQuinientos_OchentaOcho As String = ""
    Public Const Item_Tres_MilNovecietos_VeintiUno As String = ""
    Public Const Item_T_U_C_U As String = ""
    Public Const Item_CuatroMil As String = ""

    Public Class TipoTarjeta
        Public Const TipoOperacion_PagoCuentaTerceros As String = "0101"
    End Class

    Public Class TipoImpuesto
        Public Const TipoImpuesto_Dos As String = ""
        Public Shared Function IdTributo(ByVal tipo As String) As String
            Return ""
        End Function
        Public Shared Function NombreImpuesto(ByVal tipo As String) As String
            Return ""
        End Function
        Public Shared Function CodigoTributo(ByVal tipo As String) As String
            Return ""
        End Function
    End Class
End Class

''' <summary>Los tributos que pide NotaElectronicaPeru: son los de A.Tributos (sus códigos están entre los textos ocultos).</summary>
Public Module pFunciones
    Public Function ObtenerCodigoTributo(ByVal codigo As String) As String
        Return Global.A.Tributos.ObtenerCodigoTributo(codigo)
    End Function
    Public Function ObtenerNombreTributo(ByVal codigo As String) As String
        Return Global.A.Tributos.ObtenerNombreTributo(codigo)
    End Function
    Public Function ObtenerTipoTributo(ByVal codigo As String) As String
        Return Global.A.Tributos.ObtenerCodigoInternacional(codigo)
    End Function
End Module

''' <summary>Las modificaciones de una venta guardadas en HISTORIALMODIFICACIONES.</summary>
Public Module FuncionesHistorialModificacioes
    ''' <summary>La última modificación de la venta (-1 si no tiene).</summary>
    Public Function ObtenerNumUltimaModificacion(ByVal bd As ConexionNet, ByVal numero As Long, ByVal esBoleta As Boolean) As Long
        Return ObtenerNumUltimaModificacion_F(bd, numero, esBoleta)
    End Function

    ''' <summary>La última modificación de la venta y, en precio, su total.</summary>
    Public Function ObtenerNumUltimaModificacionYPrecio(ByVal bd As ConexionNet, ByVal numero As Long, ByRef precio As Double) As Long
        Dim resultado As Long = -1
        Dim Reader As DataTableReader = bd.ConsultaBD_DataTableReader("select numModificacion, ENTREGATOTAL from HISTORIALMODIFICACIONES WHERE numVenta = ? ORDER BY numModificacion DESC", numero)
        If Reader.Read Then
            resultado = Reader("numModificacion")
            precio = IIf(IsDBNull(Reader("ENTREGATOTAL")), 0, Reader("ENTREGATOTAL"))
        End If
        Reader.Close()
        Return resultado
    End Function

    ''' <summary>El número de la factura rectificativa de la última modificación de la venta (0 si no tiene).</summary>
    Public Function ObtenerNumAbonoRectificativo(ByVal bd As ConexionNet, ByVal numero As Long, ByVal esBoleta As Boolean) As Long
        Dim resultado As Long = 0
        Dim Reader As DataTableReader = bd.ConsultaBD_DataTableReader("select NUMFACTRECTIFICATIVA from HISTORIALMODIFICACIONES WHERE numVenta = ? AND esBoleta = ? ORDER BY numModificacion DESC", numero, esBoleta)
        If Reader.Read AndAlso Not IsDBNull(Reader(0)) Then resultado = Reader(0)
        Reader.Close()
        Return resultado
    End Function
End Module
