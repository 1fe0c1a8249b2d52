' Maps many names onto a few real fields and objects, so code elsewhere in the class that reads a
' different name gets the same instance. The properties are aliases with no state of their own.
' UnirNombres copies the same references into more fields and creates the shared lists when they
' are missing. Most methods forward to another method or object. NombrePorCodigo and
' eliminar_registro run their own OleDb commands on conexion. objetoTemporalCero is a plain record
' with public fields for one size and colour combination.
Imports Utilidades

' Lo que las partes de frm_ProductoTexTallaColor leen y no declaran: cada nombre se une al objeto que
' sí se crea (conexion, disco, proc, VariablesGlobales, gRedimensionar, gColorear, la ConexionBD de Load,
' las listas de colores y tallas asignados) y los campos que nadie declaró. Las consultas de tallas y
' colores están ocultas (ConsultabaseProducto): esos trabajos no funcionan sin ellas.
Partial Public Class frm_ProductoTexTallaColor

#Region "Otros nombres de los mismos objetos"
    ''' <summary>
    ''' Principal and granPrincipal both return VariablesGlobales, so a change made through either
    ''' name is seen through the other and through cl_princ and objPrincipal after UnirNombres.
    ''' </summary>
    Private ReadOnly Property Principal As Principal
        Get
            Return VariablesGlobales
        End Get
    End Property
    Private ReadOnly Property granPrincipal As Principal
        Get
            Return VariablesGlobales
        End Get
    End Property
    ''' <summary>
    ''' cadConex, conexionOleDb and conConta all return conexion, so commands built on any of them
    ''' share one connection and its open or closed state.
    ''' </summary>
    Private ReadOnly Property cadConex As OleDbConnection
        Get
            Return conexion
        End Get
    End Property
    Private ReadOnly Property conexionOleDb As OleDbConnection
        Get
            Return conexion
        End Get
    End Property
    Private ReadOnly Property conConta As OleDbConnection
        Get
            Return conexion
        End Get
    End Property
    Private ReadOnly Property ColoresProyecto As Colorear
        Get
            Return gColorear
        End Get
    End Property
    ''' <summary>
    ''' FComp returns Me, so code that reaches the form through FComp acts on this instance and not
    ''' on a new form.
    ''' </summary>
    Private ReadOnly Property FComp As frm_ProductoTexTallaColor
        Get
            Return Me
        End Get
    End Property
    Private ReadOnly Property objLicencia As Utilidades1
        Get
            Return Ut
        End Get
    End Property
    Private ReadOnly Property conexionExterna As String
        Get
            Return disco
        End Get
    End Property
    Private ReadOnly Property usuarioOperadorConectado As String
        Get
            Return proc
        End Get
    End Property
    Private ReadOnly Property AMBIENTE_EMPRESA As String
        Get
            Return nombreBD
        End Get
    End Property
    Private ReadOnly Property cadenaActividades As String
        Get
            Return nombreBD
        End Get
    End Property
    ''' <summary>
    ''' Built from disco and proc each time it is read, so it follows any later change to either
    ''' field; with "A" and "B" it reads "AB".
    ''' </summary>
    Private ReadOnly Property ModificacionStock1vez As String
        Get
            Return disco & proc
        End Get
    End Property
    ''' <summary>
    ''' Reads and writes numDecimales, the same field separadorDecimal returns, so a value set here
    ''' is what separadorDecimal gives next.
    ''' </summary>
    Private Property CodigoProductoAutonumerico As Integer
        Get
            Return numDecimales
        End Get
        Set(value As Integer)
            numDecimales = value
        End Set
    End Property
    Private ReadOnly Property separadorDecimal As Integer
        Get
            Return numDecimales
        End Get
    End Property
    ''' <summary>
    ''' buscando, filtroBusqueda and cGridProdName are all ostall, so a filter or position set
    ''' through one appears in the other two.
    ''' </summary>
    Private ReadOnly Property buscando As BindingSource
        Get
            Return ostall
        End Get
    End Property
    Private ReadOnly Property filtroBusqueda As BindingSource
        Get
            Return ostall
        End Get
    End Property
    Private ReadOnly Property cGridProdName As BindingSource
        Get
            Return ostall
        End Get
    End Property
    Private ReadOnly Property colorBotonDefecto As Color
        Get
            Return colorMarcoBoton
        End Get
    End Property
    ''' <summary>
    ''' IDProducto, valor, nProductoTC and buscar all read Id_prod, and only IDProducto can set it;
    ''' assigning it changes the row eliminar_registro deactivates.
    ''' </summary>
    Private Property IDProducto As Long
        Get
            Return Id_prod
        End Get
        Set(value As Long)
            Id_prod = value
        End Set
    End Property
    Private ReadOnly Property valor As Long
        Get
            Return Id_prod
        End Get
    End Property
    Private ReadOnly Property nProductoTC As Long
        Get
            Return Id_prod
        End Get
    End Property
    ''' <summary>
    ''' buffColoresAsignados and lstPa_ColorTC return listColores, which stays Nothing until
    ''' UnirNombres creates it.
    ''' </summary>
    Private ReadOnly Property buffColoresAsignados As List(Of Object)
        Get
            Return listColores
        End Get
    End Property
    Private ReadOnly Property buffTallasAsignadas As List(Of Object)
        Get
            Return listTallas
        End Get
    End Property
    Private ReadOnly Property lstPa_ColorTC As List(Of Object)
        Get
            Return listColores
        End Get
    End Property
    Private ReadOnly Property lstPa_TallaTC As List(Of Object)
        Get
            Return listTallas
        End Get
    End Property
    ''' <summary>
    ''' Returns lsProdTallas, which UnirNombres creates when it is Nothing.
    ''' </summary>
    Private ReadOnly Property ListaCT As List(Of ProdTallaColor)
        Get
            Return lsProdTallas
        End Get
    End Property
    Private ReadOnly Property cConex As String
        Get
            Return cadenaBDAux
        End Get
    End Property
    ''' <summary>CargarDatosMigracion deja la migración como texto ("True"/"False").</summary>
    Private ReadOnly Property modoServidor As Boolean
        Get
            Return EstamosEnLaRed = "True"
        End Get
    End Property
    Private Property accion As String
        Get
            Return m_estado
        End Get
        Set(value As String)
            m_estado = value
        End Set
    End Property
    ''' <summary>
    ''' Shares modoEdicion, so setting estoyModificando is the same as setting that field.
    ''' </summary>
    Private Property estoyModificando As Boolean
        Get
            Return modoEdicion
        End Get
        Set(value As Boolean)
            modoEdicion = value
        End Set
    End Property
    Private ReadOnly Property conDatos As String
        Get
            Return disco
        End Get
    End Property
    Private ReadOnly Property nomEmpresa As String
        Get
            Return proc
        End Get
    End Property
    Private ReadOnly Property logo As String
        Get
            Return idiomaTraducido
        End Get
    End Property
    ''' <summary>
    ''' Both Shared properties read and write the single instancia, so setting either one replaces
    ''' the form that every caller of either name sees.
    ''' </summary>
    Private Shared Property frm_Buscador As frm_ProductoTexTallaColor
        Get
            Return instancia
        End Get
        Set(value As frm_ProductoTexTallaColor)
            instancia = value
        End Set
    End Property
    Private Shared Property frm_ProductoTexTallaColor_sin As frm_ProductoTexTallaColor
        Get
            Return instancia
        End Get
        Set(value As frm_ProductoTexTallaColor)
            instancia = value
        End Set
    End Property
    ''' <summary>
    ''' Returns bd, which UnirNombres copies into conex and conexion_db; bd must be assigned before
    ''' UnirNombres runs or those copies stay Nothing.
    ''' </summary>
    Private ReadOnly Property conexionBD As ConexionBD
        Get
            Return bd
        End Get
    End Property
    ''' <summary>La clave del producto que se graba.</summary>
    Private ReadOnly Property buscar As Long
        Get
            Return Id_prod
        End Get
    End Property
#End Region

    Private bd As ConexionBD
    Private Ut As Utilidades1
    Private Id_prod As Long
    Private cad_precio_producto As String = ""
    Private actualizandoPVP As String = ""
    Private colorMarcoBoton As Color
    Private cadenaBDAux As String = ""
    Private EstamosEnLaRed As String = ""
    ''' <summary>
    ''' Starts at 2 and backs both CodigoProductoAutonumerico and separadorDecimal.
    ''' </summary>
    Private numDecimales As Integer = 2
    Private MantenimientoSeccionesUnificada As Boolean
    Private LongitudLineaTicket As String = ""
    Private FacturaTicketConFormatoTexto As Long
    Private ver_producto As Boolean
    Private puedeModificar As Boolean
    ''' <summary>
    ''' Only actualizarAutomatico and ImagenValida start True; the other Boolean flags start False.
    ''' </summary>
    Private actualizarAutomatico As Boolean = True
    Private seCargoRegistro As Boolean
    Private habraCambios As Boolean
    Private modoEdicion As Boolean
    Private ImagenValida As Boolean = True
    Private pasoActual As Integer
    Private conexionServidor As Long = -1
    Private codigosNuevos As String = ""
    Private codigosBorrados As Boolean
    ''' <summary>
    ''' Created with the form, so this list is never Nothing before anything adds to it.
    ''' </summary>
    Private objetosTemporalcero As New List(Of objetoTemporalCero)

    ''' <summary>
    ''' Selects only the providers whose borrado column is false.
    ''' </summary>
    Private Const consultaProveedores As String = "select * from proveedores where borrado = false"
    Private Const comillas As String = "'"
    Private Const fincomillas As String = "'"
    Private Const sep As String = ","
    ''' <summary>
    ''' Two single quotes, an empty SQL text literal.
    ''' </summary>
    Private Const campoVacio As String = "''"
    Private Const SEPARADOR As String = ";"
    ''' <summary>Lo que devuelven la búsqueda y la recuperación cuando no se elige nada, y el filtro "todos".</summary>
    Private Const SIN_ELEGIR As String = "nulo"
    Private Const NOM_ID As String = "codigo"
    Private Const NOM_TXT As String = "producto"
    Private Const SEA_ESTO As String = "Aviso"
    Private Const Imagenes As String = "\Resources\imagenes\"
    ''' <summary>Tipos de negocio que llevan marca y temporada en el alta (se comparan con el nombre de la base).</summary>
    Private Const p_Productos As String = "PRODUCTOS"
    Private Const p_Inmobiliaria_grupoViviendas As String = "INMOBILIARIA"
    Private Const p_alquilerVehiculos As String = "ALQUILER"
    Private Const p_taller As String = "TALLER"
    ''' <summary>Condición de las grabaciones de la tabla de tallas y colores.</summary>
    Private Const obtenerWhere As String = "p_Codigo = "

    ''' <summary>Los campos de las otras partes que nombran los mismos objetos (declarados y nunca asignados).</summary>
    Private Sub UnirNombres()
        ' References are copied at call time, so if conexion, VariablesGlobales, gColorear or
        ' ostall are later given new objects, these fields keep the old ones until UnirNombres
        ' runs again.
        cn = conexion
        cl_princ = VariablesGlobales : objPrincipal = VariablesGlobales
        c_conx = conexion
        rsz = gRedimensionar
        m_color = gColorear : objColores = gColorear
        utl = Ut
        conex = bd : conexion_db = bd
        binding = ostall
        ' Each list is created only when Nothing, so a second call keeps existing contents instead
        ' of clearing them.
        If listColores Is Nothing Then listColores = New List(Of Object)
        If listTallas Is Nothing Then listTallas = New List(Of Object)
        If matrizTallasColores Is Nothing Then matrizTallasColores = New List(Of ObjetoTallaColor)
        ' Assigned after the creation checks, so lsColores and lsTallas point at the same lists as
        ' listColores and listTallas and never at Nothing.
        lsColores = listColores : lsTallas = listTallas
        If lsProdTallas Is Nothing Then lsProdTallas = New List(Of ProdTallaColor)
        m_serie = disco : rutas = proc : m_modulo = idiomaTraducido
    End Sub

    Private Sub CargarCombos()
        InitializeComponent()
    End Sub

    Private Function AN1() As String
        Return gVariablesIniciales.stringComponente_Interno
    End Function

    ''' <summary>Tipo de letra de los botones de los paneles: el del formulario.</summary>
    Private Function ObtenerTipoLetraFamilia() As String
        Return Font.FontFamily.Name
    End Function

    ''' <summary>Cadenas ocultas de este formulario (consultas de tallas y colores): los datos están ocultos y no se suministran.</summary>
    Private Function ConsultabaseProducto(ByVal desplazamiento As Integer) As String
        Return ""
    End Function

    ''' <summary>
    ''' Forwards to bd, so it throws if bd has not been assigned.
    ''' </summary>
    Private Function ConsultaBD_DataTableReader(ByVal sql As String) As DataTableReader
        Return bd.ConsultaBD_DataTableReader(sql)
    End Function

    ''' <summary>
    ''' Passes the same arguments to VariablesGlobales and returns its row count unchanged.
    ''' </summary>
    Private Function Filtrar_DataGridView(ByVal seccion As String, ByVal proveedor As String, ByVal bs As BindingSource, ByVal grid As DataGridView) As Integer
        Return VariablesGlobales.Filtrar_DataGridView(seccion, proveedor, bs, grid)
    End Function

    Private Function SeccionNombre(ByVal codigo As Object) As String
        ' SeccionNombre and ProveedorNombre differ only in the query; both take the name from
        ' NombrePorCodigo.
        Return NombrePorCodigo("SELECT Nombre FROM secciones WHERE Codigo = ?", codigo)
    End Function

    Private Function ProveedorNombre(ByVal codigo As Object) As String
        Return NombrePorCodigo("SELECT nombre FROM proveedores WHERE codigo = ?", codigo)
    End Function

    Private Function NombrePorCodigo(ByVal sql As String, ByVal codigo As Object) As String
        Using orden As New OleDbCommand(sql, conexion)
            orden.Parameters.AddWithValue("@codigo", codigo)
            Dim nombre = orden.ExecuteScalar()
            ' ExecuteScalar gives Nothing when no row matches and DBNull when the name column is
            ' null; both become "".
            Return If(nombre Is Nothing OrElse IsDBNull(nombre), "", nombre.ToString)
        End Using
    End Function

    Private Sub cargarSecciones()
        MostrarSeccionesFamilias()
    End Sub

    ''' <summary>Los paneles de colores y tallas, y los asignados al producto mostrado.</summary>
    Private Sub mostrarGridListasTallasColores()
        ' Full colour and size panels are shown before the ones assigned to the current product.
        MostrarColores()
        MostrarTallas()
        MostrarColorAsignados()
        MostrarTallasAsignadas()
    End Sub

    Private Sub cargarCamposExtras()
        seCargoRegistro = True
    End Sub

    Private Sub TallaProductoSeleccionado_a_combos()
        MostrarColorAsignados()
        MostrarTallasAsignadas()
    End Sub

    Private Sub CargarStockProducto()
        CargarListaTallasColores_Producto()
    End Sub

    Private Sub ConfigurarGridTallasColores()
        MuestraGridListaTallasColores(mostrarPrecios)
    End Sub

    ''' <summary>Las listas de asignados ya cambiaron (buffColores/buffTallas son listColores/listTallas): se rehace la rejilla.</summary>
    Private Sub AsignarColor(ByVal valor As Object)
        ' The four assign and unassign methods ignore valor and only rebuild the grid with
        ' mostrarPrecios, since the lists already hold the change.
        MuestraGridListaTallasColores(mostrarPrecios)
    End Sub
    Private Sub DesasignarColor(ByVal valor As Object)
        MuestraGridListaTallasColores(mostrarPrecios)
    End Sub
    Private Sub AsignarTalla(ByVal valor As Object)
        MuestraGridListaTallasColores(mostrarPrecios)
    End Sub
    Private Sub DesasignarTalla(ByVal valor As Object)
        MuestraGridListaTallasColores(mostrarPrecios)
    End Sub

    Private Function ObtenerColor_MarcoBoton() As Color
        Return gColorear.ObtenerColor_MarcoBoton
    End Function

    ''' <summary>Filtra los botones de sección por nombre.</summary>
    Private Sub Seccion(ByVal filtro As String)
        MostrarSeccionesFamilias(filtro)
    End Sub

    ''' <summary>
    ''' The three step methods all forward to ResaltarPaso with the same paso.
    ''' </summary>
    Private Sub AvisosNuevoCatalogoVariado(ByVal paso As Integer)
        ResaltarPaso(paso)
    End Sub

    Private Sub MostrarPaso(ByVal paso As Integer)
        ResaltarPaso(paso)
    End Sub

    Private Sub SeleccionarPestaña(ByVal paso As Integer)
        ResaltarPaso(paso)
    End Sub

    Private Sub cmdAceptarPrecio_Click(ByVal sender As Object, ByVal e As EventArgs)
        btAceptarConfirmarProductoTC_Click(sender, e)
    End Sub

    Private Sub construirObjetoPanel(ByRef objpanel As PanelTactil.ObjetoPanel, ByVal colorFondo As Color, ByVal nombre As String, ByVal imagen As String, ByVal valor As Object)
        CrearBotonPanelTactil(objpanel, colorFondo, nombre, imagen, valor)
    End Sub

    Private Function ObtenerSistemaColoresPos(ByVal posicion As Integer) As Color
        Return FuncColor(posicion)
    End Function

    ''' <summary>
    ''' Both panel handlers pass sender and the clicked object through unchanged.
    ''' </summary>
    Private Sub objpanel_Prov_ClickBoton(ByVal sender As Object, ByVal objeto As Object)
        objpanel_XProveedor_ClickBoton(sender, objeto)
    End Sub

    Private Sub objpanel_ProvF_ClickBoton(ByVal sender As Object, ByVal objeto As Object)
        objpanel_XProveedorFiltro_ClickBoton(sender, objeto)
    End Sub

    ''' <summary>Marca el producto mostrado como desactivado (como guardar_datos al borrar) y recarga la rejilla.</summary>
    Private Sub eliminar_registro()
        ' The product row stays in the table; only its Desactivado column is updated for the key
        ' in Id_prod.
        Using orden As New OleDbCommand("UPDATE Producto SET Desactivado = -1 WHERE p_Codigo = ?", conexion)
            orden.Parameters.AddWithValue("@codigo", Id_prod)
            orden.ExecuteNonQuery()
        End Using
        ' The grid is reloaded after the update so MostrarProducto, called last, fills the fields
        ' from the reloaded grid rather than the old rows.
        VariablesGlobales.cargarGridProductos(conexion, grid_Productos, ostall, True, False, False, False, False)
        MostrarProducto()
    End Sub
End Class

''' <summary>Una combinación talla×color pendiente de grabar (la copia temporal de la ficha).</summary>
Friend Class objetoTemporalCero
    Public CodigoTC As String
    Public DescColor As String
    ''' <summary>
    ''' IDColor, IDMarca, IDTalla and Valor are Object, so they can hold DBNull or a key of any type
    ''' read from the database.
    ''' </summary>
    Public IDColor As Object
    Public IDMarca As Object
    Public IDProducto As Long
    Public IDTalla As Object
    Public Iva As Double
    Public PUC As Double
    Public coste As Double
    Public costesinIva As Double
    Public stock As Double
    Public Valor As Object
End Class
