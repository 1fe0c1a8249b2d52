' Sets up and fills a textile product maintenance form with size and colour data. On load it opens
' the database connection and the utilities object, then loads configuration, the supplier panels,
' sections, the brand and season combos and the product grid. It then shows the selected grid row
' through MostrarProducto. MostrarProducto copies that row into the edit fields, colour sample,
' image, stock grid and barcode grid. It keeps ver_producto False while the controls are being
' filled and sets it True when done. Company-specific behaviour is chosen by checking the
' upper-cased AMBIENTE_EMPRESA for substrings such as FASHION, HUMOR, ACTUAL or UNIVERSAL.
Imports System.Data.OleDb
Imports Utilidades.Utilidades1
Imports Utilidades.FuncionesCadenas
Imports System.Runtime.InteropServices
Imports Utilidades.FacturaXML
Imports Utilidades.Colorear
Imports Utilidades.ConfiguracionCorreo
Imports Utilidades.Correo
Imports Utilidades
Imports System.Drawing.Drawing2D
Imports Utilidades.ConfiguracionRegional
Partial Public Class frm_ProductoTexTallaColor
    Inherits System.Windows.Forms.Form
#Region "Declaracion de Variables"
#Region "Controles de Ventana"
    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs)
        ' The shared search form reference is released before the window closes.
        frm_Buscador = Nothing
        Me.Close()
    End Sub

    Private Sub frm_ProductoTexTallaColor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The connection and the utilities object are created before PantallaInicial, because
        ' every load in it uses bd or cadConex.
        bd = New ConexionBD(cadConex)

        Ut = New Utilidades1(cadConex, conexionExterna, usuarioOperadorConectado, AMBIENTE_EMPRESA, Application.StartupPath)
        UnirNombres()


        PantallaInicial()


    End Sub
    Sub PantallaInicial()

        colorMarcoBoton = ColoresProyecto.ObtenerColor_MarcoBoton
        grid_Productos.BorderStyle = BorderStyle.None

        ' The deletion and modification info labels are placed at the new-item label's location,
        ' so all three sit in the same spot.
        lblInfoEliminacion.Location = lblInfoNuevo.Location
        lblInfoModificacion.Location = lblInfoNuevo.Location

        ' Migration and initial configuration data are loaded before the suppliers, sections and
        ' product grid below.
        Principal.CargarDatosMigracion(bd, cadenaBDAux, EstamosEnLaRed)

        Principal.CargarDatosIniciales(bd, ModificacionStock1vez, CodigoProductoAutonumerico, MantenimientoSeccionesUnificada, LongitudLineaTicket, FacturaTicketConFormatoTexto)
        CargarProveedores()
        cargarSecciones()
        'mostramos/ocultamos el combo_temporada
        If AMBIENTE_EMPRESA.ToUpper.Contains("FASHION") Or AMBIENTE_EMPRESA.ToUpper.Contains("HUMOR") _
           Or AMBIENTE_EMPRESA.ToUpper.Contains("ACTUAL") Or AMBIENTE_EMPRESA.ToUpper.Contains("UNIVERSAL") Then
            ' The season label and combo are shown only when the upper-cased environment name
            ' contains FASHION, HUMOR, ACTUAL or UNIVERSAL, so the check ignores case.
            lblTemporada.Visible = True
            cbTemporada.Visible = True
            Principal.CargarComboTemporadas(cadConex, cbTemporada, ver_producto)
        End If
        'Rellenamos el combo marcas
        Principal.CargarComboMarcas(cadConex, cbMarca, ver_producto)

        'Cargamos el grid de productos

        '----------------------------------------------------------------'
        ' Cargamos el grid de productos para elegir el producto a ver ó modificar  '
        '----------------------------------------------------------------'
        If AMBIENTE_EMPRESA.ToUpper.Contains("UNIVERSAL") Then
            ' The UNIVERSAL environment loads the grid with a different set of flags. It also
            ' renames the title and shows the sizes button as "Fabricantes".
            Principal.cargarGridProductos(cadConex, grid_Productos, buscando, False, False, False, True, False)

            lblTitulo.Text = "Artículos Textiles Universal"
            btTallas.Text = "Fabricantes"

        Else
            ' All other environments load the grid with the first flag set instead.
            Principal.cargarGridProductos(cadConex, grid_Productos, buscando, True, False, False, False, False)

        End If

        ' por defecto mostramos la pestaña de tallas/colores/stock
        MostrarProducto()
        ' The size and colour lists and the extra fields load after MostrarProducto, so they can
        ' follow the product it just shown.
        mostrarGridListasTallasColores()
        cargarCamposExtras()
        btcolores.Visible = True
        btPrecios.Visible = True
        btTallas.Visible = True

        If AMBIENTE_EMPRESA.ToUpper.Contains("UNIVERSAL") Then
            Me.Text = "Artículos Textiles Universal"
        Else
            Me.Text = "Pantalla de Productos"
        End If

        '---Control de restricciones---'
        puedeModificar = ColoresProyecto.ObtenerRestriccionModificar(Me.Name)
        ' Configuration buttons in Frame4 are removed according to the environment, after the
        ' modification restriction for this form has been read.
        Principal.QuitarBotonesConfiguracion(AMBIENTE_EMPRESA, Frame4)
    End Sub
#End Region
#Region "Proceso"
    ''' <summary>
    ''' Copies the current grid row, or the first row if there is no current row, into the form
    ''' controls and the dependent grids. With an empty grid nothing is shown, but the flags are
    ''' still reset at the end.
    ''' </summary>
    Sub MostrarProducto()
        ' ver_producto stays False while controls are filled and is set back to True at the end,
        ' even when the grid is empty.
        ver_producto = False
        If grid_Productos.RowCount > 0 Then
            ' Utilizamos el grid para montar los datos  '
            Dim fila_actual As Long
            If grid_Productos.CurrentRow Is Nothing Then
                fila_actual = 0
            Else
                fila_actual = grid_Productos.CurrentRow.Index
            End If
            Dim Linea As DataGridViewRow = grid_Productos.Rows(fila_actual)

            ' guardamos el id_prod completo  '
            Id_prod = Linea.Cells("id_prod").Value
            ' mostramos los datos  '
            txtcodigo.Text = Linea.Cells("Codigo").Value
            ' IIf always evaluates both branches. A DBNull name shows as an empty string.
            txtnombre.Text = IIf(IsDBNull(Linea.Cells("Nombre").Value), "", Linea.Cells("Nombre").Value)
            ' ---
            txtCodigoBarras.Text = Principal.ObtenerCodigoExtra(Id_prod, bd)
            ' ---
            lblNomSeccion.Tag = IIf(IsDBNull(Linea.Cells("Seccion").Value), "no", Linea.Cells("Seccion").Value)
            ' A missing section is stored as "no" in the Tag and then resolved to a display name
            ' from that Tag. The proveedor label below follows the same pattern.
            lblNomSeccion.Text = SeccionNombre(lblNomSeccion.Tag)
            ' ---
            lblNomProveedor.Tag = IIf(IsDBNull(Linea.Cells("Proveedor").Value), "no", Linea.Cells("Proveedor").Value)
            lblNomProveedor.Text = ProveedorNombre(lblNomProveedor.Tag)

            cbMarca.SelectedValue = IIf(IsDBNull(Linea.Cells("Marca").Value), "no", Linea.Cells("Marca").Value)

            ' ---

            'Aqui mostramos o no las temporadas'
            If AMBIENTE_EMPRESA.ToUpper.Contains("FASHION") Or AMBIENTE_EMPRESA.ToUpper.Contains("HUMOR") _
               Or AMBIENTE_EMPRESA.ToUpper.Contains("ACTUAL") Then
                ' The season selection is filled only for FASHION, HUMOR and ACTUAL.
                cbTemporada.SelectedValue = IIf(IsDBNull(Linea.Cells("Temporada").Value), "no", Linea.Cells("Temporada").Value)
            End If

            chMostrarEnCaja.Checked = Linea.Cells("MostrarEnCaja").Value
            ' ---
            txtCodProveedor.Text = IIf(IsDBNull(Linea.Cells("CodigoProveedor").Value), "", Linea.Cells("CodigoProveedor").Value)
            ' ---
            Dim id_color As Integer = IIf(IsDBNull(Linea.Cells("id_color").Value), "23", Linea.Cells("id_color").Value)
            ' Heredamos color de  la seccion para esta misma   '
            picColor.BackColor = Color.Transparent
            lblEjemploColor.Visible = True
            lblEjemploColor.BackColor = picColor.BackColor
            picColor.Tag = ""
            If Not IsDBNull(Linea.Cells("ColorFondo").Value) Then
                If (Linea.Cells("ColorFondo").Value.ToString.Length > 0) Then
                    ' ColorFondo holds an integer ARGB value, and FromArgb(255, …) forces full
                    ' opacity. For example, a stored value with alpha 0 still paints as a solid
                    ' colour. The sample label is hidden only when the product has its own colour.
                    picColor.BackColor = Color.FromArgb(255, Color.FromArgb(Linea.Cells("ColorFondo").Value))
                    lblEjemploColor.Visible = False
                End If
            End If
            ' Cargamos la imagen correspondiente a este producto  
            picImagen.Image = Nothing
            picImagen.Tag = ""
            If Not IsDBNull(Linea.Cells("ImagenProducto").Value) Then
                If (Linea.Cells("ImagenProducto").Value.ToString.Length > 0) Then
                ' If the image fails to load, the error is ignored and execution continues. The
                ' Tag still receives the built path, because the next statement runs anyway.
                On Error Resume Next
                    picImagen.Load(Application.StartupPath & "\images\Productos\" & Linea.Cells("ImagenProducto").Value.ToString)
                    picImagen.Tag = Application.StartupPath & "\images\Productos\" & Linea.Cells("ImagenProducto").Value.ToString
                On Error GoTo 0
                End If
            End If
            ' subtotal (sin iva) del precio del producto
            cad_precio_producto = IIf(IsDBNull(Linea.Cells("PVP1").Value), "", Linea.Cells("PVP1").Value)

            ' Actualisamos los datos restantes desde la tabla de tallas y colores'
            ' para ello necesitaremos obtener el producto_tc seleccionado
            ' segun el combo_producto seleccionado
            TallaProductoSeleccionado_a_combos()

            ' -----------------------
            ' CARGAMOS EL GRID MUESTRA QUE CULQUIERA que sea la pestaña /solapa seleccionada
            ' pues el control de stock | precio | tallas_y_colores  son el mismo grid
            '  -- vamos a configurarlo en las 3 opciones
            ' -----------------------
            CargarStockProducto()
            ' The stock button is shown white and the prices button in the focus colour, matching
            ' the grid mode that was just loaded.
            btMuestraStock.BackColor = Color.White
            btMuestraPrecios.BackColor = ColoresProyecto.ObtenerColor_Foco
            ConfigurarGridTallasColores()
            '  GRID_ stock  --- 
            MuestraGridListaTallasColores(True)
            '  GRID_CODIGOS DE BARRAS
            Principal.CargarCodigosBarras(cadConex, grid_Codigos, Id_prod)
            Linea = Nothing
            ' All tab buttons are reset to the exit button's colour so none appears selected.
            btDatosProducto.BackColor = cmd_Salir.BackColor
            btcolores.BackColor = cmd_Salir.BackColor
            btTallas.BackColor = cmd_Salir.BackColor
            btPrecios.BackColor = cmd_Salir.BackColor
        End If

        ver_producto = True
        ' Clears the pending PVP update marker after a product is shown.
        actualizandoPVP = ""

    End Sub
    ''' <summary>
    ''' Builds two panel lists from the supplier query, ordered by name. The optional name filters
    ''' it with a LIKE on nombre.
    ''' </summary>
    Sub CargarProveedores(Optional ByVal nombre As String = "")
        Dim cont As Integer = 1
        Dim n As New List(Of Object)
        Dim nF As New List(Of Object)
        Dim listaproveedores As String
        listaproveedores = consultaProveedores

        If nombre.Length > 0 Then
            ' Single quotes are doubled to keep the SQL literal valid. For example, O'Neil becomes
            ' O''Neil.
            listaproveedores += " and nombre like '%" + nombre.Replace("'", "''") + "%'"
        End If
        listaproveedores += " order by nombre"

        Dim rs As DataTableReader
        rs = bd.ConsultaBD_DataTableReader(listaproveedores)
        Dim colorPanel As Color

        ' The first entry in the filter panel is a "Familia" item with no Proveedor object. It
        ' goes only into list n, not into nF.
        construirObjetoPanel(objpanel_ProvF, ObtenerSistemaColoresPos(0), "Familia", "", Nothing)
        AddHandler objpanel_ProvF.ClickBoton, AddressOf objpanel_ProvF_ClickBoton
        n.Add(objpanel_ProvF)
        Dim prov As Principal.Proveedor
        While rs.Read
            If rs("ColorFondo").ToString.Length > 0 Then
                ' A stored ColorFondo is made fully opaque. Otherwise cont Mod 4 cycles through
                ' the system palette. Because cont starts at 1, the palette goes positions 1, 2,
                ' 3, 0, 1 and so on, and position 0 is also the one used by "Familia".
                colorPanel = Color.FromArgb(255, Color.FromArgb(rs("ColorFondo")))
            Else
                colorPanel = ObtenerSistemaColoresPos(cont Mod 4)
            End If
            ' Each Proveedor is built from that row's id_prod, Nombre, ImagenProducto, ColorFondo
            ' and Codigo columns.
            prov = New Principal.Proveedor(rs("id_prod").ToString, rs("Nombre").ToString, rs("ImagenProducto").ToString, rs("ColorFondo").ToString, rs("Codigo").ToString)
            construirObjetoPanel(objpanel_ProvF, colorPanel, rs("Nombre"), "", prov)
            ' Every supplier row adds one panel to n, wired to objpanel_ProvF_ClickBoton, and one
            ' panel to nF, wired to objpanel_Prov_ClickBoton.
            AddHandler objpanel_ProvF.ClickBoton, AddressOf objpanel_ProvF_ClickBoton
            n.Add(objpanel_ProvF)

            'panel de la ventana productos para seleccionar el proveedor a asignar al producto
            construirObjetoPanel(objpanel_Prov, colorPanel, rs("Nombre"), "", prov)
            AddHandler objpanel_Prov.ClickBoton, AddressOf objpanel_Prov_ClickBoton
            nF.Add(objpanel_Prov)
            cont += 1
        End While
        ' Both panels are filled once, after the reader has been read to the end.
        panelProveedoresF.MostrarLista(n)
        panelProveedores.MostrarLista(nF)
    End Sub
#End Region
#End Region
End Class
