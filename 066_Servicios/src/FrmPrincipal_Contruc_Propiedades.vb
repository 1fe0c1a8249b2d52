' A Windows form for maintaining service records. The constructor opens the shared database
' connection, builds the utility helper, publishes both through _bd and _ut, loads the form,
' scales it to the screen and colours it. The Load event then reads the store setting, fills the
' services grid and the section and sub-section lists, stacks the panels, and loads employee
' permissions, which it shares through objPermisos and bRestriccionModificar. ComprobarPermiso
' depends on those permissions, and it allows every action while permisos is Nothing.
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Code of the record being edited. LimpiarCampos and cmdSalir reset it to 0.
    ''' </summary>
    Dim codigo As Long = 0
    ''' <summary>
    ''' Bound to the same DataTable as gridServicios in CargarServicios, so both work over the same
    ''' rows.
    ''' </summary>
    Dim bsServicios As New BindingSource

#Region "Variables"
    Private privilegios As Boolean = False
    Private conexion_comun As ConexionBD.ConexionBD
    Private tienda As Integer = 0
    Private permisoModificar As Boolean = False
    Private permisos As PermisosEmpleado.PermisosEmpleado
    Private InsertarDesdeFacturacion As Boolean = False
    Private AccionesBD As Utilidades.Utilidades1
    Dim Documentos As String = ""
    Dim Colorear As Utilidades.Colorear
    ''' <summary>
    ''' Shared across forms. FormClosing clears it together with _instance.
    ''' </summary>
    Private Shared instancia As frmPrincipal
#End Region

#Region "Controles"
#End Region

    Public Sub New()
        InsertarDesdeFacturacion = False
        ' Opened first because AccionesBD, Colorear and every query in Load use this connection.
        conexion_comun = ConexionBD.ConexionBD.AbrirConexion()
        AccionesBD = New Utilidades.Utilidades1(conexion_comun.conexion, "", "", "", Application.StartupPath)
        _bd = conexion_comun : _ut = AccionesBD

        CargarFormulario()

        Dim ajuste As New Redimensionar.Redimensionar()
        ' Scales the form from its current width and height to the primary screen's working area.
        ajuste.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)

        Colorear = New Utilidades.Colorear(conexion_comun.conexion, AccionesBD.disco_num, AccionesBD.proc, Me.Name)
        Colorear.ColorearFormulario(Me)

        If UCase(conexion_comun.conexion.ConnectionString).Contains("") Then Documentos = ""
    End Sub

    Private Sub frmPrincipal_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        instancia = Nothing
        _instance = Nothing
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSalir.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        codigo = 0
        Close()
    End Sub

    Private Sub frmPrincipal_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.BackColor = Colorear.ObtenerColor_Barras
        colorcarPaneles()
        LimpiarCampos()
        CargarConfiguracion()
        CargarServicios()
        CargarSecciones()
        ' Uses the value chosen in the section combo, so CargarSecciones must run first. If
        ' SelectedValue is Nothing, CInt turns it into 0.
        CargarSubSecciones(CInt(cbSeccion.SelectedValue))
        ' The sub-section combo and its label are hidden when the chosen section has no
        ' sub-sections.
        If cbSubSeccion.Items.Count < 1 Then
            cbSubSeccion.Visible = False
            Label33.Visible = False
        Else
            cbSubSeccion.Visible = True
            Label33.Visible = True
        End If
        CargarSeccionesBusca()
        cbSeccionBusca.SelectedIndex = 0
        ' Stacks the panels. With Panel1 40 high and Panel3 100 high, Panel3 sits at 45 and Panel2
        ' at 150.
        Panel3.Top = Panel1.Height + 5
        Panel2.Top = Panel3.Height + Panel1.Height + 10
        ObtenerPermisos()
        permisoModificar = permisos.ObtenerRestriccionModificar(conexion_comun, Me.Name, "")
        permisos.ObtenerListaRestricciones(conexion_comun)
        objPermisos = permisos : bRestriccionModificar = permisoModificar
    End Sub

    Private Sub ObtenerPermisos()
        ' Adds the store filter only when a client id is set. A store with idCliente 0 is ignored.
        Dim sql As String = "" & AccionesBD.disco_num & AccionesBD.proc & ""
        If conexion_comun.idCliente > 0 Then
            sql = sql & "" & CStr(conexion_comun.idCliente)
            If conexion_comun.tienda > 0 Then sql = sql & "" & CStr(conexion_comun.tienda)
        End If
        Dim lector As DataTableReader = conexion_comun.ConsultaBD_DataTableReader(sql)
        ' If no row comes back or the column is null, permissions are built from "0".
        If lector.Read() Then
            If Not IsDBNull(lector("")) Then
                permisos = New PermisosEmpleado.PermisosEmpleado(CStr(lector("")), "")
            Else
                permisos = New PermisosEmpleado.PermisosEmpleado(CStr(0), "")
            End If
        Else
            permisos = New PermisosEmpleado.PermisosEmpleado(CStr(0), "")
        End If
        lector.Close()
    End Sub

    ''' <summary>
    ''' Returns False and shows the denied dialog when the action is in the restriction list. The
    ''' dialog gets an administrator flag taken from the connection string. If there is no permisos
    ''' or no list, the result is True.
    ''' </summary>
    Private Function ComprobarPermiso(ByVal accion As String) As Boolean
        Dim permitido As Boolean = True
        If permisos IsNot Nothing Then
            If permisos.ListaRestricciones IsNot Nothing Then
                Dim permiso As New PermisosEmpleado.Permisos("", "", accion)
                If permisos.ListaRestricciones.Contains(permiso) Then
                    Dim esAdministrador As Boolean = False
                    If conexion_comun.conexion.ConnectionString.Contains("") Or conexion_comun.conexion.ConnectionString.Contains("") Then esAdministrador = True
                    Using aviso As New Avisos.frmPermisoDenegado(esAdministrador)
                        aviso.ShowDialog()
                    End Using
                    permitido = False
                End If
            End If
        End If
        Return permitido
    End Function

    Public Sub colorcarPaneles()
        frOkCancel.Top = cmdAyuda.Top
        frOkCancel.Left = 0
        frOkCancel.Width = ClientSize.Width
        cmdYoutube.Location = cmdAyuda.Location
        If Documentos = "" Then
            cmdAyuda.Visible = False
            cmdYoutube.Visible = True
        End If
        If Documentos = "" Then
            cmdAyuda.Visible = True
            cmdYoutube.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Takes tienda from the first row. It stays 0 when there is no row or the value is null.
    ''' </summary>
    Private Sub CargarConfiguracion()
        Dim sql As String = ""
        Dim lector As DataTableReader = conexion_comun.ConsultaBD_DataTableReader(sql)
        If lector.Read() Then
            If Not IsDBNull(lector("")) Then tienda = CInt(lector(""))
        End If
    End Sub

    Private Sub LimpiarCampos()
        txtCodigo.Text = ""
        txtDescripcion.Text = ""
        txtPrecio.Text = ""
        txtCoste.Text = ""
        txtImpuesto.Text = ""
        txtObservaciones.Text = ""
        txtBuscaNombre.Text = ""
        txtBuscaCodigo.Text = ""
        cbSeccionBusca.SelectedIndex = 0
        cbSubSeccion.SelectedValue = 0
        codigo = 0
        ' ARGB -1 is opaque white, which clears the chosen colour.
        picColorTPV.BackColor = Drawing.Color.FromArgb(-1)
        picImagenTPV.Image = Nothing
        picImagenTPV.Tag = ""
        chkActivo.Checked = True
    End Sub

    Private Sub CargarSubSecciones(ByVal idSeccion As Integer)
        ' The old source is dropped first, so the combo never shows rows from the previous
        ' section.
        cbSubSeccion.DataSource = Nothing
        Dim sql As String = "" & CStr(idSeccion)
        ' Same client and store filtering as ObtenerPermisos, with a different ending for each
        ' branch.
        If conexion_comun.idCliente > 0 Then
            sql = sql & "" & CStr(conexion_comun.idCliente)
            If conexion_comun.tienda > 0 Then sql = sql & "" & CStr(conexion_comun.tienda)
            sql &= ""
        Else
            sql &= ""
        End If
        Dim tabla As DataTable = conexion_comun.ConsultaBD_DataTable(sql)
        cbSubSeccion.DataSource = tabla
        cbSubSeccion.ValueMember = ""
        cbSubSeccion.DisplayMember = ""
    End Sub

    Private Sub CargarServicios()
        Dim sql As String = ""
        If conexion_comun.idCliente > 0 Then
            sql = sql & "" & CStr(conexion_comun.idCliente)
            If conexion_comun.tienda > 0 Then sql = sql & "" & CStr(conexion_comun.tienda)
        End If
        Dim tabla As DataTable = conexion_comun.ConsultaBD_DataTable(sql)
        ' The grid and bsServicios share one table, so changes seen through either one apply to
        ' both.
        gridServicios.DataSource = tabla
        bsServicios.DataSource = tabla
    End Sub

End Class
