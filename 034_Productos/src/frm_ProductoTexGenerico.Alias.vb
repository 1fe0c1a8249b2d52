' Gives the form's other partial-class parts several names for each shared object and maps each
' name onto one backing field, so code that uses different names still reaches the same
' connection, grid source, theme or product id. Read-only aliases return their field. Read-write
' aliases pass assignments straight through, so the alias and the field never disagree.
' UnirNombres copies references into the fields that the other parts use. Those copies are taken
' when UnirNombres runs, so it has to run after the source fields are assigned.
Imports Utilidades

' Lo que las partes de frm_ProductoTexGenerico leen y no declaran. Aquí cada nombre legible se une al campo de
' frm_ProductoTexGenerico.Inicio que sí se asigna:
' la conexión, disco, procesador, idioma, Principal, Redimensionar, Colorear, el nombre de la base y la
' BindingSource de la rejilla.
Partial Public Class frm_ProductoTexGenerico

#Region "Otros nombres de los mismos objetos"
    ''' <summary>
    ''' All three Principal aliases return miPrincipal, so replacing that one field changes what
    ''' every alias returns.
    ''' </summary>
    Private ReadOnly Property _Principal As Principal
        Get
            Return miPrincipal
        End Get
    End Property
    Private ReadOnly Property oPrincipal As Principal
        Get
            Return miPrincipal
        End Get
    End Property
    Private ReadOnly Property cPrincipal As Principal
        Get
            Return miPrincipal
        End Get
    End Property
    ''' <summary>
    ''' All three connection aliases return the same OleDbConnection object, so opening or closing
    ''' it through one name also affects the other two.
    ''' </summary>
    Private ReadOnly Property _ConGeneral As OleDbConnection
        Get
            Return c16ddb025bab8dd7bed06e7bc6ff5b905
        End Get
    End Property
    Private ReadOnly Property cnMy As OleDbConnection
        Get
            Return c16ddb025bab8dd7bed06e7bc6ff5b905
        End Get
    End Property
    Private ReadOnly Property cnOleDb As OleDbConnection
        Get
            Return c16ddb025bab8dd7bed06e7bc6ff5b905
        End Get
    End Property
    Private ReadOnly Property _StringConBase As String
        Get
            Return c15b4880dfa85a9a37665ac210beea30f
        End Get
    End Property
    Private ReadOnly Property _conFacturacionElectronica As String
        Get
            Return c11f2a664e08cfb0fc71385b86c2bdddf
        End Get
    End Property
    Private ReadOnly Property _PassGeneral As String
        Get
            Return nombreBD
        End Get
    End Property
    Private ReadOnly Property nombreTabla As String
        Get
            Return nombreBD
        End Get
    End Property
    Private ReadOnly Property _AlmacenPorFamilias As String
        Get
            Return cfd2c65622062bdc3fe60a316b92fd346
        End Get
    End Property
    Private ReadOnly Property _Resolucion As Redimensionar
        Get
            Return c010df4054a3440f976116b4e82a67aac
        End Get
    End Property
    Private ReadOnly Property _Colorear As Colorear
        Get
            Return temaColores
        End Get
    End Property
    ''' <summary>
    ''' This alias and _AltoAnterior read and write their fields directly, so a value stored through
    ''' the alias is exactly what the field holds afterwards.
    ''' </summary>
    Private Property _AnchoAnterior As Double
        Get
            Return anchoAnterior
        End Get
        Set(value As Double)
            anchoAnterior = value
        End Set
    End Property
    Private Property _AltoAnterior As Double
        Get
            Return altoAnterior
        End Get
        Set(value As Double)
            altoAnterior = value
        End Set
    End Property
    ''' <summary>
    ''' All three BindingSource aliases return bsGridProductos. A filter that Filtrar_DataGridView
    ''' applies to that source shows through every alias.
    ''' </summary>
    Private ReadOnly Property _DBGridProveedores As BindingSource
        Get
            Return bsGridProductos
        End Get
    End Property
    Private ReadOnly Property grid_Albaranes As BindingSource
        Get
            Return bsGridProductos
        End Get
    End Property
    Private ReadOnly Property contadorFilasFiltradas As BindingSource
        Get
            Return bsGridProductos
        End Get
    End Property
    Private ReadOnly Property cConexion As ConexionBD
        Get
            Return _ConBase
        End Get
    End Property
    Private ReadOnly Property cFunciones As ConexionBD
        Get
            Return _ConBase
        End Get
    End Property
    ''' <summary>
    ''' _UnidadesPack and SeparadorDecimal share numeroDecimales. For example, assigning 3 to
    ''' _UnidadesPack makes SeparadorDecimal return 3 as well.
    ''' </summary>
    Private Property _UnidadesPack As Integer
        Get
            Return numeroDecimales
        End Get
        Set(value As Integer)
            numeroDecimales = value
        End Set
    End Property
    Private ReadOnly Property SeparadorDecimal As Integer
        Get
            Return numeroDecimales
        End Get
    End Property
    Private Property PermiteModificar As Boolean
        Get
            Return _PermisoModificar
        End Get
        Set(value As Boolean)
            _PermisoModificar = value
        End Set
    End Property
    Private ReadOnly Property oRestricciones As Colorear
        Get
            Return temaColores
        End Get
    End Property
    ''' <summary>
    ''' Writes Idarticulo, which Carga_DatosComboBox puts into its query and ImprimirEtiqueta passes
    ''' through CInt, so the value set here decides which product those methods use.
    ''' </summary>
    Private Property idProducto As Long
        Get
            Return Idarticulo
        End Get
        Set(value As Long)
            Idarticulo = value
        End Set
    End Property
    Private ReadOnly Property ModoOrigen As String
        Get
            Return Modo
        End Get
    End Property
    Private ReadOnly Property Referencia As String
        Get
            Return _DataBaseGeneral
        End Get
    End Property
    ''' <summary>CargarDatosMigracion deja la migración como texto ("True"/"False").</summary>
    Private ReadOnly Property FiltroTienda As Boolean
        Get
            ' Only the exact text "True" gives True. The initial "" and "False" both give False.
            Return _AppMigrada = "True"
        End Get
    End Property
    ''' <summary>
    ''' Shared alias over instancia. Cargar and frm_FormClosing set instancia to Nothing, so after
    ''' the form closes this alias returns Nothing.
    ''' </summary>
    Private Shared Property _Producto As frm_ProductoTexGenerico
        Get
            Return instancia
        End Get
        Set(value As frm_ProductoTexGenerico)
            instancia = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Backs both cConexion and cFunciones. UnirNombres copies it into DatosProductos1, which
    ''' Carga_DatosComboBox uses for its query.
    ''' </summary>
    Private _ConBase As ConexionBD
    Private _Utilidades2 As Utilidades1
    Private _DataBaseGeneral As String = ""
    Private _AppMigrada As String = ""
    Private _PrecioConImpuesto As Boolean
    Private _OcultarArticulos As String = ""
    Private _OpcionAdicional As Long
    Private _ColorBoton As Color
    Private _ErrorCarga As Boolean
    Private _PermisoModificar As Boolean
    Private mostrandoProducto As Boolean
    ''' <summary>
    ''' Starts at 2, so _UnidadesPack and SeparadorDecimal return 2 until something assigns a new
    ''' value.
    ''' </summary>
    Private numeroDecimales As Integer = 2
    Private Titulo As String = ""
    Private cCodigoAModificar As String = ""
    Private CodEmpresa As Long
    Private Modo As String = ""
    Private cuentaOsql As Long = -1
    Private CodUsuario As Long
    Private CodTienda As String = ""
    Private DetectarCambios As Boolean
    ''' <summary>Cadenas ocultas de este formulario (GetOculto): los datos están ocultos y no se suministran.</summary>
    Private ReadOnly _Encript As New CadenasOcultas

    ''' <summary>Los campos de las otras partes que nombran los mismos objetos (declarados y nunca asignados).</summary>
    Private Sub UnirNombres()
        ' Each assignment copies the reference held at this moment. If a source field is
        ' reassigned later, the copy keeps pointing at the old object.
        objPrincipal = miPrincipal
        Conexion = c16ddb025bab8dd7bed06e7bc6ff5b905 : cn = c16ddb025bab8dd7bed06e7bc6ff5b905
        objRedimensionar = c010df4054a3440f976116b4e82a67aac : Redimensionar = c010df4054a3440f976116b4e82a67aac
        ObjColorear = temaColores : Colores = temaColores
        ObjVariablesIniciales = c58d2b07892fed036f78fd1831ce8dd42
        ListadoConfiguracion = c15b4880dfa85a9a37665ac210beea30f : Vista = c11f2a664e08cfb0fc71385b86c2bdddf : CadenaConfRegional = c1f0f05b2cad43004687908cb6a642499
        ' If _ConBase is still Nothing here, DatosProductos1 is Nothing too, and
        ' Carga_DatosComboBox fails when it runs its query.
        Utiles = _Utilidades2 : DatosProductos1 = _ConBase
    End Sub

    ''' <summary>
    ''' Builds the designer controls. Any code that touches grid_Productos, txtcodigo or the other
    ''' controls has to run after this call.
    ''' </summary>
    Private Sub InicializarControles()
        InitializeComponent()
    End Sub

    Private Sub Limpiar_Controles()
        ' Resets the text fields to "0" or "", clears the combos and defaults chMostrarEnCaja to
        ' checked.
        LimpiarCampos()
    End Sub

    Private Sub ClickFiltroSeccion(ByVal sender As Object, ByVal objeto As Object)
        ' objeto must be an ObjetoPanel. A Valor of Nothing lifts the section filter and shows
        ' every product.
        FiltrarPorSeccion(sender, objeto)
    End Sub
End Class
