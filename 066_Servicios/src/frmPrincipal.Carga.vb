Imports System.Data.OleDb

''' <summary>
''' Lo que las otras partes de frmPrincipal llaman: constantes, la carga del
''' formulario, los combos, el vaciado del panel y la grabación del servicio.
''' </summary>
Partial Public Class frmPrincipal

    Private Const SI As Boolean = True
    Private Const NO As Boolean = False
    Private Const RESET As Integer = 0
    Private Const VALOR_MINIMO_CERO As Integer = 0
    Private Const MINIMO_UNO As Integer = 1
    Private Const VACIO As Integer = 0
    Private Const CARACTER_COMILLA_SIMPLE As String = "'"
    Private Const CARACTER_COMILLAS As String = "''"
    Private Const NombreTabla As String = "servicios"

    ''' <summary>
    ''' Crea los controles, da a cada nombre de la conexión, las utilidades y la lista el objeto que
    ''' recibió el constructor, y llena los combos de secciones, que LimpiarCampos ya usa en Load.
    ''' </summary>
    Private Sub CargarFormulario()
        InitializeComponent()
        conexion_comun = _bd : miConexion = _bd : objConexionBD = _bd
        AccionesBD = _ut : misUtilidades = _ut : objUtilidades = _ut
        bs = bsServicios
        CargarSecciones()
        CargarSeccionesBusca()
    End Sub

    Private Sub CargarSecciones()
        PonerSeccionImprimir()
    End Sub

    ''' <summary>
    ''' El combo de búsqueda lleva las secciones con "TODOS" (100) delante, así el índice 0 muestra
    ''' todos los servicios.
    ''' </summary>
    Private Sub CargarSeccionesBusca()
        Dim tabla As DataTable = CType(cbSeccion.DataSource, DataTable).Copy()
        Dim todos As DataRow = tabla.NewRow()
        todos("CODIGO") = 100
        todos("SECCION") = "TODOS"
        tabla.Rows.InsertAt(todos, 0)
        cbSeccionBusca.DataSource = tabla
    End Sub

    Private Sub cargarComboSubSeccion(ByVal idSeccion As Integer)
        CargarSubSecciones(idSeccion)
    End Sub

    Private Function formatoNumero(ByVal valor As Double) As String
        Return FormatNumber(valor, numDecimales, TriState.True, TriState.False, TriState.False)
    End Function

    Private Function hayPermisos(ByVal accion As String) As Boolean
        Return ComprobarPermiso(accion)
    End Function

    Private Function PermisoControl(ByVal accion As String) As Boolean
        Return ComprobarPermiso(accion)
    End Function

    ''' <summary>
    ''' Deja el panel vacío para un servicio nuevo y muestra Guardar/Cancelar.
    ''' </summary>
    Private Sub resetearItem()
        bpulsado = NO
        codigo = VALOR_MINIMO_CERO
        txtCodigo.Text = ""
        txtDescripcion.Text = ""
        txtObservaciones.Text = ""
        txtPrecio.Text = formatoNumero(RESET)
        txtCoste.Text = formatoNumero(RESET)
        txtImpuesto.Text = ""
        chkActivo.Checked = SI
        picColorTPV.Tag = ""
        picColorTPV.BackColor = Drawing.Color.FromArgb(-1)
        picImagenTPV.Image = Nothing
        picImagenTPV.Tag = ""
        _seHanCargadoLosDatos = SI
        Guardar(SI)
    End Sub

    ''' <summary>
    ''' Un cambio en el color o la imagen de un servicio ya cargado se graba como los demás campos;
    ''' en uno nuevo espera a Guardar.
    ''' </summary>
    Private Sub marcarCambiosTPV(ByVal hayCambios As Boolean)
        If hayCambios And bpulsado Then Guardar(NO)
    End Sub

    Private Sub DesmarcarItemsFiltroDescripcion()
        txtBuscaNombre.Text = ""
        txtBuscaCodigo.Text = ""
    End Sub

    Private Sub DesmarcarItemsFiltroSeccion()
        cbSeccionBusca.SelectedIndex = cbSeccionBusca.FindStringExact("TODOS")
    End Sub

    ''' <summary>
    ''' Vuelve a leer los servicios y aplica otra vez la sección elegida en la búsqueda.
    ''' </summary>
    Private Sub filtroSeccionPreviaEliminacion()
        CargarServicios()
        If IsNumeric(cbSeccionBusca.SelectedValue) Then Filtrar_DataGridViewXSeccion(cbSeccionBusca.SelectedValue, gridServicios)
    End Sub

    Private Sub cbSeccionBusca_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSeccionBusca.SelectedIndexChanged
        If IsNumeric(cbSeccionBusca.SelectedValue) Then Filtrar_DataGridViewXSeccion(cbSeccionBusca.SelectedValue, gridServicios)
    End Sub

    ''' <summary>
    ''' Graba el servicio nuevo del panel y vuelve a la lista.
    ''' </summary>
    Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click
        If Not comprobarCamposObligatorios() Then Return
        If txtCodigo.Text <> "" AndAlso Not comprobarCodigoSeccion() Then Return
        GrabarServicio()
        modificar = SI
        cmdEliminar.Visible = SI
        cmdNuevo.Visible = SI
        filtroSeccionPreviaEliminacion()
        Guardar(NO)
    End Sub

    ''' <summary>
    ''' Escribe el panel en servicios: INSERT con el código siguiente si es nuevo (codigo = 0),
    ''' UPDATE del servicio cargado si no. La imagen elegida se copia a "Imagenes TPV", de donde la
    ''' lee cargarItem; se guarda su nombre de fichero.
    ''' </summary>
    Private Sub GrabarServicio()
        Dim imagen As Object = DBNull.Value
        Dim rutaImagen As String = CStr(picImagenTPV.Tag)
        If rutaImagen <> "" AndAlso IO.File.Exists(rutaImagen) Then
            Dim carpeta As String = IO.Path.Combine(Application.StartupPath, "Imagenes TPV")
            Dim destino As String = IO.Path.Combine(carpeta, IO.Path.GetFileName(rutaImagen))
            IO.Directory.CreateDirectory(carpeta)
            If Not IO.File.Exists(destino) Then IO.File.Copy(rutaImagen, destino)
            imagen = IO.Path.GetFileName(rutaImagen)
        End If
        Dim nuevo As Boolean = (codigo = VALOR_MINIMO_CERO)
        If nuevo Then codigo = obtenerCodigoNuevo()
        Dim sql As String
        If nuevo Then
            sql = "INSERT INTO servicios (codigoPersonalizado, descripcion, precio, coste, impuesto, observaciones, idSeccion, idSubSeccion, activo, backColor, imagen, ojo, tienda, idServicio) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        Else
            sql = "UPDATE servicios SET codigoPersonalizado=?, descripcion=?, precio=?, coste=?, impuesto=?, observaciones=?, idSeccion=?, idSubSeccion=?, activo=?, backColor=?, imagen=?, ojo=?, tienda=? WHERE idServicio=?"
        End If
        Dim comando As New OleDbCommand(sql, conexion_comun.conexion)
        With comando.Parameters
            .AddWithValue("@codigoPersonalizado", txtCodigo.Text)
            .AddWithValue("@descripcion", txtDescripcion.Text)
            .AddWithValue("@precio", If(txtPrecio.Text = "", 0, CDbl(txtPrecio.Text)))
            .AddWithValue("@coste", If(txtCoste.Text = "", 0, CDbl(txtCoste.Text)))
            .AddWithValue("@impuesto", If(txtImpuesto.Text = "", 0, CDbl(txtImpuesto.Text)))
            .AddWithValue("@observaciones", txtObservaciones.Text)
            .AddWithValue("@idSeccion", If(cbSeccion.SelectedValue, DBNull.Value))
            .AddWithValue("@idSubSeccion", If(cbSubSeccion.SelectedValue, DBNull.Value))
            .AddWithValue("@activo", chkActivo.Checked)
            .AddWithValue("@backColor", If(CStr(picColorTPV.Tag) = "", DBNull.Value, picColorTPV.Tag))
            .AddWithValue("@imagen", imagen)
            .AddWithValue("@ojo", conexion_comun.idCliente)
            .AddWithValue("@tienda", conexion_comun.tienda)
            .AddWithValue("@idServicio", codigo)
        End With
        comando.ExecuteNonQuery()
    End Sub

End Class
