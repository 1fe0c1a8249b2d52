' Runs a maintenance screen for genre records kept in an OLE DB table: it lists them in a grid,
' shows one in a text box, and lets the user add, rename or flag one as deleted. Both constructors
' gather the connection, disk/processor path and language, then call lanzarPrincipal to build,
' colour, scale and translate the form; Instance reuses one open copy. The shared DataSet DS and
' the row position indice pick the displayed row, veces holds its codigo (or the next free code),
' and Campo_codigo1 records the pending action that cmdAceptar_Click carries out. Every insert and
' update passes the migration flag and destination read by CargarDatosMigracion.
Imports System.Data.OleDb
Imports System.IO

Public Class frmPrincipal
    Dim CConexionBD As Utilidades.ConexionBD
    ''' <summary>
    ''' Starts True and is only ever set to True again, so the check in Campos_Changed passes every
    ''' time.
    ''' </summary>
    Dim bInsertando As Boolean = True
    ''' <summary>
    ''' Cleared while MostrarGenero fills the text box, so that the TextChanged it raises does not
    ''' open the edit buttons.
    ''' </summary>
    Dim bRefrescarDatos As Boolean = True
    ''' <summary>
    ''' Codigo of the genre on screen, or the next free code after CalcularCodigo; used as the key
    ''' for updates and deletes.
    ''' </summary>
    Dim veces As Long
    ''' <summary>
    ''' Pending action: "" when just browsing, "mantenimiento" after editing, "nuevo" after New,
    ''' "eliminar" after Delete.
    ''' </summary>
    Dim Campo_codigo1 As String
    Dim bEsMigracion As Boolean = False
    Dim cDestino As String = ""
    ''' <summary>
    ''' Position in DS.Tables("generos"), not the codigo; set by grid clicks and BuscarEnTabla,
    ''' reset to 0 after a delete.
    ''' </summary>
    Dim indice As Long = 0
    Dim DS As New DataSet
    Private g_conexion As Data.OleDb.OleDbConnection
    Private g_conexInformes As Data.OleDb.OleDbConnection
    Private oRed As Utilidades.Redimensionar
    Private CColores As Utilidades.Colorear
    Private CVariables As New Utilidades.VariablesIniciales
    Private g_disco As String
    Private g_proc As String
    Private anchuraForm As Double
    Private alturaForm As Double
    Private sIdiomaTrad As String
    Private gsRutaComun As String
    Private gCNombreBD As String
    Private CIdioma As Utilidades.Idiomas
    Private ColorBorde As Color
    Private ColorLetra As Color
    Private Shared _instance As frmPrincipal

    ''' <summary>
    ''' Used through Instance: takes an already open connection, resize helper and language from the
    ''' caller, unlike the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal conexion As Data.OleDb.OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String)
        MyBase.New
        g_conexion = conexion
        Me.CConexionBD = New Utilidades.ConexionBD(g_conexion)
        Me.g_disco = disco
        g_proc = proc
        Me.CColores = New Utilidades.Colorear(g_conexion, g_disco, g_proc, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & ">" & Me.GetType.ToString)
        oRed = tamaño
        sIdiomaTrad = idiomaTrad
        gsRutaComun = g_disco & g_proc
        AbroConexionInformes()
        gCNombreBD = obtenerNombreBD()
        lanzarPrincipal()
    End Sub

    Public Sub New()
        MyBase.New()

        ' Fills g_disco and g_proc from informes32.mdb before any helper that needs the common
        ' path is built.
        Call ObtenerDisco_Procesador(g_disco, g_proc)
        Me.CConexionBD = Utilidades.ConexionBD.AbrirConexion()
        g_conexion = CConexionBD._conexion
        oRed = New Utilidades.Redimensionar(g_conexion, g_disco, g_proc)
        Me.CColores = New Utilidades.Colorear(g_conexion, g_disco, g_proc, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & ">" & Me.GetType.ToString)
        gsRutaComun = g_disco & g_proc
        AbroConexionInformes()
        gCNombreBD = obtenerNombreBD()
        sIdiomaTrad = "ENG"
        Dim rsIdioma As DataTableReader
        ' Reads the language of the current user (gCodUsuario); with no row or a null value the
        ' default "ENG" stays, so no translation is done.
        rsIdioma = CConexionBD.ConsultaBD_DataTableReader("select idiomatrad from usuarios where codigo='" & gCodUsuario & "'")
        If rsIdioma.Read Then
            sIdiomaTrad = IIf(IsDBNull(rsIdioma!IdiomaTrad), "ENG", rsIdioma!IdiomaTrad)
        End If
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Reads only the first row of MigracionBD. Null or empty opcion means no migration; opcion
    ''' equal to con_nuevo or con_actualizar turns migration on with destino as target. Any other
    ''' value keeps the False/"" reset made at the top.
    ''' </summary>
    Public Sub CargarDatosMigracion()
        Dim rs As DataTableReader
        cDestino = ""
        bEsMigracion = False
        rs = CConexionBD.ConsultaBD_DataTableReader("select opcion,destino from MigracionBD")
        If rs.Read Then
            If IsDBNull(rs!opcion) Then
                bEsMigracion = False
                cDestino = ""
            Else
                If rs!opcion = "" Then
                    bEsMigracion = False
                    cDestino = ""
                End If
                If rs!opcion = con_nuevo Then
                    bEsMigracion = True
                    cDestino = rs!destino
                End If
                If rs!opcion = con_actualizar Then
                    bEsMigracion = True
                    cDestino = rs!destino
                End If
            End If
        End If
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Salir.Click
        ' Clearing the shared instance lets the next Instance call build a new form instead of
        ' activating a closed one.
        _instance = Nothing
        Me.Close()
    End Sub

    Private Sub frmPrincipal_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Rebuilds the helper over g_conexion, which cmdElegirBD_Click may have replaced.
        CConexionBD = New Utilidades.ConexionBD(g_conexion)
        PantallaInicial()
    End Sub

    ''' <summary>
    ''' Order matters: the migration settings must be loaded before any save, and the grid table
    ''' must exist before MostrarGenero reads it.
    ''' </summary>
    Public Sub PantallaInicial()
        CargarDatosMigracion()
        cargarGridGeneros()
        MostrarGenero()
    End Sub

    Private Sub cmdAyuda_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Ayuda.Click
        ' The manual name comes from the title with spaces removed and lowercased, e.g. "Generos
        ' Musicales" becomes manual\generosmusicales.pdf; nothing happens if the file is absent.
        If IO.File.Exists(Application.StartupPath & "\manual\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".pdf") Then
            Process.Start(Application.StartupPath & "\manual\" & LCase(Replace(lblTitulo.Text, " ", "")) & ".pdf")
        End If
    End Sub

    Private Sub cmdConfiguracionBD_Click(sender As System.Object, e As System.EventArgs) Handles Bandera.Click

    End Sub

    Private Sub borrar_campos()
        txtnombre.Text = ""
    End Sub

    ''' <summary>
    ''' DS.Reset drops every table before the refill, so DS only ever holds the freshly read,
    ''' name-sorted genres. Codigo stays in the table for MostrarGenero and BuscarEnTabla but its
    ''' column is hidden, leaving only nombre visible.
    ''' </summary>
    Public Sub cargarGridGeneros()
        Dim gridcmd As String
        Dim DAdapter As OleDbDataAdapter
        gridcmd = "SELECT Codigo, Nombre From generos order by nombre"
        DAdapter = New OleDbDataAdapter(gridcmd, g_conexion)
        DS.Reset()
        DAdapter.Fill(DS, "generos")
        grid_Generos.DataSource = DS.Tables("generos")
        For i As Integer = 0 To grid_Generos.Columns.Count - 1
            grid_Generos.Columns(i).Visible = False
            If LCase(grid_Generos.Columns(i).Name) = "nombre" Then
                grid_Generos.Columns(i).Visible = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the row at indice and copies its codigo into veces. With an empty table the fields
    ''' keep their old values, but Campo_codigo1 is still cleared back to browse mode.
    ''' </summary>
    Public Sub MostrarGenero()
        Dim dr As DataRow
        bRefrescarDatos = False
        If DS.Tables("generos").Rows.Count > 0 Then
            dr = DS.Tables("generos").Rows(indice)
            veces = dr("codigo")
            txtnombre.Text = IIf(IsDBNull(dr("nombre")), "", dr("nombre"))
            dr = Nothing
        End If
        bRefrescarDatos = True
        Campo_codigo1 = ""
    End Sub

    Private Sub txtnombre_GotFocus(sender As Object, e As System.EventArgs) Handles txtnombre.GotFocus
        sender.Backcolor = CColores.ObtenerColor_Foco
    End Sub

    Private Sub txtnombre_LostFocus(sender As Object, e As System.EventArgs) Handles txtnombre.LostFocus
        sender.Backcolor = CColores.ObtenercolorTextBox
    End Sub


    ''' <summary>
    ''' borrar_campos raises TextChanged, which calls ModoCambios again; since ModoCambios only
    ''' fills an empty Campo_codigo1, "nuevo" must be set last so it wins.
    ''' </summary>
    Private Sub cmdNuevo_Click(sender As System.Object, e As System.EventArgs) Handles cmdNuevo.Click
        bInsertando = True
        ModoCambios()
        lblMensajeEliminar.Visible = False
        borrar_campos()
        CalcularCodigo()
        txtnombre.Focus()
        Campo_codigo1 = "nuevo"
    End Sub

    Public Sub ModoCambios()
        ' Shows the Accept/Cancel frame over the navigation buttons, at the top and aligned with
        ' cmdPrimero.
        fm_boton.Top = 0
        fm_boton.Left = cmdPrimero.Left
        fm_boton.Visible = True
        lblMensajeEliminar.Visible = False
        If Campo_codigo1 = "" Then
            Campo_codigo1 = "mantenimiento"
        End If
    End Sub

    ''' <summary>
    ''' Hides the edit frame and redisplays the row at indice, which also resets Campo_codigo1 to
    ''' "".
    ''' </summary>
    Private Sub CancelarCambios()
        fm_boton.Visible = False
        MostrarGenero()
    End Sub

    ''' <summary>
    ''' Next code is the table maximum plus one: a maximum of 7 gives veces = 8; a null maximum
    ''' (empty table) or no row gives 1.
    ''' </summary>
    Private Sub CalcularCodigo()
        Dim rs As DataTableReader
        Dim sql As String
        sql = "select max(Codigo) as Maximo from generos"
        rs = CConexionBD.ConsultaBD_DataTableReader(sql)
        If rs.Read Then
            Dim R As Integer = IIf(IsDBNull(rs!maximo), 0, rs!maximo)
            If R > 0 Then
                veces = IIf(IsDBNull(Long.Parse(rs!maximo)), 1, Long.Parse(rs!maximo) + 1)
            Else
                veces = 1
            End If
        Else
            veces = 1
        End If
    End Sub

    Private Sub frmPrincipal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        _instance = Nothing
    End Sub

    ''' <summary>
    ''' Only arms the delete and shows the warning label; nothing is written until cmdAceptar_Click
    ''' sees "eliminar".
    ''' </summary>
    Private Sub cmdEliminar_Click(sender As System.Object, e As System.EventArgs) Handles cmdEliminar.Click
        ModoCambios()
        Campo_codigo1 = "eliminar"
        lblMensajeEliminar.Visible = True
    End Sub

    ''' <summary>
    ''' The search dialog returns "codigo|text" or "Esc" when cancelled; the reply must contain a
    ''' "|" for the second Split element to exist.
    ''' </summary>
    Private Sub cmdBuscar_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscar.Click

        Dim cadena2, cadena1, cadena3 As String
        Dim oBuscar As Buscar.Generos
        Dim bSalida As Boolean
        oBuscar = New Buscar.Generos
        cadena2 = oBuscar.Buscar(g_conexion)
        If cadena2 <> "Esc" Then
            cadena1 = Split(cadena2, "|")(0)
            cadena3 = Split(cadena2, "|")(1)
            bSalida = BuscarEnTabla(cadena1)
            MostrarGenero()
        End If

    End Sub

    ''' <summary>
    ''' Finds the position of the row whose codigo matches and stores it in indice. An empty code or
    ''' empty table leaves indice at 0; a code with no matching row makes the (0) index fail. The
    ''' return value is False on every path.
    ''' </summary>
    Function BuscarEnTabla(ByVal codigo As String) As Boolean
        Dim bRetorno As Boolean = False
        indice = 0
        If codigo = String.Empty Then
            Return False
        End If
        If DS.Tables("generos").Rows.Count = 0 Then
            Return False
        Else
            indice = DS.Tables("generos").Rows.IndexOf(DS.Tables("generos").Select("codigo=" & codigo)(0))
            Return bRetorno
        End If
    End Function

    ''' <summary>
    ''' A failed save (empty name) keeps the edit frame open so the user can correct it; a delete
    ''' always returns to browse mode.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        Select Case Campo_codigo1
            Case "nuevo"
                If guardar_datos() Then
                    CancelarCambios()
                End If
            Case "mantenimiento"
                If guardar_datos() Then
                    CancelarCambios()
                End If
            Case "eliminar"
                borrar_datos()
                CancelarCambios()
        End Select
    End Sub

    Private Sub borrar_datos()
        ' The row is flagged by setting datadeleted to -1 for codigo = veces rather than removed;
        ' indice goes back to 0 so the first row of the reloaded list is shown.
        Dim sUpdate As String = "set datadeleted=" & -1
        CConexionBD.Update_BD_Local("generos", sUpdate, cDestino, bEsMigracion, "codigo=" & veces, False, "", "", "", -1)
        indice = 0
        Call cargarGridGeneros()
        Call MostrarGenero()
    End Sub

    ''' <summary>
    ''' Builds a field list for Insert_BD_Local/Update_BD_Local with quotes doubled, e.g. new name
    ''' O'Brien with veces 8 gives " nombre='O''Brien',codigo=8, datadeleted=False". Renames send
    ''' only the nombre part, keyed by codigo = veces. Returns True only when the name check passed
    ''' and a write was attempted.
    ''' </summary>
    Public Function guardar_datos() As Boolean
        Dim sUpdate As String = ""
        Dim bGuardar As Boolean = False

        If DatosObligatorios() Then
            sUpdate = sUpdate & " nombre='" & Replace(txtnombre.Text, "'", "''") & "'"
            If Campo_codigo1 = "nuevo" Then
                sUpdate = sUpdate & ",codigo=" & veces & ","
                sUpdate = sUpdate + " datadeleted=False"
                CConexionBD.Insert_BD_Local("generos", sUpdate, cDestino, bEsMigracion, "")
            Else
                If Campo_codigo1 = "mantenimiento" Then
                    CConexionBD.Update_BD_Local("generos", sUpdate, cDestino, bEsMigracion, "codigo=" & veces, False, "", "", "", -1)
                End If
            End If
            ' indice is not changed here, so after the reload the row shown is the one at the old
            ' position in the re-sorted list.
            Call cargarGridGeneros()
            Call MostrarGenero()

            bGuardar = True
        End If
        Return bGuardar
    End Function

    Private Function DatosObligatorios() As Boolean
        ' A name made only of spaces counts as empty.
        If Trim(txtnombre.Text).Length > 0 Then
            DatosObligatorios = True
        Else
            MsgBox("No Puede haber un genero sin nombre", MsgBoxStyle.Information, "Datos Obligatorios")
            txtnombre.Focus()
            DatosObligatorios = False
        End If
    End Function

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        CancelarCambios()
    End Sub

    Private Sub grid_Generos_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Generos.CellClick
        If e.RowIndex > -1 Then
            indice = e.RowIndex
            MostrarGenero()
        End If
    End Sub

    ''' <summary>
    ''' Typing in the name box switches the form into edit mode, except while MostrarGenero is
    ''' filling it.
    ''' </summary>
    Private Sub Campos_Changed(sender As Object, e As System.EventArgs) Handles txtnombre.TextChanged
        If bInsertando Then
            If bRefrescarDatos Then
                ModoCambios()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same "codigo|text" reply as the search dialog; the grid is reloaded first so the restored
    ''' genre is in DS before BuscarEnTabla looks for it.
    ''' </summary>
    Private Sub cmdRecuperar_Click(sender As System.Object, e As System.EventArgs) Handles cmdRecuperar.Click
        Dim cadena2, cadena1, cadena3 As String
        Dim oRecuperar As Recuperar.Generos
        oRecuperar = New Recuperar.Generos
        cadena2 = oRecuperar.Recuperar(g_conexion)
        If cadena2 <> "Esc" Then
            cargarGridGeneros()
            cadena1 = Split(cadena2, "|")(0)
            cadena3 = Split(cadena2, "|")(1)
            BuscarEnTabla(cadena1)
            MostrarGenero()
        End If

    End Sub

    Private Sub ImagenTitulo_Click(sender As Object, e As EventArgs) Handles ImagenTitulo.Click
        lblDll.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName().Name
        lblDll.Visible = True
    End Sub

    ''' <summary>
    ''' Keeps one open form: the first call builds it with the given arguments, later calls ignore
    ''' them and only bring the existing form to the front.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String) As frmPrincipal
        Get
            If _instance Is Nothing Then
                _instance = New frmPrincipal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property

    ''' <summary>
    ''' Called at the end of both constructors, so controls only exist after this runs. The stored
    ''' design size is scaled to the current size, then anchuraForm/alturaForm are reset to the real
    ''' size so the resize handlers start from it.
    ''' </summary>
    Public Sub lanzarPrincipal()

        InitializeComponent()
        CColores.ColorearFormulario(Me)
        oRed.ObtenerDimensiones(Me.anchuraForm, Me.alturaForm)
        oRed.CambiarTamaño(Me, Me.Width, Me.Height, Me.anchuraForm, Me.alturaForm, True)
        Me.anchuraForm = Me.Width
        Me.alturaForm = Me.Height
        TraduccionControles()
        Me.ColorLetra = CColores.Obtenercolorletra
        Me.ColorBorde = Me.cmd_Salir.FlatAppearance.BorderColor
    End Sub

    Private Sub TraduccionControles()

        If sIdiomaTrad <> "ENG" Then
            CIdioma = New Utilidades.Idiomas
            CIdioma.TraducirFormulario(g_conexion, Me)
        End If

    End Sub

    Public Sub AbroConexionInformes()
        Dim server As String
        ' Builds the reports connection to informes32.mdb beside the executable without opening
        ' it.
        server = "PROVIDER=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\informes32.mdb"
        g_conexInformes = New OleDbConnection(server)
    End Sub

    ''' <summary>
    ''' Swaps g_conexion for a connection to the chosen .mdb file; helpers built earlier still hold
    ''' the old connection.
    ''' </summary>
    Private Sub cmdElegirBD_Click()
        Dim openDlg As OpenFileDialog = New OpenFileDialog()

        ' Establecemos el título para el cuadro de diálogo
        openDlg.Title = "Elegir BD"

        ' Establecemos el directorio inicial
        openDlg.InitialDirectory = "C:\"

        ' Definimos sólo archivos mdb como opción
        openDlg.Filter = "Ficheros VCTools | *.mdb"

        openDlg.FilterIndex = 2

        openDlg.RestoreDirectory = True

        ' Analizamos el resultado y, si es OK, abrimos la base de datos seleccionada
        If openDlg.ShowDialog() = DialogResult.OK Then

            Try

                Dim strconexion As String
                Dim strfichero As String

                strfichero = openDlg.FileName

                If strfichero.Length > 0 Then
                    strconexion = "PROVIDER=Microsoft.ACE.OLEDB.12.0;Data Source=" & strfichero
                    g_conexion = New OleDbConnection(strconexion)
                    Try
                        g_conexion.Open()
                    Catch ex As Exception

                    End Try
                End If
            Catch ex As Exception

                ' Reached only for errors outside the inner Try, such as reading the file name or
                ' building the connection.
                MessageBox.Show("Error: No se puede leer el archivo seleccionado guapo. Error original: " + ex.Message)

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Upper-cased file name up to its first dot, e.g. "C:\datos\Gestion.mdb" gives "GESTION" and
    ''' "a.b.mdb" gives "A".
    ''' </summary>
    Public Function obtenerNombreBD() As String

        Dim nombreBD As String = ""
        nombreBD = Split(Path.GetFileName(g_conexion.DataSource), ".")(0)
        Return UCase(nombreBD)
    End Function

    ''' <summary>
    ''' Remembers the size before a drag so ResizeEnd can scale from it.
    ''' </summary>
    Private Sub frmPrincipal_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        anchuraForm = Me.Width
        alturaForm = Me.Height
    End Sub

    ''' <summary>
    ''' Puts the form back to its pre-drag size and lets CambiarTamaño scale controls from that size
    ''' to the new one, e.g. from 800x600 to 1000x750; the final size then becomes the new base.
    ''' </summary>
    Private Sub frmPrincipal_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim altura As Double
        Dim anchura As Double


        anchura = Me.Width
        altura = Me.Height

        Me.Width = anchuraForm
        Me.Height = alturaForm

        oRed.CambiarTamaño(Me, anchuraForm, alturaForm, anchura, altura, True)

        anchuraForm = Me.Width
        alturaForm = Me.Height
    End Sub


    Private _estabaMaximizada As Boolean

    Private Sub frmPrincipal_SizeChanged(sender As Object, e As EventArgs) Handles Me.Resize
        Dim anchura As Double
        Dim altura As Double

        ' Only maximizing and restoring from it are handled here. Drag resizes go through ResizeBegin and ResizeEnd.
        If Me.WindowState = FormWindowState.Maximized Or (Me.WindowState = FormWindowState.Normal And _estabaMaximizada) Then
            ' Updated before scaling so that after a restore the next Normal-state event is no
            ' longer treated as leaving maximized.
            _estabaMaximizada = (Me.WindowState = FormWindowState.Maximized)
            anchura = Me.Width
            altura = Me.Height

            Me.Width = anchuraForm
            Me.Height = alturaForm

            oRed.CambiarTamaño(Me, anchuraForm, alturaForm, anchura, altura, True)

            anchuraForm = Me.Width
            alturaForm = Me.Height
        End If

    End Sub

    ''' <summary>
    ''' Clicking this zoom panel asks the resize helper to reduce the form's resolution.
    ''' </summary>
    Private Sub Panel8_Click(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        oRed.ReducirResolucion(Me)
    End Sub

#Region "ToolTipText"
    Private Sub fr_Zoom1_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom1.MouseMove
        LblInfo_Zoom1.Visible = True
    End Sub

    Private Sub fr_Zoom1_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom1.MouseLeave
        LblInfo_Zoom1.Visible = False
    End Sub

    Private Sub fr_Zoom2_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = True
    End Sub

    Private Sub fr_Zoom2_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom2.MouseLeave
        LblInfo_Zoom2.Visible = False
    End Sub

    Private Sub fr_Zoom3_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom3.MouseMove
        LblInfo_Zoom3.Visible = True
    End Sub

    Private Sub fr_Zoom3_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom3.MouseLeave
        LblInfo_Zoom3.Visible = False
    End Sub

    Private Sub fr_Zoom4_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom4.MouseMove
        LblInfo_Zoom4.Visible = True
    End Sub

    Private Sub fr_Zoom4_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom4.MouseLeave
        LblInfo_Zoom4.Visible = False
    End Sub

    Private Sub fr_Zoom4_Click(sender As Object, e As EventArgs) Handles fr_Zoom4.Click

    End Sub

    Private Sub Bandera_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub Bandera_MouseLeave(sender As Object, e As System.EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub

    ''' <summary>
    ''' Moves to the next colour index and repaints the whole form with it.
    ''' </summary>
    Private Sub Panel5_Click(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        CColores.AumentarIndicecol()
        CColores.ColorearFormulario(Me)
    End Sub

    Private Sub fr_Zoom3_Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click

    End Sub
#End Region

    ''' <summary>
    ''' One-shot: the timer disables itself, then shortens Frame4 to end just above lbIdiomas.
    ''' </summary>
    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        tmrIdiomas.Enabled = False
        Frame4.Height = lbIdiomas.Top - 1
    End Sub

    ''' <summary>
    ''' Reads the first row of memorias in informes32.mdb; both outputs stay "" when the table is
    ''' empty, and the Finally closes the connection even if the query fails.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        Dim datosBBDD As DataTableReader
        Dim rs As Utilidades.ConexionBD
        Dim _conex As OleDbConnection
        Dim server As String
        disco = ""
        procesador = ""
        server = "PROVIDER=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\informes32.mdb"
        _conex = New OleDbConnection(server)
        _conex.Open()
        Try
            rs = New Utilidades.ConexionBD(_conex)
            datosBBDD = rs.ConsultaBD_DataTableReader("select servidor,procesador from memorias")
            If datosBBDD.Read Then
                disco = datosBBDD!servidor
                procesador = datosBBDD!procesador
            End If
        Finally
            _conex.Close()
        End Try
    End Sub
End Class
