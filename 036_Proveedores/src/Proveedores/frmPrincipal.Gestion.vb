Imports UtilidadesNet

Namespace Proveedores
''' <summary>
''' El código de la ventana de proveedores, que frmPrincipal.vb (sus campos) y el diseñador no traen: la entrada
''' con la conexión, el disco, el procesador, el tamaño y el idioma (como la abren 011 y 035, por frm_Principal),
''' la lista táctil de proveedores, la ficha y sus productos, nuevo/modificar/eliminar/buscar confirmados con
''' bt_aceptar o anulados con bt_cancelar, y el teclado de pantalla. Tablas: Proveedores y prod.
''' </summary>
Partial Public Class frmPrincipal

    ''' <summary>Lo que bt_aceptar confirma: "nuevo", "modificar", "eliminar" o "buscar"; "" sin edición.</summary>
    Private _modo As String = ""

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
        _accessConnection = conexion
        ConnectionHelper = New ConexionNet(conexion)
        _colorizer = New ColorearNet(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & GetType(frmPrincipal).ToString)
        _resizer = If(TryCast(tamaño, RedimensionarNet), New RedimensionarNet(conexion, disco, proc))
        _currentLanguage = idiomaTrad
        _searchText = ""
        lanzarPrincipal()
    End Sub

    ''' <summary>La forma en que la abre 014_Mantenimiento; el idioma es el predeterminado.</summary>
    Public Shared ReadOnly Property Instance(ByVal bd As Utilidades.ConexionBD, ByVal ut As Utilidades.Utilidades1, ByVal empAcceso As Object, ByVal vieneCaja As Boolean) As frmPrincipal
        Get
            If _currentInstance Is Nothing OrElse _currentInstance.IsDisposed Then
                _currentInstance = New frmPrincipal(bd._conexion, ut.disco_num, ut.proc, Nothing, "Spanish")
            Else
                _currentInstance.Activate()
            End If
            Return _currentInstance
        End Get
    End Property

    ''' <summary>
    ''' Crea los controles, toma los colores del programa, ajusta la ventana al tamaño guardado y la traduce si
    ''' el idioma no es el de por defecto.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()
        _colorizer.ColorearFormulario(Me)
        color_padre = _colorizer.ObtenerColorPadre
        color_hijo = _colorizer.ObtenercolorHijo
        color_resalto = _colorizer.ObtenerColor_Resalto
        color_boton = _colorizer.ObtenercolorFondoBoton
        color_marcoboton = _colorizer.ObtenerColor_MarcoBoton
        color_letra = _colorizer.ObtenerColor_Letra_Boton
        color_cajatexto = _colorizer.ObtenercolorTextBox
        color_foco = _colorizer.ObtenerColor_Foco
        color_barra = _colorizer.ObtenerColor_Barras
        Dim ancho As Integer = Me.Width, alto As Integer = Me.Height
        _resizer.ObtenerDimensiones(ancho, alto)
        _resizer.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        _originalWidth = Me.Width
        _originalHeight = Me.Height
        If _currentLanguage <> "Spanish" Then
            _languages = New IdiomasNet
            _languages.TraducirFormulario(_accessConnection, Me)
        End If
    End Sub

    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PanelTeclado.BackColor = PanelFondo.BackColor
        LineaHorizontal1.ColorLinea = color_barra
        PantallaInicial()
    End Sub

    ''' <summary>Lista rellena, primer proveedor en la ficha, cajas bloqueadas; sólo nuevo, modificar, eliminar y buscar.</summary>
    Public Sub PantallaInicial()
        _modo = ""
        cargarproveedores()
        bt_aceptar.Visible = False
        bt_cancelar.Visible = False
        cmdnuevo.Visible = True
        cmdmodificar.Visible = True
        cmdeliminar.Visible = True
        cmdBuscar.Visible = True
        deshabilitardatos()
        cargardatosproveedor()
    End Sub

    ''' <summary>Una ficha táctil por proveedor no borrado cuyo nombre contiene el texto buscado, por nombre; sin
    ''' proveedor seleccionado queda el primero.</summary>
    Sub cargarproveedores()
        Dim listapanel As New List(Of Object)
        For Each fila As DataRow In Consulta("select codigo, nombre from Proveedores where borrado = ? and nombre like ? order by nombre", False, "%" & _searchText & "%").Rows
            If _selectedSupplierCode = "" Then _selectedSupplierCode = CStr(fila("codigo"))
            Dim nuevo As New PanelTactil2017.ObjetoPanel
            nuevo.Valor = fila("codigo")
            nuevo.TextoLabel = fila("nombre").ToString
            nuevo.TextoBoton = fila("nombre").ToString
            nuevo.ColorBoton = color_boton
            nuevo.ColorMarcoBoton = color_marcoboton
            nuevo.ColorLetraBoton = color_letra
            AddHandler nuevo.ClickBoton, AddressOf objPanel_proveedor_Click
            listapanel.Add(nuevo)
        Next
        PanelTactil_proveedores.MostrarLista(listapanel)
    End Sub

    Sub objPanel_proveedor_Click(sender As Object, contenedor As PanelTactil2017.ObjetoPanel) Handles objPanel_proveedor.ClickBoton
        If _modo <> "" Then Exit Sub
        _selectedSupplierCode = CStr(contenedor.Valor)
        cargardatosproveedor()
    End Sub

    ''' <summary>Pone en la ficha el proveedor seleccionado y en la rejilla los productos que provee.</summary>
    Public Sub cargardatosproveedor()
        limpiarcajas()
        grid_productosproveedor.DataSource = Nothing
        If _selectedSupplierCode = "" Then Exit Sub
        Dim datos = Consulta("select * from Proveedores where codigo = ?", CLng(_selectedSupplierCode))
        If datos.Rows.Count = 0 Then Exit Sub
        For Each caja In Cajas()
            caja.Text = datos.Rows(0)(caja.Name.Substring(4)).ToString
        Next
        _selectedSupplierName = txt_nombre.Text
        lb_datonombre.Text = _selectedSupplierName
        grid_productosproveedor.DataSource = Consulta("select codigo, nombre from prod where proveedores = ? order by nombre", CLng(_selectedSupplierCode))
    End Sub

    ''' <summary>Las cajas de la ficha; cada una se llama txt_ más su columna de Proveedores.</summary>
    Private Function Cajas() As TextBox()
        Return {txt_nombre, txt_contacto, txt_nif, txt_pais, txt_provincia, txt_cp, txt_poblacion, txt_direccion, txt_telefono, txt_movil, txt_mail, txt_observaciones, txt_formapago, txt_diapago, txt_banco, txt_cuenta, txt_diavisita}
    End Function

    Private Function Consulta(sql As String, ParamArray valores() As Object) As DataTable
        Dim tabla As New DataTable
        Using orden As New OleDbCommand(sql, _accessConnection)
            For Each valor In valores
                orden.Parameters.AddWithValue("?", valor)
            Next
            Using adaptador As New OleDbDataAdapter(orden)
                adaptador.Fill(tabla)
            End Using
        End Using
        Return tabla
    End Function

    Public Sub limpiarcajas()
        For Each caja In Cajas()
            caja.Text = ""
        Next
        lb_datonombre.Text = ""
    End Sub

    Public Sub deshabilitardatos()
        For Each caja In Cajas()
            caja.Enabled = False
            caja.BackColor = color_cajatexto
        Next
        cmdsalir.Visible = True
    End Sub

    ''' <summary>Abre las cajas para escribir; la salida se oculta mientras se edita.</summary>
    Public Sub habilitardatos(cajasAbiertas As TextBox())
        For Each caja In cajasAbiertas
            caja.Enabled = True
        Next
        ' Como en 054: aceptar ocupa el sitio de salir y cancelar el de eliminar, que se ocultan.
        bt_aceptar.Bounds = cmdsalir.Bounds
        bt_cancelar.Bounds = cmdeliminar.Bounds
        bt_aceptar.Visible = True
        bt_cancelar.Visible = True
        cmdnuevo.Visible = False
        cmdmodificar.Visible = False
        cmdeliminar.Visible = False
        cmdBuscar.Visible = False
        cmdsalir.Visible = False
        _inputBuffer = txt_nombre
        txt_nombre.BackColor = color_foco
    End Sub

    Private Sub cmdnuevo_Click(sender As Object, e As EventArgs) Handles cmdnuevo.Click
        limpiarcajas()
        grid_productosproveedor.DataSource = Nothing
        _modo = "nuevo"
        habilitardatos(Cajas())
    End Sub

    Private Sub cmdmodificar_Click(sender As Object, e As EventArgs) Handles cmdmodificar.Click
        If _selectedSupplierCode = "" Then Exit Sub
        _modo = "modificar"
        habilitardatos(Cajas())
    End Sub

    Private Sub cmdeliminar_Click(sender As Object, e As EventArgs) Handles cmdeliminar.Click
        If _selectedSupplierCode = "" Then Exit Sub
        _modo = "eliminar"
        habilitardatos({})
    End Sub

    ''' <summary>Buscar: se escribe en el nombre y bt_aceptar deja en la lista los proveedores que lo contienen.</summary>
    Private Sub cmdBuscar_Click(sender As Object, e As EventArgs) Handles cmdBuscar.Click
        limpiarcajas()
        _modo = "buscar"
        habilitardatos({txt_nombre})
    End Sub

    ''' <summary>
    ''' Confirma el modo: nuevo inserta con el código siguiente, modificar actualiza el seleccionado, eliminar lo
    ''' marca borrado (las otras partes leen borrado = false), buscar filtra la lista. Sin nombre no se graba.
    ''' </summary>
    Private Sub bt_aceptar_Click(sender As Object, e As EventArgs) Handles bt_aceptar.Click
        Dim columnas = Cajas().Select(Function(c) c.Name.Substring(4)).ToList()
        Dim valores As New List(Of Object)(Cajas().Select(Function(c) CObj(c.Text)))
        Select Case _modo
            Case "buscar"
                _searchText = txt_nombre.Text
                _selectedSupplierCode = ""
            Case "eliminar"
                Ejecutar("update Proveedores set borrado = ? where codigo = ?", True, CLng(_selectedSupplierCode))
                _selectedSupplierCode = ""
            Case "nuevo", "modificar"
                If txt_nombre.Text.Trim = "" Then Exit Sub
                If _modo = "nuevo" Then
                    Dim ultimo = Consulta("select max(codigo) as ultimo from Proveedores").Rows(0)("ultimo")
                    _selectedSupplierCode = CStr(If(IsDBNull(ultimo), 0, CLng(ultimo)) + 1)
                    columnas.AddRange({"codigo", "Marca", "borrado"})
                    valores.AddRange({CLng(_selectedSupplierCode), False, False})
                    Ejecutar("insert into Proveedores (" & String.Join(", ", columnas) & ") values (" & String.Join(", ", columnas.Select(Function(c) "?")) & ")", valores.ToArray)
                Else
                    valores.Add(CLng(_selectedSupplierCode))
                    Ejecutar("update Proveedores set " & String.Join(", ", columnas.Select(Function(c) c & " = ?")) & " where codigo = ?", valores.ToArray)
                End If
        End Select
        PantallaInicial()
    End Sub

    Private Sub Ejecutar(sql As String, ParamArray valores() As Object)
        Using orden As New OleDbCommand(sql, _accessConnection)
            For Each valor In valores
                orden.Parameters.AddWithValue("?", valor)
            Next
            orden.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Anula la edición o la búsqueda y vuelve a la lista completa con la ficha que había.</summary>
    Private Sub bt_cancelar_Click(sender As Object, e As EventArgs) Handles bt_cancelar.Click
        _searchText = ""
        PantallaInicial()
    End Sub

    Private Sub cmdsalir_Click(sender As Object, e As EventArgs) Handles cmdsalir.Click
        _currentInstance = Nothing
        Me.Close()
    End Sub

    ''' <summary>La caja de la ficha en que se entra recibe el teclado de pantalla.</summary>
    Private Sub Caja_Enter(sender As Object, e As EventArgs) Handles txt_nombre.Enter, txt_contacto.Enter, txt_nif.Enter, txt_pais.Enter, txt_provincia.Enter, txt_cp.Enter, txt_poblacion.Enter, txt_direccion.Enter, txt_telefono.Enter, txt_movil.Enter, txt_mail.Enter, txt_observaciones.Enter, txt_formapago.Enter, txt_diapago.Enter, txt_banco.Enter, txt_cuenta.Enter, txt_diavisita.Enter
        If _inputBuffer IsNot Nothing Then _inputBuffer.BackColor = color_cajatexto
        _inputBuffer = CType(sender, TextBox)
        _inputBuffer.BackColor = color_foco
    End Sub

    ''' <summary>Cada tecla escribe su texto (las cifras bt_0..bt_9, que llevan imagen, la cifra de su nombre).</summary>
    Private Sub Tecla_Click(sender As Object, e As EventArgs) Handles bt_0.Click, bt_1.Click, bt_2.Click, bt_3.Click, bt_4.Click, bt_5.Click, bt_6.Click, bt_7.Click, bt_8.Click, bt_9.Click,
            Button2.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click,
            Button18.Click, Button19.Click, Button20.Click, Button21.Click, Button22.Click, Button23.Click, Button24.Click, Button25.Click, Button26.Click, Button27.Click, Button28.Click, Button29.Click, Button30.Click,
            Button31.Click, Button32.Click, Button33.Click, Button34.Click, Button35.Click, Button36.Click
        If _inputBuffer Is Nothing OrElse Not _inputBuffer.Enabled Then Exit Sub
        Dim boton = CType(sender, Button)
        _lastKeyPressed = If(boton.Text <> "", boton.Text, boton.Name.Substring(3))
        _inputBuffer.Text &= _lastKeyPressed
    End Sub

    Private Sub bt_ce_Click(sender As Object, e As EventArgs) Handles bt_ce.Click
        If _inputBuffer IsNot Nothing AndAlso _inputBuffer.Enabled Then _inputBuffer.Text = ""
    End Sub

End Class

''' <summary>
''' frm_Principal: el nombre con que 011_ComprobacionesCaja (New) y 035_PrincipalMantenimiento (Instance) abren
''' esta ventana. Es frmPrincipal; Instance activa la que ya está abierta.
''' </summary>
Public Class frm_Principal
    Inherits frmPrincipal

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
        MyBase.New(conexion, disco, proc, tamaño, idiomaTrad)
    End Sub

    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_Principal
        Get
            If _currentInstance Is Nothing OrElse _currentInstance.IsDisposed Then
                _currentInstance = New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _currentInstance.Activate()
            End If
            Return CType(_currentInstance, frm_Principal)
        End Get
    End Property
End Class
End Namespace
