' Lo que las partes de frmMenu usan: los nombres con que cada parte llama a la conexión, los colores y
' las utilidades (se unen aquí a los que asigna el constructor), la lista de menús, sus datos, sus platos y su grabación.
Imports UtilidadesNet

Partial Public Class frmMenu

    Private Const addnewFamilia As Integer = 1
    Private Const mod_menu As Integer = 2
    Private Const cancelarAccion As Integer = 3
    Private accionmenu As Integer
    Private nivelproducto As Integer
    Private codFamiliaActual As Long
    Private numFamilia As Integer
    Private cantpedidoglob As Integer
    Private nombre_familia As String
    Private ColorFondoboton As Color
    Private cod_colorfondoboton_actual As String = ""
    Private tituloFamilia As String
    Private textoTipoFamilia As String = ""
    Private dataproductos As New BindingSource
    Private _color_barra As String = ""
    Private color_texto_barra As String = ""
    Private logo As String = ""
    ' Mensajes de los avisos: sus textos no están en el repositorio.
    Private msgAñadir_lbproductospostre, msgCodNumNoMostrado, msgNoDescripcion, msgNoImp, msgNoName, msgNoPosicion, msgProductoAñadido, msgSinPvp, titulo_msg As String

    ''' <summary>La conexión del formulario con los nombres que usan Load, frmMenu.Carga y frmMenu.Edicion.</summary>
    Private Property _conex As ConexionNet
        Get
            Return conexionNet
        End Get
        Set(value As ConexionNet)
            conexionNet = value
        End Set
    End Property
    Private ReadOnly Property conex_bd As ConexionNet
        Get
            Return conexionNet
        End Get
    End Property
    Private ReadOnly Property _configuracion As OleDbConnection
        Get
            Return conexion
        End Get
    End Property
    Private Property u As Utilidades1Net
        Get
            Return util
        End Get
        Set(value As Utilidades1Net)
            util = value
            Utilidades1 = value
        End Set
    End Property
    Private ReadOnly Property uColores As ColorearNet
        Get
            Return cl
        End Get
    End Property
    Private ReadOnly Property ObtenercolorFondoBoton As Color
        Get
            Return cl.ObtenercolorFondoBoton
        End Get
    End Property
    Private ReadOnly Property ObtenerColor_Foco As Color
        Get
            Return cl.ObtenerColor_Foco
        End Get
    End Property

    ''' <summary>El límite de la versión, con el nombre con que lo llama frmMenu.Edicion.vb.</summary>
    Private Function ComprobarLimiteItems(ByVal tabla As String) As Boolean
        Return util.ComprobarLimiteItems(tabla)
    End Function

    ''' <summary>Textos ocultos del formulario (mismo índice que DevuelveTexto de frmGenerica).</summary>
    Private Function M(ByVal n As Integer) As String
        Return TextosOcultos.Texto(n)
    End Function

    ''' <summary>Une los nombres que cada parte lee con los objetos que crea el constructor.</summary>
    Private Sub Inicializar_Parametros()
        ' El tamaño del diseño, si el equipo no tiene otro guardado en Pantallas.
        ancho = Width
        Alto = Height
        redimensionar = redi
        colorear = cl
        basedatos = conexionNet
        MyConex = conexionNet
        compr = Comprobaciones
        Redimen = redi
        CPers = cl
        Idiomas = Trd
        util = New Utilidades1Net(conexionNet, _color_barra, color_texto_barra, logo, Application.StartupPath)
        Utilidades1 = util
    End Sub

    ''' <summary>Los menús de [Familias-Menu] en el panel táctil, por su posición.</summary>
    Sub CargarFamilias(ByVal bandera As Boolean)
        Dim lista As New List(Of Object)
        Dim dr As DataTableReader = conex_bd.ConsultaBD_DataTableReader("SELECT CodigoMenu, Nombre, ColorFamilia, Imagen FROM [Familias-Menu] ORDER BY Posicion, CodigoMenu")
        While dr.Read
            Dim obj As New PanelTactil2017.ObjetoPanel
            obj.Valor = dr("CodigoMenu")
            obj.TextoLabel = dr("Nombre") & ""
            obj.TextoBoton = dr("Nombre") & ""
            obj.AlineacionTextoLabel = ContentAlignment.TopCenter
            If (dr("ColorFamilia") & "").Length > 0 Then
                obj.ColorBoton = Color.FromArgb(255, Color.FromArgb(CInt(dr("ColorFamilia"))))
            Else
                obj.ColorBoton = ObtenercolorFondoBoton
            End If
            obj.ColorMarcoBoton = obj.ColorBoton
            If (dr("Imagen") & "").Length > 0 AndAlso IO.File.Exists(dr("Imagen")) Then
                obj.ImagenPictureBox = Image.FromFile(dr("Imagen"))
                obj.MostrarImagen = True
            End If
            AddHandler obj.ClickBoton, AddressOf objPanel_Familias_Click
            lista.Add(obj)
        End While
        dr.Close()
        numFamilia = lista.Count
        PanelTactil_familias.MostrarLista(lista)
    End Sub

    ''' <summary>Los datos del menú elegido y sus tres platos.</summary>
    Sub MostrarDatosFamilia(ByVal codigo As Object)
        If codigo Is Nothing OrElse Not IsNumeric(codigo) Then Exit Sub
        codFamiliaActual = CLng(codigo)
        Dim dr As DataTableReader = conex_bd.ConsultaBD_DataTableReader("SELECT * FROM [Familias-Menu] WHERE CodigoMenu = ?", codFamiliaActual)
        If dr.Read Then
            txt_nombre_menu.Text = dr("Nombre") & ""
            txt_descripcionnumerica_menu.Text = dr("descripcionnumerica") & ""
            txt_posicionpantalla_menu.Text = dr("Posicion") & ""
            txt_pvp.Text = dr("PVP") & ""
            txt_impuesto.Text = dr("Impuesto") & ""
            Check_mostrarencaja_si_menu.Checked = (dr("MostrarEnCaja") & "") <> "0" AndAlso (dr("MostrarEnCaja") & "") <> "False"
            cod_colorfondoboton_actual = dr("ColorFamilia") & ""
            txtorden = txt_nombre_menu.Text
            Lb_familiaseleccionada_menu.Text = txt_nombre_menu.Text
        End If
        dr.Close()
        cargarproductosprimer(codFamiliaActual)
        cargarproductossegundo(codFamiliaActual)
        cargarproductospostre(codFamiliaActual)
    End Sub

    Sub cargarproductosprimer(ByVal codigoMenu As Long)
        CargarPlato(PanelTactilprimerplato_1, codigoMenu, 1, AddressOf objPanel_productosprimer_Click)
    End Sub
    Sub cargarproductossegundo(ByVal codigoMenu As Long)
        CargarPlato(PanelTactilsegundoplato_1, codigoMenu, 2, AddressOf objPanel_productossegundo_Click)
    End Sub
    Sub cargarproductospostre(ByVal codigoMenu As Long)
        CargarPlato(PanelTactiltercerplato_1, codigoMenu, 3, AddressOf objPanel_productostercer_Click)
    End Sub

    Private Sub CargarPlato(ByVal panel As PanelTactil2017.PanelTactil, ByVal codigoMenu As Long, ByVal nivel As Integer, ByVal manejador As PanelTactil2017.ObjetoPanel.ClickBotonEventHandler)
        Dim lista As New List(Of Object)
        Dim dr As DataTableReader = conex_bd.ConsultaBD_DataTableReader("SELECT p.CodigoProducto, p.Nombre FROM [Familias-Relacion] r INNER JOIN productos p ON p.CodigoProducto = r.CodigoProducto WHERE r.CodigoMenu = ? AND r.Nivel = ? ORDER BY p.Nombre", codigoMenu, nivel)
        While dr.Read
            Dim obj As New PanelTactil2017.ObjetoPanel
            obj.Valor = dr("CodigoProducto")
            obj.TextoLabel = dr("Nombre") & ""
            obj.TextoBoton = dr("Nombre") & ""
            obj.ColorBoton = ObtenercolorFondoBoton
            AddHandler obj.ClickBoton, manejador
            lista.Add(obj)
        End While
        dr.Close()
        panel.MostrarLista(lista)
        lb_sinproductosmenu.Visible = lista.Count = 0
    End Sub

    ''' <summary>Graba el menú nuevo o el modificado; devuelve True si se grabó.</summary>
    Private Function guardarCambios() As Boolean
        If FaltanDatos() Then Return False
        Dim imagenMenu As String = picimagenfamiliamenu.Tag & ""
        If accionmenu = addnewFamilia Then
            Dim codigo As Long = ObtenerCodigo()
            conex_bd.GrabacionBD("INSERT INTO [Familias-Menu] (CodigoMenu, Nombre, descripcionnumerica, Posicion, PVP, Impuesto, MostrarEnCaja, ColorFamilia, Imagen) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                                 codigo, txt_nombre_menu.Text, Val(txt_descripcionnumerica_menu.Text), Val(txt_posicionpantalla_menu.Text), If(IsNumeric(txt_pvp.Text), CDbl(txt_pvp.Text), 0), If(IsNumeric(txt_impuesto.Text), CDbl(txt_impuesto.Text), 0), Check_mostrarencaja_si_menu.Checked, cod_colorfondoboton_actual, imagenMenu)
            lblCodFamilia.Tag = codigo
            accionmenu = mod_menu
        Else
            conex_bd.GrabacionBD("UPDATE [Familias-Menu] SET Nombre = ?, descripcionnumerica = ?, Posicion = ?, PVP = ?, Impuesto = ?, MostrarEnCaja = ?, ColorFamilia = ?, Imagen = ? WHERE CodigoMenu = ?",
                                 txt_nombre_menu.Text, Val(txt_descripcionnumerica_menu.Text), Val(txt_posicionpantalla_menu.Text), If(IsNumeric(txt_pvp.Text), CDbl(txt_pvp.Text), 0), If(IsNumeric(txt_impuesto.Text), CDbl(txt_impuesto.Text), 0), Check_mostrarencaja_si_menu.Checked, cod_colorfondoboton_actual, imagenMenu, CLng(lblCodFamilia.Tag))
        End If
        codFamiliaActual = CLng(lblCodFamilia.Tag)
        Return True
    End Function

    Private Function ConexionAbierta(ByVal conex As ConexionNet) As Boolean
        Return conex IsNot Nothing AndAlso conex._conexion IsNot Nothing AndAlso conex._conexion.State = ConnectionState.Open
    End Function

    ''' <summary>Los impuestos están activos cuando la tabla Impuestos tiene alguno.</summary>
    Private Function ImpuestosActivos(ByVal conex As ConexionNet) As Boolean
        Dim dr As DataTableReader = conex.ConsultaBD_DataTableReader("SELECT COUNT(*) AS n FROM Impuestos")
        Dim hay As Boolean = dr.Read AndAlso CInt(dr("n")) > 0
        dr.Close()
        Return hay
    End Function

    ''' <summary>Teclado en pantalla: escribe la tecla en la última caja con foco (bt_ce la vacía).</summary>
    Private Sub EscribirTeclado(ByVal sender As Object)
        Dim caja As TextBox = If(foco, ct_buscar_n)
        If sender Is bt_ce Then caja.Text = "" Else caja.Text &= sender.Text
    End Sub

End Class

''' <summary>El botón del color del menú: bt_colorfamilia_menu_Click le pone en SkinColor el color elegido (su ARGB en texto).</summary>
Public Class BotonColor
    Inherits Button
    Public Property SkinColor As String
End Class
