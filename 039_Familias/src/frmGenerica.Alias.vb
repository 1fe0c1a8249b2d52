' Lo que las partes de frmGenerica usan y no declaran: los nombres con que cada parte llama a la conexión, la licencia y
' los colores (se unen aquí a los que crea el constructor), los textos ocultos (idiomas.DevuelveTexto) y las constantes
' gC* de su fichero de textos, que no está en el repositorio (valen ""): la tabla de familias, su columna de código y
' los mensajes. Las familias, sus datos y sus productos se leen de esa tabla, así que no llegan a cargarse.
Imports UtilidadesNet

Partial Public Class frmGenerica

    Private idiomas As New TextosOcultos
    Private ObjetoFamilias As New DatosObjeto
    Private modo As String = ""
    Private Nivel As Integer
    Private DescripcionFamilia As String = ""
    Private colorPanel As Color
    Private CargandoDatosFamilia As Integer
    Private dtObjetos As DataTable
    Private query_productos As New BindingSource
    Private CodFamiliaEliminar As String
    Private painelminicategorias As Integer
    Private codigoactual As Integer
    Private ValorSerieLicencia As String = ""
    Private EmpresaLicencia As String = ""
    Private XX As String = ""

    ' Marcas del modo de las cajas (sólo se comparan entre sí).
    Private Const gCxmlnuevo As String = "nuevo"
    Private Const gCxmlmodificar As String = "modificar"
    Private Const gCxmlnumero As String = "numero"
    ' Del fichero de textos que no está en el repositorio.
    Private Const gCNTablaFamilias As String = ""
    Private Const gCxmlcodigoFamiliaSql As String = ""
    Private Const gCdirimagengenericas As String = ""
    Private Const gCxmllicenciacaducada As String = ""
    Private Const gCxmlLBframprods As String = ""
    Private Const gCxmlDescripcion As String = ""
    Private Const gCxmlLBPAtencion As String = ""
    Private Const gCxmlLBPMensajesistema As String = ""
    Private Const gCxmlLBPdearchivarlaFamilia As String = ""
    Private Const gCxmlLBPenlosdispostivoscorrespondientes As String = ""
    Private Const gCxmlLBPestasegurode As String = ""
    Private Const gCxmlLBPfichmayor50KB As String = ""
    Private Const gCxmlLBPimagenes As String = ""
    Private Const gCxmlLBPseleccionimg As String = ""

    ''' <summary>El título del tipo de objeto que mantiene la ventana (familias).</summary>
    Private Class DatosObjeto
        Public Property TituloObjeto As String = ""
    End Class

    Private Property BD As ConexionNet
        Get
            Return c8c325b12392febcfa2a4701dd2b933cf
        End Get
        Set(value As ConexionNet)
            c8c325b12392febcfa2a4701dd2b933cf = value
            mConexionNet = value
            Conexion = value
        End Set
    End Property
    Private ReadOnly Property usuario As OleDbConnection
        Get
            Return c16ddb025bab8dd7bed06e7bc6ff5b905
        End Get
    End Property
    Private Property UtilidadesBD As Utilidades1Net
        Get
            Return mUtilidades1Net
        End Get
        Set(value As Utilidades1Net)
            mUtilidades1Net = value
            Utilidades = value
        End Set
    End Property
    Private ReadOnly Property fColoresGrupos As ColorearNet
        Get
            Return cd2965f9587991264464a2c52eaa7cb7d
        End Get
    End Property

    ''' <summary>Lo primero de lanzarPrincipal: une los nombres que leen las partes con lo que crea el constructor.</summary>
    Private Sub InicializaVariables()
        connectionString = c16ddb025bab8dd7bed06e7bc6ff5b905
        cn = c16ddb025bab8dd7bed06e7bc6ff5b905
        mConexionNet = c8c325b12392febcfa2a4701dd2b933cf
        Conexion = c8c325b12392febcfa2a4701dd2b933cf
        mRedimensionarNet = c010df4054a3440f976116b4e82a67aac
        redimension = c010df4054a3440f976116b4e82a67aac
        mColorearNet = cd2965f9587991264464a2c52eaa7cb7d
        Colorear = cd2965f9587991264464a2c52eaa7cb7d
        _UsuarioLogadoCodigo = c15b4880dfa85a9a37665ac210beea30f
        _UsuarioLogadoNombre = c11f2a664e08cfb0fc71385b86c2bdddf
        _PermisoUsuarioLogado = c1f0f05b2cad43004687908cb6a642499
        UtilidadesBD = New Utilidades1Net(c8c325b12392febcfa2a4701dd2b933cf, ValorSerieLicencia, EmpresaLicencia, XX, Application.StartupPath)
        ' El tamaño del diseño, si el equipo no tiene otro guardado en Pantallas.
        anchoAnterior = Width
        altoAnterior = Height
    End Sub

    ''' <summary>Las familias de la tabla de familias en el panel táctil.</summary>
    Sub CargarFamilias(ByVal bandera As Boolean)
        Dim lista As New List(Of Object)
        Dim dt As DataTable = BD.ConsultaBD_DataTable("SELECT * FROM " & gCNTablaFamilias)
        For Each fila As DataRow In dt.Rows
            Dim obj As New PanelTactil2017.ObjetoPanel
            obj.Valor = fila(0)
            obj.TextoLabel = fila(1) & ""
            obj.TextoBoton = fila(1) & ""
            obj.ColorBoton = color_boton
            AddHandler obj.ClickBoton, AddressOf objPanel_Familias_Click
            lista.Add(obj)
        Next
        PanelTactil_familias.MostrarLista(lista)
    End Sub

    Sub MostrarDatosFamilia(ByVal codigo As Long)
        Dim dt As DataTable = BD.ConsultaBD_DataTable("SELECT * FROM " & gCNTablaFamilias & " WHERE " & gCxmlcodigoFamiliaSql & "?", codigo)
        If dt.Rows.Count > 0 Then
            txt_nombrefamilia.Text = dt.Rows(0)(1) & ""
            NombreFamiliaAceptar = txt_nombrefamilia.Text
        End If
        cargarproductos()
    End Sub

    ''' <summary>Los productos de la familia (los que TieneFamilia marca en la lista).</summary>
    Sub cargarproductos()
        Dim lista As New List(Of Object)
        PanelTactil_productos_1.MostrarLista(lista)
        lb_sinproductos.Visible = lista.Count = 0
    End Sub

    Private Function ProductosEnFamilia() As Boolean
        Return comprobardatos()
    End Function

    Private Function guardarCambios() As Boolean
        If comprobardatos() Then Return False
        Return BD.GrabacionBD("UPDATE " & gCNTablaFamilias & " SET " & gCxmlDescripcion & " = ? WHERE " & gCxmlcodigoFamiliaSql & "?", txt_nombrefamilia.Text, CLng(lblCodFamilia.Tag)) > 0
    End Function

    Private Sub bt_salir_Click(ByVal sender As Object, ByVal e As EventArgs)
        cmdguardar_Click(sender, e)
    End Sub

    Private Sub EscribirTeclado(ByVal sender As Object)
        Dim caja As TextBox = If(CajaTextoFoco, ct_buscar_n)
        If sender Is bt_ce Then caja.Text = "" Else caja.Text &= sender.Text
    End Sub

End Class
