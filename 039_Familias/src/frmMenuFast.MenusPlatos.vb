' Lo que las partes de frmMenuFast usan: los nombres con que cada parte llama a la conexión (Datos,
' conServ), los colores (General) y la licencia (Licencias), que se unen aquí a los que crea el constructor; la lista de
' menús (TbFamiliasMenu), sus datos, sus platos (TbFamiliasMenuItems) y su grabación.
Imports UtilidadesNet

Partial Public Class frmMenuFast

    Private modo As String = ""
    Private NivelActual As Integer
    Private NivelCodigo As Integer
    Private IDBotonera As Long
    Private CodBotonera As Long
    Private CodFamiliaSeleccionada As Long
    Private NomFamiliaSeleccionada As String
    Private NombreFamilia As String
    Private colorfamiliaseleccionada As Color
    Private rutacolorseleccionado As String = ""
    Private tipo_familias As String = ""
    Private basesEnMenu As Boolean
    Private ConImpuesto As Boolean = True
    Private bs_productos As New BindingSource
    Private GetActiveControl As Object
    Private Caption As String = "Menús"
    Private ip_servidor As String = ""
    Private usuarioBD As String = ""

    Private ReadOnly Property Datos As ConexionNet
        Get
            Return conexionNet
        End Get
    End Property
    Private ReadOnly Property conServ As OleDbConnection
        Get
            Return conn
        End Get
    End Property
    Private ReadOnly Property General As ColorearNet
        Get
            Return colorear
        End Get
    End Property
    Private ReadOnly Property Licencias As Utilidades1Net
        Get
            Return utilidades
        End Get
    End Property
    Private ReadOnly Property ObtenercolorFondoBoton As Color
        Get
            Return colorear.ObtenercolorFondoBoton
        End Get
    End Property
    Private ReadOnly Property ObtenercolorHijo As Color
        Get
            Return colorear.ObtenercolorHijo
        End Get
    End Property

    ''' <summary>Lo primero de lanzarPrincipal: une los nombres que leen las partes con lo que crea el constructor.</summary>
    Private Sub MenuGeneradorFast()
        colorear = ColorearNet
        redimensionar = RedimisionarNet
        conexion = conexionNet
        comprobaciones = ComprobacionesNet
        utilidades = New Utilidades1Net(conexionNet, ip_servidor, NombreBD, usuarioBD, Application.StartupPath)
        utilidades1 = utilidades
        ' El tamaño del diseño, si el equipo no tiene otro guardado en Pantallas.
        ac_resultado = Width
        al_resultado = Height
    End Sub

    ''' <summary>True si faltan datos (Validar): entonces no se graba.</summary>
    Private Function ComprobarGuardo() As Boolean
        Return Validar()
    End Function

    ''' <summary>True si ya hay un menú con esa descripción numérica.</summary>
    Private Function comprobarcorto() As Boolean
        Return existeFamilia()
    End Function

    ''' <summary>Los menús de TbFamiliasMenu en el panel táctil; el valor de cada botón es su botonera.</summary>
    Sub CargarFamilias(ByVal bandera As Boolean)
        Dim lista As New List(Of Object)
        Dim dr As DataTableReader = Datos.ConsultaBD_DataTableReader("SELECT NumBotonera, Nombre, Color FROM TbFamiliasMenu ORDER BY Posicion, NumBotonera")
        While dr.Read
            Dim obj As New PanelTactil2017.ObjetoPanel
            obj.Valor = dr("NumBotonera")
            obj.TextoLabel = dr("Nombre") & ""
            obj.TextoBoton = dr("Nombre") & ""
            obj.ColorBoton = If((dr("Color") & "").Length > 0, Color.FromArgb(255, Color.FromArgb(CInt(dr("Color")))), ObtenercolorFondoBoton)
            obj.ColorMarcoBoton = obj.ColorBoton
            AddHandler obj.ClickBoton, AddressOf objPanel_Familias_Click
            lista.Add(obj)
        End While
        dr.Close()
        PanelTactil_familias.MostrarLista(lista)
    End Sub

    ''' <summary>Los datos del menú de esa botonera, sus niveles y sus tres platos.</summary>
    Sub MostrarDatosFamilia(ByVal botonera As Object)
        If botonera Is Nothing OrElse Not IsNumeric(botonera) Then Exit Sub
        IDBotonera = CLng(botonera)
        CodFamiliaSeleccionada = IDBotonera
        Dim dr As DataTableReader = Datos.ConsultaBD_DataTableReader("SELECT * FROM TbFamiliasMenu WHERE NumBotonera = ?", IDBotonera)
        If dr.Read Then
            NombreFamilia = dr("Nombre") & ""
            txt_nombre_menu.Text = NombreFamilia
            txt_descripcionnumerica_menu.Text = dr("desnumerica") & ""
            txt_posicionpantalla_menu.Text = dr("Posicion") & ""
            txt_pvp.Text = dr("PVP") & ""
            txt_impuesto.Text = dr("Impuesto") & ""
            txtNumProd1.Text = dr("ArticulosPrimer") & ""
            txtNumProd2.Text = dr("ArticulosSegundo") & ""
            txtNumProd3.Text = dr("ArticulosPostre") & ""
            txtNivel1.Text = dr("NivelPrimer") & ""
            txtNivel2.Text = dr("NivelSegundo") & ""
            txtNivel3.Text = dr("NivelPostre") & ""
            If Not IsDBNull(dr("Zona")) Then List_zonas.SelectedValue = dr("Zona")
        End If
        dr.Close()
        cargarproductosprimer(IDBotonera)
        cargarproductossegundo(IDBotonera)
        cargarproductospostre(IDBotonera)
    End Sub

    Sub cargarproductosprimer(ByVal botonera As Long)
        CargarPlato(PanelTactilprimerplato_1, botonera, 1, AddressOf objPanel_productosprimer_Click)
    End Sub
    Sub cargarproductossegundo(ByVal botonera As Long)
        CargarPlato(PanelTactilsegundoplato_1, botonera, 2, AddressOf objPanel_productossegundo_Click)
    End Sub
    Sub cargarproductospostre(ByVal botonera As Long)
        CargarPlato(PanelTactiltercerplato_1, botonera, 3, AddressOf objPanel_productostercer_Click)
    End Sub

    Private Sub CargarPlato(ByVal panel As PanelTactil2017.PanelTactil, ByVal botonera As Long, ByVal nivel As Integer, ByVal manejador As PanelTactil2017.ObjetoPanel.ClickBotonEventHandler)
        Dim lista As New List(Of Object)
        Dim dr As DataTableReader = Datos.ConsultaBD_DataTableReader("SELECT p.cod, p.nombre FROM TbFamiliasMenuItems i INNER JOIN Productos p ON p.cod = i.CodProducto WHERE i.Botonera = ? AND i.NivelFamilia = ? ORDER BY p.nombre", botonera, nivel)
        While dr.Read
            Dim obj As New PanelTactil2017.ObjetoPanel
            obj.Valor = dr("cod")
            obj.TextoLabel = dr("nombre") & ""
            obj.TextoBoton = dr("nombre") & ""
            obj.ColorBoton = ObtenercolorFondoBoton
            AddHandler obj.ClickBoton, manejador
            lista.Add(obj)
        End While
        dr.Close()
        panel.MostrarLista(lista)
        lb_sinproductosmenu.Visible = lista.Count = 0
    End Sub

    ''' <summary>Graba el menú nuevo (modo Nuevo) o el mostrado; devuelve True si se grabó.</summary>
    Private Function GuardarCambios() As Boolean
        If Validar() Then Return False
        Dim zona As Object = If(List_zonas.SelectedValue, DBNull.Value)
        If modo = "Nuevo" Then
            Dim codigo As Long = ObtenerCodigo()
            Datos.GrabacionBD("INSERT INTO TbFamiliasMenu (CodFamiliamenu, NumBotonera, Nombre, desnumerica, Posicion, PVP, Impuesto, Zona, Color, Imagen) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                              codigo, codigo, txt_nombre_menu.Text, txt_descripcionnumerica_menu.Text, Val(txt_posicionpantalla_menu.Text), If(IsNumeric(txt_pvp.Text), CDbl(txt_pvp.Text), 0), If(IsNumeric(txt_impuesto.Text), CDbl(txt_impuesto.Text), 0), zona, rutacolorseleccionado, picimagenfamiliamenu.Tag & "")
            lblCodFamilia.Tag = codigo
            modo = "Modificar"
        Else
            Datos.GrabacionBD("UPDATE TbFamiliasMenu SET Nombre = ?, desnumerica = ?, Posicion = ?, PVP = ?, Impuesto = ?, Zona = ?, Color = ?, Imagen = ? WHERE NumBotonera = ?",
                              txt_nombre_menu.Text, txt_descripcionnumerica_menu.Text, Val(txt_posicionpantalla_menu.Text), If(IsNumeric(txt_pvp.Text), CDbl(txt_pvp.Text), 0), If(IsNumeric(txt_impuesto.Text), CDbl(txt_impuesto.Text), 0), zona, rutacolorseleccionado, picimagenfamiliamenu.Tag & "", CLng(lblCodFamilia.Tag))
        End If
        IDBotonera = CLng(lblCodFamilia.Tag)
        GuardarNiveles()
        Return True
    End Function

    ''' <summary>Teclado en pantalla: una caja de texto pasa a recibir las teclas; una tecla se escribe en ella (bt_ce la vacía).</summary>
    Private Sub EscribirTeclado(ByVal sender As Object)
        If TypeOf sender Is TextBox Then
            GetActiveControl = sender
            Exit Sub
        End If
        Dim caja As TextBox = If(TryCast(GetActiveControl, TextBox), ct_buscar_n)
        If sender Is bt_ce Then caja.Text = "" Else caja.Text &= sender.Text
    End Sub

End Class

''' <summary>Las pruebas de conexión que hace Validar antes de buscar el impuesto.</summary>
Friend Module AccesoInternet
    Function TestInternet(ByVal db As ConexionNet) As Boolean
        Return Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
    End Function
    Function TestConexion(ByVal db As ConexionNet) As Boolean
        Return db IsNot Nothing AndAlso db._conexion IsNot Nothing AndAlso db._conexion.State = ConnectionState.Open
    End Function
End Module
