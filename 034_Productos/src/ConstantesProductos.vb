' Piezas que los ficheros de la parte usan y que no se declaran en otro sitio.

Namespace A
    ''' <summary>
    ''' Cadenas ocultas del módulo (tabla del ofuscador): los datos están ocultos y no se suministran.
    ''' Devuelve "" para cada desplazamiento, solo para que el código compile.
    ''' </summary>
    Friend Class c8bc10cb5d25b7161c1a6f181b2f5607a
        Public Shared Function c2116125bdef47f9f4bdc5304693b00c1(ByVal desplazamiento As Integer) As String
            Return ""
        End Function
    End Class
End Namespace

''' <summary>
''' Textos de la pantalla de productos que el código lee como resources.X: las claves de acción (Nuevo, Modificar,
''' Eliminar...), el cero de los campos numéricos y los avisos cuyo texto dice el propio código.
''' </summary>
Friend Class resources
    Public Const Nuevo As String = "Nuevo"
    Public Const Modificar As String = "Modificar"
    Public Const Eliminar As String = "Eliminar"
    Public Const Modificando As String = "Modificando"
    Public Const Eliminando As String = "Eliminando"
    Public Const numCero As String = "0"
    ''' <summary>Columna en la que se sitúa la celda al pulsar una fila (la del nombre, como en los botones de navegación).</summary>
    Public Const fil As String = Constantes.COL_PROD_NOMBRE
    ''' <summary>Tabla cuyo límite de elementos mira ComprobarLimiteItems.</summary>
    Public Const desOpcion As String = Constantes.TABLA_PRODUCTOS
    Public Const mensaje11 As String = "El código ya existe en el producto: "
    Public Const msgbox_titulo As String = "Productos"
    ''' <summary>Tipo de licencia de demostración: la cadena oculta con que 040 (frmPrincipal.StockCero_Click) hace la misma
    ''' comprobación; no se suministra.</summary>
    Public Shared ReadOnly LicenciaDemo As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1300)
End Class

''' <summary>Columnas de la rejilla de productos (las de Principal.cargarGridProductos, y las de prod que añade
''' frm_Principal.AñadirColumnasFicha) y tablas de la ficha.</summary>
Public Module Constantes
    Public Const TABLA_PRODUCTOS As String = "prod"
    Public Const COL_PROD_ID As String = "codigo"
    Public Const COL_PROD_CODIGO As String = "codarticulo"
    Public Const COL_PROD_NOMBRE As String = "producto"
    Public Const COL_PROD_COD_BARRAS As String = "codbarras"
    Public Const COL_PROD_PRECIO As String = "PVP"
    Public Const COL_PROD_SECCION As String = "secciones"
    Public Const COL_PROD_PROVEEDOR As String = "proveedores"
    Public Const COL_PROD_IMPUESTOS As String = "iva"
    Public Const COL_PROD_SEGUNDO_IMPUESTO As String = "SegundoImpuesto"
    Public Const COL_PROD_COSTE As String = "PCoste"
    Public Const COL_PROD_MARGEN As String = "margen1"
    Public Const COL_PROD_ENTRADA As String = "Entrada"
    Public Const COL_PROD_SALIDA As String = "Salida"
    Public Const COL_PROD_STOCK_MINIMO As String = "stockminimo"
    Public Const COL_PROD_STOCK As String = "stock"
    Public Const COL_PROD_CI As String = "Ci"
    Public Const COL_PROD_MOSTRAR_EN_CAJA As String = "MostrarComoRapido"
    Public Const COL_PROD_IMAGEN_TPV As String = "imagen"
    Public Const COL_PROD_MEDIDA As String = "TipoUnidad"
    Public Const COL_PROD_MOSTRAR_EN As String = "SinDesc"
    Public Const COL_PROD_IMAGEN_BD As String = "Color"
    Public Const COL_PROD_COLOR As String = "Color"
    Public Const COL_PROD_POS As String = "Pos"
    Public Const COL_PROD_GESTION_C_NAT As String = "GestionCNat"
    Public Const COL_PROD_PRECIO_MEDIDA As String = "PrecioUnidadMedida"
    Public Const COL_PROD_UNIDAD_MEDIDA As String = "UnidadMedida"
    Public Const CARPETA_IMAGENES_TPV As String = "\ImagenesTPV\"
    Public Const CARPETAAYUDA As String = "\Ayuda\"
    Public Const EXTENSION_AYUDA As String = ".chm"
    Public Const CODIGO_MENSAJE_TITULO2 As String = ""

    ''' <summary>Los códigos de barras de los libros (CodigosBarras_Articulos).</summary>
    Public Class TBT_ArticulosCodBarras
        Public Const Tabla As String = "CodigosBarras_Articulos"
        Public Const IDProducto As String = "id_Producto"
    End Class
    Public Class TP_TotalDoc
        Public Const Campo As String = "TP_TotalDoc"
    End Class
    Public Class Verifactu
        Public Const Verde As String = "Verde"
    End Class

    ''' <summary>Los estados de la ficha de talla y color (los que pone ModoCambios en m_estado).</summary>
    Public Const Alta As String = "Nuevo"
    Public Const Modificar As String = "Modificar"
End Module

''' <summary>Tablas del producto por talla y color (Producto y Producto_t_c, las que lee frm_ProductoTexTallaColor.Auxiliares).</summary>
Public Class Tablas
    Public Const TextilTallaColores As String = "Producto_t_c"
End Class

Public Class TablaTextilTallaColores
    Public Const Tabla As String = "Producto_t_c"
    Public Const CampoClave As String = "p_Codigo"
    Public Const CampoOrderBy As String = "p_Codigo"
End Class

Public Class TablaProductos
    Public Const Tabla As String = "Producto"
End Class

Public Class ConstantesVarGlobal
    ''' <summary>Columna de la rejilla por la que se busca el producto grabado.</summary>
    Public Const Conexion_DB_Local As String = "codigo"
End Class

''' <summary>Sentencias y textos de la ficha de talla y color.</summary>
Public Class LN
    Public Const BorrarColTallaProductos As String = "DELETE FROM Producto_t_c WHERE p_Codigo = "
    Public Const art_desactivado As String = "Desactivado='"
    Public Const SeleccionaFoto As String = "Seleccione una foto"
End Class

Public Class Fotos
    Public Const tamanoMayor As String = "La foto es demasiado grande. "
End Class

Public Class UpdFoto
    Public Const limite100k As String = "El límite es de 100 KB."
End Class

Public Class Formatos
    Public Const [Error] As String = "Error"
End Class

''' <summary>Columnas de Costa Rica de productos_plus, las que escribe guardar_datos.</summary>
Public Class PRODUCTOS_CR
    Public Const _TIPO_PROD As String = "TipoProdCR"
    Public Const _COD_IMP As String = "CodImpCR"
    Public Const _COD_CABYS As String = "CodigoCABYS"
    Public Const _COD_TARIFA_IMP As String = "CodTarifaImpuesto"
End Class

Public Class Tablas0100
    Public Const PRODUCTOS As String = "productos_plus"
End Class

''' <summary>Valor de un botón del panel de secciones / de marcas-proveedores: el manejador lee id y Nombre.</summary>
Public Class TipoPanelSeccion
    Public ReadOnly id, Nombre, Telefono, Observaciones, RutaImg As String
    Public Sub New(id As String, nombre As String, telefono As String, observaciones As String, rutaImg As String)
        Me.id = id : Me.Nombre = nombre : Me.Telefono = telefono : Me.Observaciones = observaciones : Me.RutaImg = rutaImg
    End Sub
End Class

Public Class TipoPanelProveedor
    Inherits TipoPanelSeccion
    Public Sub New(id As String, nombre As String, telefono As String, observaciones As String, rutaImg As String)
        MyBase.New(id, nombre, telefono, observaciones, rutaImg)
    End Sub
End Class

''' <summary>
''' Cadenas ocultas que algunos formularios leen por número (GetOculto): los datos están ocultos y no se
''' suministran; devuelve "" para cada número, solo para que el código compile.
''' </summary>
Friend Class CadenasOcultas
    Public Function GetOculto(ByVal numero As Integer) As String
        Return ""
    End Function
End Class
