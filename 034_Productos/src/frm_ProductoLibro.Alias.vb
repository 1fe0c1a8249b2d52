Imports Utilidades

' Lo que las partes de frm_ProductoLibro leen y no declaran: cada nombre se une al objeto que sí se
' crea (ConexionManual, MiPrincipal, redimensionar, Colores, la ConexionBD de Load) y los campos que nadie declaró.
Partial Public Class frm_ProductoLibro

#Region "Otros nombres de los mismos objetos"
    Private ReadOnly Property Principal As Principal
        Get
            Return MiPrincipal
        End Get
    End Property
    Private ReadOnly Property conexCodigoBarras As OleDbConnection
        Get
            Return ConexionManual
        End Get
    End Property
    Private ReadOnly Property baseDatos As ConexionBD
        Get
            Return conf
        End Get
    End Property
    Private ReadOnly Property accesoDatos As ConexionBD
        Get
            Return conf
        End Get
    End Property
    Private ReadOnly Property licencia As Utilidades1
        Get
            Return ourUtilidades
        End Get
    End Property
    Private ReadOnly Property ourColorear As Colorear
        Get
            Return Colores
        End Get
    End Property
    Private ReadOnly Property configuracionColores As Colorear
        Get
            Return Colores
        End Get
    End Property
    Private ReadOnly Property seguridad As Colorear
        Get
            Return Colores
        End Get
    End Property
    Private ReadOnly Property TextoFiltrar As BindingSource
        Get
            Return bsProductos
        End Get
    End Property
    Private ReadOnly Property datosProductos As BindingSource
        Get
            Return bsProductos
        End Get
    End Property
    ''' <summary>Disco, procesador y nombre de la base, como en frm_Principal (Utilidades1 y QuitarBotonesConfiguracion).</summary>
    Private ReadOnly Property Usuario As String
        Get
            Return PescarGenerico
        End Get
    End Property
    Private ReadOnly Property Empresa As String
        Get
            Return PescarEspecifico
        End Get
    End Property
    Private ReadOnly Property Perfil As String
        Get
            Return LNombreBasedeDatos
        End Get
    End Property
    Private ReadOnly Property CombinarLibreria As String
        Get
            Return DiscoProc
        End Get
    End Property
    ''' <summary>Los argumentos (disco, procesador, redimensionar, idioma) del aviso de licencia caducada.</summary>
    Private ReadOnly Property conexOrig_ As String
        Get
            Return PescarGenerico
        End Get
    End Property
    Private ReadOnly Property conPcDeBase_ As String
        Get
            Return PescarEspecifico
        End Get
    End Property
    Private ReadOnly Property conLocal_ As Redimensionar
        Get
            Return redimensionar
        End Get
    End Property
    Private ReadOnly Property connArt As String
        Get
            Return idioma
        End Get
    End Property
    ''' <summary>El producto mostrado (MostrarProducto lo deja en idProductoActual).</summary>
    Private ReadOnly Property autonumProd As Long
        Get
            Return idProductoActual
        End Get
    End Property
    ''' <summary>Tienda y migración con que se graba (los de frm_ProductoLibro.Auxiliares).</summary>
    Private ReadOnly Property codigoLic As String
        Get
            Return codEmpresa
        End Get
    End Property
    Private ReadOnly Property codLicServidor As String
        Get
            Return codEmpresa
        End Get
    End Property
    Private ReadOnly Property enServidor As Boolean
        Get
            Return usarWhereCodEmpresa
        End Get
    End Property
    Private ReadOnly Property idLocal As Long
        Get
            Return idSecundario
        End Get
    End Property
    Private Shared Property ProductoActual As frm_ProductoLibro
        Get
            Return instance_Renamed
        End Get
        Set(value As frm_ProductoLibro)
            instance_Renamed = value
        End Set
    End Property
#End Region

    Private ourUtilidades As Utilidades1
    Private GestionarMigracionSA As String = ""
    Private MigracionActiva As String = ""
    Private Configuracion_ComboProd As Integer
    Private FactElectronica As Boolean
    Private DesactivarControlDuplicados As String = ""
    Private PermitirVentasNegativos As Long
    Private MostrarDescatalogados As Boolean
    Private RestriccionModificar As Boolean
    Private mostrarProductoEnEdicion As Boolean
    Private idProductoActual As Long
    Private nombreImagen As String = ""
    Private ultimoCodigoBuscado As String = ""
    ''' <summary>Los valores de accion al dar de alta y al modificar (los que ponen cmdNuevo y ModoCambios).</summary>
    Private Const propAgregar As String = "Nuevo"
    Private Const propModificar As String = "Modificando"

    ''' <summary>Los campos de las otras partes que nombran los mismos objetos (declarados y nunca asignados).</summary>
    Private Sub UnirNombres()
        frmPrincipal = MiPrincipal : _Principal = MiPrincipal : objPrincipal = MiPrincipal
        conexion = ConexionManual : cn = ConexionManual : conn = ConexionManual
        objRedimensionar = redimensionar : Red = redimensionar : miConfiguracion = redimensionar
        objColorear = Colores : colorearControles = Colores
        objVariables = variables
        BD_Local = conf
        _Utilidades = ourUtilidades
        bsProductos = CargandoRegistro1 : tabla_grid_Productos = CargandoRegistro1
        _usuario = PescarGenerico : _pass = PescarEspecifico : Directorio = idioma
    End Sub

    Private Sub CargarListasContastes()
        InitializeComponent()
    End Sub

    Private Sub MostrarCodigosBarras(ByVal bd As Object, ByVal grid As DataGridView, ByVal id As Long)
        MiPrincipal.CargarCodigosBarras(ConexionManual, grid, id)
    End Sub

    Private Function ObtenerColorPanel(ByVal k As Integer) As Color
        Return ColorCbGenero(k)
    End Function

    ''' <summary>Los botones de proveedor filtran como ClickSeccion, que lee un Principal.Proveedor.</summary>
    Private Sub Proveedor_ClickBoton(ByVal sender As Object, ByVal e As Object)
        ClickSeccion(sender, e)
    End Sub

    Private Sub CrearObjetoPanel(ByRef objPanel As PanelTactil.ObjetoPanel, ByVal colorFondo As Color, ByVal texto As String, ByVal imagen As String, ByVal valor As Object)
        ConfigurarPanel(objPanel, colorFondo, texto, imagen, valor)
    End Sub

    Private Sub LimpiarFormulario()
        formLimpio()
    End Sub

    Private Sub Barra(ByVal accion As String)
        MostrarMensajeAccion(accion)
    End Sub

    Private Function validar() As Boolean
        Return ComprobarFormulario()
    End Function

    ''' <summary>Tras grabar o borrar, la ficha vuelve al modo normal con el producto guardado.</summary>
    Private Sub desbloquearPorCodigoLic()
        accion = ""
        AcCancelar()
    End Sub

    ''' <summary>Marca el producto mostrado como borrado y recarga la rejilla.</summary>
    Private Sub eliminarProducto()
        Using orden As New OleDbCommand("UPDATE productos SET Borrado = -1 WHERE autonum = ?", ConexionManual)
            orden.Parameters.AddWithValue("@autonum", autonumProd)
            orden.ExecuteNonQuery()
        End Using
        MiPrincipal.cargarGridProductos(ConexionManual, grid_Productos, bsProductos, False, False, False, True, True)
        MostrarProducto()
    End Sub
End Class
