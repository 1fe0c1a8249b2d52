' Hosts the maintenance menu, whose buttons open the master-data forms (products, clients,
' suppliers, employees, tariffs, banks and others) through each form's shared Instance accessor,
' passing on the same connection, utilities object and employee permissions. Construction works
' out the database name from the connection, scales the form to the primary screen and builds the
' colouring helper. The Load handler then uses that name to swap panels, captions and buttons.
' Most buttons first call permisosAcceso with their own caption. The form is a single instance
' held in a shared field that Instance fills and FormClosing clears.
Imports System.IO

Public Class frmPrincipal

#Region "Variables"

    ''' <summary>
    ''' Connection handed unchanged to every child form opened from this menu.
    ''' </summary>
    Private bd As ConexionBD.ConexionBD

    Private MyRecursos As Utilidades.Colorear
    ''' <summary>
    ''' Upper-cased database name from obtenerNombreBD. It drives the company captions and the panel
    ''' and button switches in Load.
    ''' </summary>
    Private nombreBD_Act As String
    Private ut As Utilidades.Utilidades1

    ''' <summary>
    ''' May be Nothing. permisosAcceso then allows every button.
    ''' </summary>
    Private empAcceso As PermisosEmpleado.PermisosEmpleado

    Private nombUsuario As String = ""


#End Region

#Region "Load"

    ''' <summary>
    ''' bd, ut and empAcceso are assigned before anything else because obtenerNombreBD, the
    ''' colouring helper and the captions all read them. nombreBD_Act must be set before
    ''' inicializa_Pantalla_Completamente, which puts it in the labels.
    ''' </summary>
    Public Sub New(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1, ByVal _empAcceso As PermisosEmpleado.PermisosEmpleado)

        ' Llamada necesaria para el Diseñador de Windows Forms.
        Me.bd = _bd
        Me.ut = _ut
        Me.empAcceso = _empAcceso
        InitializeComponent()
        nombreBD_Act = obtenerNombreBD()

        Dim mRedimensionar As Redimensionar.Redimensionar
        mRedimensionar = New Redimensionar.Redimensionar
        ' Scales the form from its design size to the primary screen's working area.
        mRedimensionar.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)

        'SE LE ENVIA LA CONEXION AL SERVER
        MyRecursos = New Utilidades.Colorear(bd.conexion, ut.disco_num, ut.proc, Me.Name)
        MyRecursos.ColorearFormulario(Me)

        inicializa_Pantalla_Completamente()


        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' Builds its own connection and utilities object from the application resources and startup
    ''' path. empAcceso is left Nothing, so permission checks pass. Unlike the other constructor, it
    ''' does not call ColorearFormulario.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.

        Me.bd = ConexionBD.ConexionBD.AbrirConexion
        Me.ut = New Utilidades.Utilidades1(bd.conexion, My.Resources.RegeditLicencia, My.Resources.RutaXMLDatosEmpresa, My.Resources.RutaXMLCarpArchivos, Application.StartupPath)

        InitializeComponent()
        nombreBD_Act = obtenerNombreBD()

        Dim mRedimensionar As Redimensionar.Redimensionar
        mRedimensionar = New Redimensionar.Redimensionar
        mRedimensionar.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)

        ' Load reads ObtenerColor_Barras from MyRecursos, so both constructors must create it or
        ' Load fails on Nothing.
        MyRecursos = New Utilidades.Colorear(bd.conexion, ut.disco_num, ut.proc, Me.Name)

        inicializa_Pantalla_Completamente()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

#End Region

    Private Sub frmPrincipal_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub Label1_Paint(sender As Object, e As PaintEventArgs) Handles Label1.Paint
        ' sender is typed Object, so this assignment is late-bound. It runs on every repaint of
        ' the label.
        sender.BackColor = Color.Transparent
    End Sub


    ''' <summary>
    ''' Acts as a back button: it first hides the product-type panel if it is open, and closes the
    ''' menu only when the panel is not showing.
    ''' </summary>
    Private Sub cmdFPago_Click_1(sender As Object, e As EventArgs) Handles Button15.Click
        If frTipoProducto.Visible = True Then
            frTipoProducto.Visible = False
        Else
            Me.Close()
        End If
    End Sub


    Private Sub frmPrincipal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Clearing the shared field makes the next Instance call build a new form instead of
        ' activating a closed one.
        f_Instance = Nothing

    End Sub

    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.BackColor = MyRecursos.ObtenerColor_Barras

        ' These are substring tests, while obtenerNombreComercial needs an exact match. A name
        ' that only contains the key text still passes here but gets an empty commercial name.
        If nombreBD_Act.Contains("BRIDAVIA") Then

            ' PanelPellarix takes Panel5's place so only one of the two shows.
            PanelPellarix.Location = Panel5.Location
            Panel5.Visible = False
            PanelPellarix.Visible = True

            Label9.Text = obtenerNombreComercial()

        End If

        If nombreBD_Act.Contains("AGENCIATRANSPORTES") Then
            cmdAgenciaTransportes.Visible = True
            Label6.Text = obtenerNombreComercial()
            Label9.Text = obtenerNombreComercial()
        End If

        ' The product-type panel is laid exactly over Panel4 and starts hidden. cmdProductos shows
        ' it on top of the main button area.
        frTipoProducto.Visible = False
        frTipoProducto.Location = Panel4.Location
        frTipoProducto.Size = Panel4.Size

        If nombUsuario.Length > 2 Then
            If (nombUsuario.ToLower = "usuario_ejemplo") = False Then
                cmdRecargoEquiv.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' La cabecera con los datos de la empresa: el nombre comercial en los dos títulos y el nombre de la base junto a
    ''' EMPRESA; las etiquetas sin dato quedan vacías en lugar de mostrar su nombre de diseño.
    ''' </summary>
    Private Sub inicializa_Pantalla_Completamente()
        Label6.Text = obtenerNombreComercial()
        Label9.Text = Label6.Text
        Label8.Text = nombreBD_Act
        Label4.Text = nombreBD_Act
        Label7.Text = ""
        Label3.Text = ""
    End Sub

    ''' <summary>
    ''' Maps the exact database name to a commercial name. Any name not listed returns an empty
    ''' string, so the header labels go blank. For example, AGENCIATRANSPORTES gives "AGENCIA DE
    ''' TRANSPORTES".
    ''' </summary>
    Public Function obtenerNombreComercial() As String
        Dim NOMBRECOMERCIAL As String = ""
        Select Case UCase(nombreBD_Act)
            Case "ALROTIXBD"
                NOMBRECOMERCIAL = "EMPRESA UNO"
            Case "BRIDAVIA"
                NOMBRECOMERCIAL = "EMPRESA DOS"
            Case "RALLENO"
                NOMBRECOMERCIAL = "EMPRESA TRES"
            Case "SYDATIX"
                NOMBRECOMERCIAL = "EMPRESA CUATRO"
            Case "DRATETEC"
                NOMBRECOMERCIAL = "EMPRESA CINCO"
            Case "BRAVERIORANS"
                NOMBRECOMERCIAL = "EMPRESA SEIS"
            Case "EVVEDOR"
                NOMBRECOMERCIAL = "EMPRESA SIETE"
            Case "TELNOVIA"
                NOMBRECOMERCIAL = "EMPRESA OCHO"
            Case "AGENCIATRANSPORTES"
                NOMBRECOMERCIAL = "AGENCIA DE TRANSPORTES"

        End Select

        Return NOMBRECOMERCIAL
    End Function

    Private Sub cmdPaises_Click(sender As Object, e As EventArgs) Handles cmdProductos.Click

        If permisosAcceso(CType(sender, Button).Text) = True Then

            ' Tests the whole upper-cased connection string rather than nombreBD_Act, so the text
            ' matches anywhere, including the server or file path. That case opens Productos
            ' directly. Any other case shows the product-type panel.
            If UCase(bd.conexion.ConnectionString).Contains("AGENCIATRANSPORTES") = True Then
                Dim frm As Productos.frmPrincipal = Productos.frmPrincipal.Instance(bd, ut, empAcceso, False, False)
                frm.Show()
            Else
                frTipoProducto.Visible = True
            End If

        End If
    End Sub
    Private Sub cmdServicios_Click(sender As Object, e As EventArgs) Handles cmdServicios.Click


        If permisosAcceso(CType(sender, Button).Text) = True Then
            Dim frm As Servicios.frmPrincipal = Servicios.frmPrincipal.Instance(bd, ut, False)
            frm.Show()
        End If


    End Sub
    Private Sub cmdProveedores_Click(sender As Object, e As EventArgs) Handles cmdProveedores.Click


        If permisosAcceso(CType(sender, Button).Text) = True Then
            Dim frm As Proveedores.frmPrincipal = Proveedores.frmPrincipal.Instance(bd, ut, empAcceso, False)
            frm.Show()
        End If

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel4.Paint

    End Sub

    Private Sub cmdEmpleados_Click(sender As Object, e As EventArgs) Handles cmdEmpleados.Click


        If permisosAcceso(CType(sender, Button).Text) = True Then
            Dim frm As Empleados.frmPrincipal = Empleados.frmPrincipal.Instance(bd, ut, False)
            frm.Show()
        End If

    End Sub
    Private Sub cmdSecciones_Click(sender As Object, e As EventArgs) Handles cmdSecciones.Click

        If permisosAcceso(CType(sender, Button).Text) = True Then

            Dim frm As Secciones.frmPrincipal = Secciones.frmPrincipal.Instance(bd, ut)
            frm.Show()
        End If

    End Sub

#Region "Permisos"

    ''' <summary>
    ''' The permission code is the caption of the clicked button, so renaming a button changes which
    ''' restriction it matches. A restriction is built from the module name, this form's Name and
    ''' that caption. It denies access only when the restriction list contains it. On denial, a
    ''' modal notice is shown and disposed before False is returned.
    ''' </summary>
    Private Function permisosAcceso(ByVal iCod_Permiso As String) As Boolean
        permisosAcceso = True

        ' With no employee object or no restriction list, the default True is kept.
        If empAcceso Is Nothing = False Then
            If empAcceso.ListaRestricciones Is Nothing = False Then

                Dim prm As New PermisosEmpleado.Permisos("Mantenimiento", Me.Name, iCod_Permiso)

                If empAcceso.ListaRestricciones.Contains(prm) = True Then

                    Using frm As New Avisos.frmPermisoDenegado(False)
                        frm.ShowDialog()
                    End Using
                    permisosAcceso = False
                End If
            End If

        End If

    End Function

#End Region

    Private Sub cmdClientes_Click(sender As Object, e As EventArgs) Handles cmdClientes.Click

        If permisosAcceso(CType(sender, Button).Text) = True Then
            ' Same connection-string test as cmdProductos. It chooses between two different client
            ' forms with identical arguments.
            If UCase(bd.conexion.ConnectionString).Contains("AGENCIATRANSPORTES") Then
                Dim frm As ClientesDR.frmClientes = ClientesDR.frmClientes.Instance(bd, ut, empAcceso, False, 0, "")
                frm.Show()
            Else
                Dim frm As Clientes.frmClientes = Clientes.frmClientes.Instance(bd, ut, empAcceso, False, 0, "")
                frm.Show()
            End If
        End If

    End Sub

    Private Sub cmdFPago_Click(sender As Object, e As EventArgs) Handles cmdFPago.Click

        If permisosAcceso(CType(sender, Button).Text) = True Then
            Dim frm As FormasPago.frmPrincipal = FormasPago.frmPrincipal.Instance(bd, ut)
            frm.Show()
        End If

    End Sub

    Private Sub cmdCambioPrecios_Click(sender As Object, e As EventArgs) Handles cmdCambioPrecios.Click

        ' The licence check comes before the permission check. With a Crédito licence, the
        ' expired-module notice opens non-modally, and neither the permission dialog nor the tool
        ' is shown.
        If ut.ObtenerTipoLic = TiposLicencia.Crédito Then
            Dim frm As New Avisos.frmModCaducado
            frm.Show()
        Else

            If permisosAcceso(CType(sender, Button).Text) = True Then
                Dim frm As CambioPrecios.frmCambioPrecios = CambioPrecios.frmCambioPrecios.Instance(bd, ut)
                frm.Show()
            End If
        End If
    End Sub

    Private Sub cmdTarifas_Click(sender As Object, e As EventArgs) Handles cmdTarifas.Click

        If ut.ObtenerTipoLic = TiposLicencia.Crédito Then
            Dim frm As New Avisos.frmModCaducado
            frm.Show()
        Else

            If permisosAcceso(CType(sender, Button).Text) = True Then
                Dim frm As Tarifas.frmPrincipal = Tarifas.frmPrincipal.Instance(bd, ut, empAcceso)
                frm.Show()
            End If
        End If

    End Sub

    Private Sub cmdBancos_Click(sender As Object, e As EventArgs) Handles cmdBancos.Click

        If permisosAcceso(CType(sender, Button).Text) = True Then
            Dim frm As Bancos.frmPrincipal = Bancos.frmPrincipal.Instance(bd, ut)
            frm.Show()
        End If

    End Sub

    Private Sub cmdTipodeCliente_Click(sender As Object, e As EventArgs) Handles cmdTipodeCliente.Click

        If permisosAcceso(CType(sender, Button).Text) = True Then
            Dim frm As TipoCliente.frmPrincipal = TipoCliente.frmPrincipal.Instance(bd, ut)
            frm.Show()

        End If

    End Sub

    Private Sub cmdZonas_Click(sender As Object, e As EventArgs) Handles cmdZonas.Click

        If permisosAcceso(CType(sender, Button).Text) = True Then
            Dim frm As Zonas.frmPrincipal = Zonas.frmPrincipal.Instance(bd, ut)
            frm.Show()
        End If

    End Sub

    Private Sub cmdPaises_Click_1(sender As Object, e As EventArgs) Handles cmdPaises.Click

        If permisosAcceso(CType(sender, Button).Text) = True Then
            Dim frm As Paises.frmPrincipal = Paises.frmPrincipal.Instance(bd, ut)
            frm.Show()
        End If

    End Sub

    Private Sub cmdSubSecciones_Click(sender As Object, e As EventArgs) Handles cmdSubSecciones.Click

        If permisosAcceso(CType(sender, Button).Text) = True Then
            Dim frm As SubSecciones.frmPrincipal = SubSecciones.frmPrincipal.Instance(bd, ut)
            frm.Show()
        End If

    End Sub

    Private Sub cmdAgenciaTransportes_Click(sender As Object, e As EventArgs) Handles cmdAgenciaTransportes.Click

        If permisosAcceso(CType(sender, Button).Text) = True Then
            Dim frm As AgenciaTransportes.frmPrincipal = AgenciaTransportes.frmPrincipal.Instance(bd, ut, empAcceso, False)
            frm.Show()

        End If

    End Sub

    ''' <summary>
    ''' These two buttons are only reachable on the product-type panel, which cmdProductos shows
    ''' after its permission check. The two calls differ only in the last argument.
    ''' </summary>
    Private Sub cmdProductoGenerico_Click(sender As Object, e As EventArgs) Handles cmdProductoGenerico.Click
        Dim frm As Productos.frmPrincipal = Productos.frmPrincipal.Instance(bd, ut, empAcceso, True, False)
        frm.Show()
    End Sub
    Private Sub cmdProductoElaborado_Click(sender As Object, e As EventArgs) Handles cmdProductoElaborado.Click
        Dim frm As Productos.frmPrincipal = Productos.frmPrincipal.Instance(bd, ut, empAcceso, True, True)
        frm.Show()
    End Sub

    Private Sub cmdRecargoEquiv_Click(sender As Object, e As EventArgs) Handles cmdRecargoEquiv.Click
        Dim frm As ProductosRecargoEquiv.frmPrincipal = ProductosRecargoEquiv.frmPrincipal.Instance(bd, ut)
        frm.Show()
    End Sub

#Region "Instance"

    'TIPADO FUERTE
    Private Shared f_Instance As frmPrincipal

    ''' <summary>
    ''' Returns the single open menu, creating it on first use. When one already exists, it is
    ''' brought to the front and the arguments are ignored, so the form keeps its original
    ''' connection and permissions.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1, ByVal _empAcceso As PermisosEmpleado.PermisosEmpleado) As frmPrincipal
        Get
            If f_Instance Is Nothing Then
                f_Instance = New frmPrincipal(_bd, _ut, _empAcceso)
            Else
                f_Instance.Activate()
            End If

            Return f_Instance
        End Get
    End Property

#End Region


    ''' <summary>
    ''' Needs bd already set. For a connection string such as "Data Source=.\SQLEXPRESS;Initial
    ''' Catalog=Ventas", the file-name default is SQLEXPRESS. Because "initial catalog" is present,
    ''' Database replaces it, and the result is VENTAS.
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim nombBD_sinExt As String = ""
        ' The first part of the data source's file name before any dot is the default name, so
        ' "Ralleno.mdf" gives RALLENO and "a.b.mdf" gives A.
        nombBD_sinExt = Split(Path.GetFileName(bd.conexion.DataSource), ".")(0)

        ' Case-insensitive substring tests. Any occurrence of "database" in the connection string,
        ' even inside a server name, switches to the Database property.
        If LCase(bd.conexion.ConnectionString).Contains("initial catalog") Or LCase(bd.conexion.ConnectionString).Contains("database") Then
            nombBD_sinExt = bd.conexion.Database
        End If

        Return UCase(nombBD_sinExt)

    End Function
End Class
