' Shows and saves the confidentiality contract text and its print flag, both kept in the
' ImprimirContrato table. The form is opened through the shared Instance property, so only one
' copy exists at a time. The constructor stores the connection and paths, builds and colours the
' controls, scales the form and translates it when the language is not "ES". Load then creates the
' database helper and fills the screen. The Carga flag is False while the code fills controls, so
' only user edits reveal the accept/cancel panel; accepting writes both values and reloads,
' cancelling only reloads.
Imports Utilidades
Imports LocucionVoz
Public Class frm_ContratoConfi

#Region "VARIABLES"
    ''' <summary>
    ''' Connection received from the caller. The database name, colouring, translation and the
    ''' ConexionBD helper all read it, so it must be set before any of them runs.
    ''' </summary>
    Dim oConn As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Jet connection to Informes.mdb in the startup folder, created by AbroConexionInformes.
    ''' </summary>
    Dim oConnInfo As System.Data.OleDb.OleDbConnection
    Dim ScreenResizer As Redimensionar
    Dim Colorees As Colorear
    Dim VariablesIniciales As New VariablesIniciales
    Dim UnidadDisco As String
    Dim Procedencia As String
    ''' <summary>
    ''' Last known form width and height. The resize handlers use this pair and Formulario_Alto as
    ''' the baseline for scaling.
    ''' </summary>
    Dim Formulario_Largo As Double
    Dim Formulario_Alto As Double
    Dim Idioma As String
    Dim Path_Global As String
    Dim BD_NombreEmpresa As String

    Dim Integ As Idiomas
    ''' <summary>
    ''' The single open form, handed out by Instance and cleared in FormClosing.
    ''' </summary>
    Private Shared MyInstance As frm_ContratoConfi
    Dim DatabaseHelper As ConexionBD
    ''' <summary>
    ''' False while code fills controls, so TextChanged and CheckedChanged do not show the
    ''' accept/cancel panel for programmatic changes.
    ''' </summary>
    Dim Carga As Boolean

    ''' <summary>
    ''' Default paragraphs that CargarContratoConfidencialidad joins with the company name and
    ''' address when no contract text is stored.
    ''' </summary>
    Public Const sPROTECCION_DATOS_PARRAFO_1 As String = "      En cumplimiento de la Ley 15/1999 de Protección de datos Personales se le informa que los datos que con fines promocionales, comerciales y publicitarios se recaban a través de este formulario serán incorporados al fichero de Clientes de la mercantil "
    Public Const sPROTECCION_DATOS_PARRAFO_2 As String = " como destinataria y responsable del fichero, se obliga a adoptar los medios y medidas de seguridad oportunos para la  salvaguarda de los datos aquí recabados. Los derechos de acceso, cancelación, rectificación y oposición que le asisten podrán ejercitarse en: "
    Public Const sPROTECCION_DATOS_PARRAFO_3 As String = "      *La cumplimentación de este formulario permite beneficiarse de las promociones y ofertas comerciales que se realicen, y supone su consentimiento para la comunicación de éstas tanto por medios tradicionales como  electrónicos."
    Public Const sPROTECCION_DATOS_PARRAFO_4 As String = "Firma del Cliente"
#End Region

    ''' <summary>
    ''' Order matters here: oConn is assigned before obtenerNombreBD and lanzarPrincipal read it.
    ''' Translation runs after lanzarPrincipal because it needs the controls that
    ''' InitializeComponent creates.
    ''' </summary>
    Public Sub New(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String,
                   ByVal tamaño As Redimensionar, ByVal idiomaTrad As String)
        UnidadDisco = disco
        Procedencia = proc
        Path_Global = UnidadDisco & Procedencia
        ScreenResizer = tamaño
        Idioma = idiomaTrad
        oConn = conexion
        AbroConexionInformes()
        BD_NombreEmpresa = obtenerNombreBD()
        lanzarPrincipal()
        If idiomaTrad <> "ES" Then
            Integ = New Idiomas
            Integ.TraducirFormulario(oConn, Me)
        End If
    End Sub

#Region "PROPIEDADES"
    ''' <summary>
    ''' Returns the existing form and activates it, ignoring the new arguments; a new form is built
    ''' only when none is open.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String,
                                             ByVal tamaño As Redimensionar, ByVal idiomaTrad As String) As frm_ContratoConfi
        Get
            If MyInstance Is Nothing Then
                MyInstance = New frm_ContratoConfi(conexion, disco, proc, tamaño, idiomaTrad)

            Else
                MyInstance.Activate()
            End If
            Return MyInstance
        End Get
    End Property
#End Region

#Region "PARA TODOS LOS FORMULARIOS"

    Public Sub AbroConexionInformes()
        Dim StrSQL_Info As String
        StrSQL_Info = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Informes\Informes.mdb"
        oConnInfo = New System.Data.OleDb.OleDbConnection(StrSQL_Info)
    End Sub

    ''' <summary>
    ''' Lets the user pick an .mdb file and opens it. oConn is replaced only if Open succeeds; a
    ''' failed connection is disposed and the error shown, and cancelling the dialog leaves oConn
    ''' unchanged.
    ''' </summary>
    Private Sub AbroConexionDB_Local()

        Dim ofd As New System.Windows.Forms.OpenFileDialog
        ofd.Title = "Abrir archivo BD"
        ofd.InitialDirectory = Application.StartupPath
        ofd.Filter = "Archivos BD(*.mdb)|*.mdb"
        ofd.FilterIndex = 1
        ofd.RestoreDirectory = True

        If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                ' ruta y nombre de archivo de la BD
                Dim fnombre As String = ofd.FileName
                If fnombre.Length > 0 Then
                    ' crear la conexión a la BD
                    Dim StrSQL As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & fnombre
                    Dim nuevaConexion As New System.Data.OleDb.OleDbConnection(StrSQL)
                    Try
                        nuevaConexion.Open()
                        oConn = nuevaConexion
                    Catch ex As Exception
                        nuevaConexion.Dispose()
                        MessageBox.Show("Ocurrió error: " & ex.Message)
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show("Ocurrió error: " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' InitializeComponent runs with Carga False so designer-set text and check states do not
    ''' trigger ModoCambios. After colouring and scaling, the real form size is stored as the
    ''' baseline for the resize handlers.
    ''' </summary>
    Public Sub lanzarPrincipal()
        Carga = False
        Me.InitializeComponent()
        Carga = True

        ' The colour settings are keyed by the assembly name, a dash and the form's type name.
        Colorees = New Colorear(oConn, UnidadDisco, Procedencia, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "-" & Me.GetType.ToString)
        Colorees.ColorearFormulario(Me)
        ScreenResizer.ObtenerDimensiones(Formulario_Largo, Formulario_Alto)
        ScreenResizer.CambiarTamaño(Me, Me.Width, Me.Height, Formulario_Largo, Formulario_Alto, False)
        Formulario_Largo = Me.Width
        Formulario_Alto = Me.Height

    End Sub

    ''' <summary>
    ''' Takes the data source file name up to its first dot; for example "C:\Datos\HostelPyme.mdb"
    ''' gives "HostelPyme". When the connection string mentions neither .mdb nor .accdb, the
    ''' connection's Database is used instead. The result is upper-cased so the "HOSTELPYME" checks
    ''' elsewhere match.
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim db As String = ""
        db = Split(System.IO.Path.GetFileName(oConn.DataSource), ".")(0)

        If Not (LCase(oConn.ConnectionString).Contains(".accdb") Or LCase(oConn.ConnectionString).Contains(".mdb")) Then
            db = oConn.Database
        End If
        Return UCase(db)
    End Function

    ''' <summary>
    ''' Records the size before the user starts dragging.
    ''' </summary>
    Private Sub frm_ContratoConfi_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin

        Formulario_Largo = Me.Width
        Formulario_Alto = Me.Height
    End Sub

    ''' <summary>
    ''' Puts the form back to its pre-drag size and hands both sizes to CambiarTamaño. For example,
    ''' a drag from 800x600 to 1000x750 calls it with 800, 600, 1000, 750, and the resulting size
    ''' becomes the new baseline.
    ''' </summary>
    Private Sub frm_ContratoConfi_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim AltoViejo As Double
        Dim AnchoViejo As Double
        AnchoViejo = Me.Width
        AltoViejo = Me.Height

        Me.Width = Formulario_Largo
        Me.Height = Formulario_Alto
        ScreenResizer.CambiarTamaño(Me, Formulario_Largo, Formulario_Alto, AnchoViejo, AltoViejo, False)
        Formulario_Largo = Me.Width
        Formulario_Alto = Me.Height

    End Sub

    ''' <summary>
    ''' Set while the form is maximised, so the next resize in Normal state is recognised as the
    ''' restore.
    ''' </summary>
    Private _estabaMaximizada As Boolean

    Private Sub frm_ContratoConfi_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Only maximising and the first restore after it are handled here; ordinary drags go
        ' through ResizeEnd.
        If Me.WindowState = FormWindowState.Maximized Or (Me.WindowState = FormWindowState.Normal And _estabaMaximizada) Then
            ' Becomes True on maximise and False on restore, so each restore is processed once.
            _estabaMaximizada = (Me.WindowState = FormWindowState.Maximized)
            Dim AltoViejo As Double
            Dim AnchoViejo As Double
            AnchoViejo = Me.Width
            AltoViejo = Me.Height

            Me.Width = Formulario_Largo
            Me.Height = Formulario_Alto
            ' The last argument is True only on this maximise and restore path.
            ScreenResizer.CambiarTamaño(Me, Formulario_Largo, Formulario_Alto, AnchoViejo, AltoViejo, True)
            Formulario_Largo = Me.Width
            Formulario_Alto = Me.Height
        End If

    End Sub

    Private Sub fr_Zoom1_Click(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        ScreenResizer.ReducirResolucion(Me)
    End Sub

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

    Private Sub Bandera_MouseMove(sender As Object, e As MouseEventArgs) Handles Bandera.MouseMove
        lblInfo_bandera.Visible = True
    End Sub

    Private Sub Bandera_MouseLeave(sender As Object, e As EventArgs) Handles Bandera.MouseLeave
        lblInfo_bandera.Visible = False
    End Sub

    Private Sub fr_Zoom2_Click(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        Colorees.AumentarIndicecol()
        Colorees.ColorearFormulario(Me)
    End Sub

    Private Sub fr_Zoom3_Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click
    End Sub

    ''' <summary>
    ''' Disables itself so it acts only once, then makes Frame4 end 2 pixels above lbIdiomas.
    ''' </summary>
    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        tmrIdiomas.Enabled = False
        Frame4.Height = lbIdiomas.Top - 2
    End Sub

#End Region

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Private Sub Form_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Moves focus to the print checkbox on every activation; the returned success flag is not
        ' used.
        Dim tieneFoco As Boolean = chImprimir.Focus()
    End Sub

    Private Sub frm_ContratoConfi_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the shared reference makes the next Instance call build a fresh form.
        MyInstance = Nothing
    End Sub

    Private Sub frm_ContratoConfi_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The helper exists only from Load onward, so CargarContratoConfidencialidad cannot run
        ' from the constructor.
        DatabaseHelper = New ConexionBD(oConn)
        PantallaInicial()
    End Sub

    Public Sub PantallaInicial()
        CargarContratoConfidencialidad()
        ' Contains is used here, so any database name that includes HOSTELPYME shows Frame4.
        If BD_NombreEmpresa.Contains("HOSTELPYME") Then
            Frame4.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Reads only the first row. With no row, the text stays empty and the checkbox keeps its
    ''' current state.
    ''' </summary>
    Public Sub CargarContratoConfidencialidad()
        Carga = False
        Dim rs As System.Data.DataTableReader
        Dim i As Integer
        Dim consulta As String
        txtContrato.Text = ""
        consulta = "SELECT imprimirContra,Contrato_Confidencialidad,empresa,direccion FROM ImprimirContrato"
        rs = DatabaseHelper.ConsultaBD_DataTableReader(consulta)
        If rs.Read Then
            chImprimir.Checked = rs.Item("imprimircontra")
            ' Or evaluates both sides; DBNull's ToString gives an empty string, so both null and
            ' empty text lead to the default contract.
            If IsDBNull(rs.Item("Contrato_Confidencialidad")) Or rs.Item("Contrato_Confidencialidad").ToString.Length = 0 Then
                txtContrato.Text = txtContrato.Text & vbCrLf
                txtContrato.Text = txtContrato.Text & vbCrLf
                ' Builds the default text: two blank lines, paragraph 1 plus the company,
                ' paragraph 2 plus the company, ":" and DirCampEmpre, then the address and
                ' paragraph 3, separated by blank lines.
                txtContrato.Text = txtContrato.Text & sPROTECCION_DATOS_PARRAFO_1 & rs.Item("empresa")
                txtContrato.SelectionStart = Len(txtContrato.Text)
                txtContrato.Text = txtContrato.Text & vbCrLf
                txtContrato.SelectionStart = Len(txtContrato.Text)
                txtContrato.Text = txtContrato.Text & vbCrLf
                txtContrato.Text = txtContrato.Text & sPROTECCION_DATOS_PARRAFO_2 & rs.Item("empresa") & ":" & DirCampEmpre
                txtContrato.SelectionStart = Len(txtContrato.Text)
                txtContrato.Text = txtContrato.Text & vbCrLf
                txtContrato.Text = txtContrato.Text & rs.Item("direccion")
                txtContrato.SelectionStart = Len(txtContrato.Text)
                txtContrato.Text = txtContrato.Text & vbCrLf
                txtContrato.SelectionStart = Len(txtContrato.Text)
                txtContrato.Text = txtContrato.Text & vbCrLf
                txtContrato.Text = txtContrato.Text & sPROTECCION_DATOS_PARRAFO_3
                txtContrato.Text = txtContrato.Text & vbCrLf
                txtContrato.Text = txtContrato.Text & vbCrLf
                lblInfo.Visible = False
            Else
                txtContrato.Text = IIf(IsDBNull(rs.Item("Contrato_Confidencialidad")) = True, "", rs.Item("Contrato_Confidencialidad"))
                lblInfo.Visible = False
            End If
        End If
        rs.Close()

        'Fecha.
        lblPiecontrato.Text = ""
        ' The loop runs from 0 to the length inclusive, so the 10-character "yyyy-MM-dd" date
        ' gives a rule of 11 dashes above it.
        For i = 0 To Format(Date.Now, "yyyy-MM-dd").Length
            lblPiecontrato.Text = lblPiecontrato.Text & "-"
        Next
        lblPiecontrato.Text = lblPiecontrato.Text & vbCrLf
        lblPiecontrato.Text = lblPiecontrato.Text & Format(Date.Now, "yyyy-MM-dd")
        lblPiecontrato.Text = lblPiecontrato.Text & vbCrLf
        ' The footer ends with the signature caption and five line breaks, which leave space for
        ' signing.
        lblPiecontrato.Text = lblPiecontrato.Text & sPROTECCION_DATOS_PARRAFO_4
        lblPiecontrato.Text = lblPiecontrato.Text & vbCrLf
        lblPiecontrato.Text = lblPiecontrato.Text & vbCrLf
        lblPiecontrato.Text = lblPiecontrato.Text & vbCrLf
        lblPiecontrato.Text = lblPiecontrato.Text & vbCrLf
        lblPiecontrato.Text = lblPiecontrato.Text & vbCrLf
        ' Normal change tracking resumes only after both the text and the footer are filled.
        Carga = True
    End Sub
    ''' <summary>
    ''' The first argument is set only for an exact "HOSTELPYME" name. The page path is the title
    ''' lower-cased with colons removed, so a title of "Contrato:" gives ayudas_htm/contrato.htm.
    ''' </summary>
    Private Sub cmdAyuda_Click(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        Dim Archivo As String = ""
        If BD_NombreEmpresa = "HOSTELPYME" Then
            Archivo = "AyudaHostelPyme.htm"
        End If
        ScreenResizer.AbrirAyuda(Archivo, Application.StartupPath & "/ayudas_htm/" & LCase(Replace(lblTitulo.Text, ":", "")) & ".htm")
    End Sub
    Private Sub Bandera_Click(sender As Object, e As EventArgs) Handles Bandera.Click
        Dim fr As ConfRegional.frm_Principal
        ' Opens the regional settings form through its own Instance, with the same connection,
        ' paths, resizer and language.
        fr = ConfRegional.frm_Principal.Instance(Me.oConn, UnidadDisco, Procedencia, Me.ScreenResizer, Me.Idioma)
        fr.Show()
    End Sub
    Private Sub txtContrato_GotFocus(sender As Object, e As EventArgs) Handles txtContrato.GotFocus
        ' sender is late-bound, so this works for any control that has BackColor.
        sender.BackColor = Colorees.ObtenerColor_Foco
    End Sub
    Private Sub txtContrato_LostFocus(sender As Object, e As EventArgs) Handles txtContrato.LostFocus
        sender.BackColor = Colorees.ObtenercolorTextBox
    End Sub
    Private Sub txtContrato_TextChanged(sender As Object, e As EventArgs) Handles txtContrato.TextChanged
        If Carga Then
            ModoCambios()
        End If
    End Sub
    ''' <summary>
    ''' Places the accept/cancel panel at top 14, 10 pixels right of the help button, and shows it.
    ''' </summary>
    Public Sub ModoCambios()
        fm_boton.Top = 14
        fm_boton.Left = cmd_Ayuda.Left + cmd_Ayuda.Width + 10
        fm_boton.Visible = True
    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Cancelar()
    End Sub

    ''' <summary>
    ''' Discards unsaved edits by reloading from the database. Carga is False during the reload, so
    ''' the panel stays hidden.
    ''' </summary>
    Private Sub Cancelar()
        fm_boton.Visible = False
        CargarContratoConfidencialidad()
    End Sub
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim sql As String
        ' Embedded double quotes are doubled so the text stays inside the literal; for example, He
        ' said "hi" becomes He said ""hi"". There is no WHERE clause, so the value is written to
        ' every row of the table.
        sql = "UPDATE Imprimircontrato SET Contrato_Confidencialidad = """ & Replace(txtContrato.Text, """", """""") & """"
        DatabaseHelper.Update_BD_Local("ImprimirContrato", sql, "", False, "", False, "", "", "", 0)
        ' The Boolean is joined as its string form, "True" or "False", inside quotes.
        sql = "UPDATE Imprimircontrato SET ImprimirContra = """ & chImprimir.Checked & """"
        DatabaseHelper.Update_BD_Local("ImprimirContrato", sql, "", False, "", False, "", "", "", 0)
        ' Hides the panel and reloads, so the screen shows what was just saved.
        Cancelar()
    End Sub
    ''' <summary>
    ''' Like text edits, a checkbox change reveals the panel only when the user makes it.
    ''' </summary>
    Private Sub chImprimir_CheckedChanged(sender As Object, e As EventArgs) Handles chImprimir.CheckedChanged
        If Carga Then
            ModoCambios()
        End If
    End Sub

End Class
