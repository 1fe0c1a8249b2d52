' Gives frm_ProdElaborado extra names for objects it already holds, so code in its other parts can
' reach them under any of these names. Each alias property reads its source field on every access.
' UnirNombres instead copies the references into plain fields once, so those fields do not follow
' a later reassignment of the source. The remaining fields hold the values that PantallaInicial,
' BorrarCampos and the save code pass around.
Imports Utilidades

' Lo que las partes de frm_ProdElaborado leen y no declaran: cada nombre se une al objeto que sí se
' crea (conn, VI, RecursosRed, refresColores, la ConexionBD de Load) y los campos que nadie declaró.
Partial Public Class frm_ProdElaborado

#Region "Otros nombres de los mismos objetos"
    Private ReadOnly Property cone As OleDbConnection
        Get
            Return conn
        End Get
    End Property
    ''' <summary>
    ''' frm_principal and princ both return VI, and PantallaInicial makes all its load calls through
    ''' frm_principal.
    ''' </summary>
    Private ReadOnly Property frm_principal As Principal
        Get
            Return VI
        End Get
    End Property
    Private ReadOnly Property princ As Principal
        Get
            Return VI
        End Get
    End Property
    Private ReadOnly Property ConecEstable As ConexionBD
        Get
            Return conect
        End Get
    End Property
    Private ReadOnly Property controlLimite As Utilidades1
        Get
            Return util
        End Get
    End Property
    ''' <summary>
    ''' colores1 and confColores both return refresColores; PantallaInicial reads the modify
    ''' restriction through colores1.
    ''' </summary>
    Private ReadOnly Property colores1 As Colorear
        Get
            Return refresColores
        End Get
    End Property
    Private ReadOnly Property confColores As Colorear
        Get
            Return refresColores
        End Get
    End Property
    Private ReadOnly Property servid As Redimensionar
        Get
            Return RecursosRed
        End Get
    End Property
    ''' <summary>Los argumentos (disco, procesador, idioma) con que se abren el aviso de límite y la configuración regional.</summary>
    Private ReadOnly Property varemp As String
        Get
            Return Disco
        End Get
    End Property
    Private ReadOnly Property vardb As String
        Get
            Return Procesador
        End Get
    End Property
    Private ReadOnly Property predeter As String
        Get
            Return BD
        End Get
    End Property
    ''' <summary>Los de Utilidades1 y QuitarBotonesConfiguracion, como en frm_Principal: disco, procesador, nombre de la base.</summary>
    Private ReadOnly Property nombre_tabla_usuarios As String
        Get
            Return Disco
        End Get
    End Property
    Private ReadOnly Property nombre_tabla_facturaVta As String
        Get
            Return Procesador
        End Get
    End Property
    Private ReadOnly Property usuario_actual_en_uso As String
        Get
            Return nom_bd
        End Get
    End Property
    Private ReadOnly Property cadena_conexion As String
        Get
            Return ConexBD
        End Get
    End Property
    ''' <summary>
    ''' Only this alias has a setter, so assigning total_decimales_dinero changes DecimalesMoneda,
    ''' which decimales then returns.
    ''' </summary>
    Private Property total_decimales_dinero As Integer
        Get
            Return DecimalesMoneda
        End Get
        Set(value As Integer)
            DecimalesMoneda = value
        End Set
    End Property
    Private ReadOnly Property decimales As Integer
        Get
            Return DecimalesMoneda
        End Get
    End Property
    Private ReadOnly Property seccion_elaborados As BindingSource
        Get
            Return blogs
        End Get
    End Property
    Private ReadOnly Property dataListadoIngredientes As BindingSource
        Get
            Return blogsB
        End Get
    End Property
    ''' <summary>
    ''' Shared, so every instance reads and writes the same _instance. The close handler sets it to
    ''' Nothing through this property.
    ''' </summary>
    Private Shared Property frm_elaborado_abierto As frm_ProdElaborado
        Get
            Return _instance
        End Get
        Set(value As frm_ProdElaborado)
            _instance = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Created in Load from the connection just before UnirNombres runs, so ClaseLocal and cBD get
    ''' this object rather than Nothing.
    ''' </summary>
    Private conect As ConexionBD
    Private util As Utilidades1
    Private capa_intermedia As String = ""
    Private esta_migrado As String = ""
    ''' <summary>
    ''' Passed to CargarDatosIniciales in PantallaInicial, then read there to show or hide the
    ''' second-tax labels and box.
    ''' </summary>
    Private hay_segundo_impuesto As Boolean
    Private nombre_etiqueta_impuesto_simple As String = ""
    Private nombre_etiqueta_impuesto_doble As Long
    Private seccion_defecto As Boolean
    ''' <summary>
    ''' Set in PantallaInicial from the restriction looked up by this form's Name.
    ''' </summary>
    Private modificar_permitido As Boolean
    Private cambioscodigo As Boolean
    Private codigo_conocido As String = ""
    Private idRegistroProducto As Long
    Private esNuevo As Boolean
    ''' <summary>
    ''' BorrarCampos writes this into the code, entry, exit, minimum stock, stock and position
    ''' fields, so a cleared form shows 0 there instead of empty text.
    ''' </summary>
    Private Const valor_defecto_autonumerico As String = "0"

    ''' <summary>Los campos de las otras partes que nombran los mismos objetos (declarados y nunca asignados).</summary>
    Private Sub UnirNombres()
        ' Each field takes the object its source holds at this call, so Load must create conect
        ' and util first, as it does.
        formPrincipal = VI : ClsProducto = VI : _Principal = VI
        _conexion = conn : c_dbConn = conn
        objRedimensionar = RecursosRed : [redim] = RecursosRed : _Redimensionar = RecursosRed
        objColorear = refresColores : ClsColorear = refresColores : temaColores = refresColores
        objVariablesIniciales = VariablesIniciales
        ClaseLocal = conect : cBD = conect
        ClasUtilidades = util : UtilidadesVarias = util
    End Sub

    Private Sub inicializarDatos()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Besides emptying the fields, BorrarCampos removes the ingredient rows and hides the price,
    ''' characteristics and grid panels.
    ''' </summary>
    Private Sub Limpiar()
        BorrarCampos()
    End Sub
End Class
