Imports Utilidades

' Lo que las partes de frm_Principal leen y no declaran: cada nombre se une al objeto que sí se crea
' (un mismo colaborador aparece con varios nombres en las partes) y los métodos que llaman y no están.
Partial Public Class frm_Principal

#Region "Otros nombres de los mismos objetos"
    Private ReadOnly Property cn As OleDbConnection
        Get
            Return conexion
        End Get
    End Property
    Private ReadOnly Property c_OleDb As OleDbConnection
        Get
            Return conexion
        End Get
    End Property
    Private ReadOnly Property BD As ConexionBD
        Get
            Return objConexionBD
        End Get
    End Property
    Private ReadOnly Property sl_BD As ConexionBD
        Get
            Return objConexionBD
        End Get
    End Property
    Private ReadOnly Property oPrincipal As Principal
        Get
            Return objPrincp
        End Get
    End Property
    Private ReadOnly Property misColores As Utilidades.Colorear
        Get
            Return objColores
        End Get
    End Property
    Private ReadOnly Property Colores As Utilidades.Colorear
        Get
            Return objColores
        End Get
    End Property
    Private ReadOnly Property miLicencia As Utilidades1
        Get
            Return objUtilidades
        End Get
    End Property
    Private ReadOnly Property Redimension As Utilidades.Redimensionar
        Get
            Return objRedimen
        End Get
    End Property
    Private ReadOnly Property oConfig As Utilidades.Redimensionar
        Get
            Return objRedimen
        End Get
    End Property
    Private ReadOnly Property miConfiguracion As BindingSource
        Get
            Return BS_producto
        End Get
    End Property
    Private ReadOnly Property iNumDecimales As Integer
        Get
            Return nr_decimales
        End Get
    End Property
    Private ReadOnly Property separadorDecimal As Integer
        Get
            Return nr_decimales
        End Get
    End Property
    Private ReadOnly Property ColorMarcoBotonPanel As Color
        Get
            Return ColorMarcoBoton
        End Get
    End Property
    Private ReadOnly Property modEditNuevo As Boolean
        Get
            Return ModoEdicion
        End Get
    End Property
    Private ReadOnly Property Idioma As String
        Get
            Return PantallaPC
        End Get
    End Property
    ''' <summary>Tienda y migración, de DatosMigracion (CargarDatosMigracion los deja en estos dos campos).</summary>
    Private ReadOnly Property ID_Empresa As String
        Get
            Return codigoAgregadoSeleccionado
        End Get
    End Property
    Private ReadOnly Property tablasHEPickeadas As String
        Get
            Return codigoAgregadoSeleccionado
        End Get
    End Property
    Private ReadOnly Property claveHash As Boolean
        Get
            Return modificandocodigoagregado
        End Get
    End Property
    Private ReadOnly Property servidorPickeado As Boolean
        Get
            Return modificandocodigoagregado
        End Get
    End Property
    Private ReadOnly Property usuario As String
        Get
            Return LOGIN_usuario
        End Get
    End Property
    Private ReadOnly Property id As Long
        Get
            Return IdProducto
        End Get
    End Property
    ''' <summary>El código del producto que se graba: el nuevo que dio darcodigo, o el del producto mostrado.</summary>
    Private ReadOnly Property CodigoProd As Long
        Get
            If QueEstaHaciendo = resources.Nuevo Then Return contadorCodigos
            Return IdProducto
        End Get
    End Property
    ''' <summary>guardar_datos inserta o actualiza según la acción que lleva QueEstaHaciendo.</summary>
    Private ReadOnly Property tipoAccion As String
        Get
            Select Case QueEstaHaciendo
                Case resources.Nuevo
                    Return "InsertRapido"
                Case resources.Modificar
                    Return "UpdateRapido"
            End Select
            Return ""
        End Get
    End Property
    ''' <summary>Costa Rica: lo decide estaEnCR en PantallaInicial.</summary>
    Private ReadOnly Property bUtilizaCostaRica As Boolean
        Get
            Return CR
        End Get
    End Property
    Private ReadOnly Property apli_datos As frm_Principal
        Get
            Return Me
        End Get
    End Property
    Private ReadOnly Property AplicarCRSimpleIB As Boolean
        Get
            Return CR
        End Get
    End Property
    Private ReadOnly Property bUtilizaGestionPorProductoUnidad As Boolean
        Get
            Return GestionarContabilidad
        End Get
    End Property
#End Region

    ''' <summary>Los campos de frm_Principal.Edicion que nombran los mismos objetos (declarados allí y nunca asignados).</summary>
    Private Sub UnirNombres()
        ConectorP = conexion
        miconex = objConexionBD
        miPrincipal = objPrincp
        colorear = objColores
        clasesGlobales = objUtilidades
        redimensionar = objRedimen
    End Sub

    Private IdProducto As Long
    Private bIrAProducto As Boolean
    Private sIDProdOriginal As String = ""
    Private sGestioneCNat As String = ""
    Private usuarioSufijo As String = ""
    Private tipoProBD As String = ""
    ''' <summary>
    ''' El permiso de modificar que PantallaInicial lee (ObtenerRestriccionModificar) es el modo de edición que
    ''' cmdCancelar y la grabación vuelven a leer.
    ''' </summary>
    Private Property RestriccionModificaciones As Boolean
        Get
            Return ModoEdicion
        End Get
        Set(value As Boolean)
            ModoEdicion = value
        End Set
    End Property
    ''' <summary>
    ''' Los cambios de los controles cuentan como edición una vez mostrado el producto (bIrAProducto, que MostrarProducto
    ''' pone a False mientras rellena los campos): el mismo indicador con los nombres que leen los manejadores.
    ''' </summary>
    Private Property PrimeraCargaForm As Boolean
        Get
            Return bIrAProducto
        End Get
        Set(value As Boolean)
            bIrAProducto = value
        End Set
    End Property
    Private ReadOnly Property huboCambiosDB As Boolean
        Get
            Return bIrAProducto
        End Get
    End Property
    Private conexionPickeada As Long = -1
    Private tratarImagenProducto As Boolean = True
    Private AnchoAnterior, AltoAnterior As Double
    ''' <summary>La configuración que lee guardar_datos (AplicarDescuento): datosconfiguracion, como CargarDatosIniciales.</summary>
    Private ReadOnly Property tbConfiguracion As DataSet
        Get
            Dim datos As New DataSet
            Using adaptador As New OleDbDataAdapter("SELECT * FROM datosconfiguracion", conexion)
                adaptador.Fill(datos)
            End Using
            Return datos
        End Get
    End Property
    ''' <summary>No hay casilla de precio por unidad de medida en el diseño: sin marcar, no se escriben esas columnas.</summary>
    Private chUnidadPrecio As New CheckBox
    Private Const tablaProductos As String = Constantes.TABLA_PRODUCTOS
    Private Const tablaMovimientosStock As String = "MovimientosStock"
    Private Const carpetaFotos As String = Constantes.CARPETA_IMAGENES_TPV

    ''' <summary>Una sola ventana abierta; se limpia al salir (cmd_Salir_Click).</summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_Principal
        Get
            If frPrinc Is Nothing OrElse frPrinc.IsDisposed Then
                frPrinc = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                frPrinc.Activate()
            End If
            Return frPrinc
        End Get
    End Property

    ''' <summary>Como en frm_PrincipalTextil: diseño, colores y tamaño.</summary>
    Sub lanzarPrincipal()
        InitializeComponent()
        objColores = New Utilidades.Colorear(conexion, DiscoPC, ProcPC, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + objTools.stringComponente_Interno + Me.GetType.ToString)
        objColores.ColorearFormulario(Me)
        objRedimen.ObtenerDimensiones(AnchoAnterior, AltoAnterior)
        objRedimen.CambiarTamaño(Me, Me.Width, Me.Height, AnchoAnterior, AltoAnterior)
        AnchoAnterior = Me.Width
        AltoAnterior = Me.Height
    End Sub

    Sub CargarIdiomaSeleccionado()
        If PantallaPC <> objTools.Idioma1 Then
            IDIOMA_usuario = New Utilidades.Idiomas
            IDIOMA_usuario.TraducirFormulario(conexion, Me)
        End If
    End Sub

    Private Sub CargarGridProductosAgregados()
        objPrincp.CargarCodigosBarras(conexion, grid_Codigos, IdProducto)
    End Sub

    Private Sub GenerarCodigo()
        objPrincp.darcodigo(objConexionBD, contadorCodigos, txtcodigo)
    End Sub

    Private Sub BorrarProducto()
        Limpiar()
    End Sub

    Private Sub Eliminar_Registro()
        Borrar_BD_Local()
    End Sub

    Private Sub CargarGridProductos(ByVal con As OleDbConnection, ByVal grid As DataGridView)
        objPrincp.cargarGridProductos(con, grid, BS_producto, False, True)
    End Sub

    Private Function BuscarEnGrid(ByVal texto As String, ByVal texto2 As String, ByVal columna As String, ByVal columna2 As String, ByVal grid As DataGridView) As Boolean
        Return objPrincp.BuscarEnGrid(texto, texto2, columna, columna2, grid)
    End Function

    Private Function ConsultaBD_DataTableReader(ByVal sql As String) As DataTableReader
        Return objConexionBD.ConsultaBD_DataTableReader(sql)
    End Function

    ''' <summary>El producto necesita nombre.</summary>
    Private Function ValidarDatosRequeridos() As Boolean
        If txtnombre.Text.Trim.Length = 0 Then
            MsgBox("Debe escribir el nombre del producto.", MsgBoxStyle.Information, resources.msgbox_titulo)
            Return False
        End If
        Return True
    End Function

    ''' <summary>Un color vacío no es una opción de la pantalla del TPV.</summary>
    Private Function SeleccionarColorPantallaTPV(ByVal color As String) As Boolean
        Return color IsNot Nothing AndAlso color.Length > 0
    End Function

End Class
