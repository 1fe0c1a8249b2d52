' Provides a Windows Forms editor for HTML email templates in three layouts, chosen by three
' buttons that tick matching radio buttons. The constructors store the connection and size data
' and then call lanzarPrincipal, which builds the controls, colours, resizes and translates them.
' The colouring and resizing helpers must exist before Load runs. In edit mode, modificarPlantilla
' fills the editors or image boxes from a PLANTILLA_HTML row and its part files on disk. The
' preview button writes the current layout to a temporary HTML file and opens it.
Imports LiveSwitch.TextControl
Imports Utilidades
Imports System.IO

Partial Public Class frmPlantillas

    Dim conexion As System.Data.OleDb.OleDbConnection

    ''' <summary>
    ''' Starts as the target size passed to the constructor; lanzarPrincipal overwrites it with the
    ''' form's real size after resizing.
    ''' </summary>
    Dim ancho As Double
    Dim alto As Double
    Dim colores As Colorear
    ''' <summary>
    ''' Passed unchanged to the Colorear and Redimensionar helpers, together with disco_2.
    ''' </summary>
    Dim disco_1 As String
    Dim disco_2 As String
    Dim discos As String
    Dim redimensionar As Redimensionar
    Dim idioma As String
    Dim idiomas2 As Idiomas

    ''' <summary>
    ''' Creates the form for a new template. modificar stays False, so Load and the load buttons
    ''' skip everything tied to an existing template.
    ''' </summary>
    Public Sub New(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal ancho As Double, ByVal alto As Double, ByVal _disco_num As String, ByVal _procesador As String)

        Me.ancho = ancho
        Me.alto = alto
        Me.disco_1 = _disco_num
        Me.disco_2 = _procesador
        Me.conexion = conexion
        coneccionBD = New ConexionBD(Me.conexion)
        Me.discos = disco_1 & disco_2
        ' Must be set before lanzarPrincipal, which calls CambiarTamaño on it.
        Me.redimensionar = New Utilidades.Redimensionar(Me.conexion, Me.disco_1, Me.disco_2)
        lanzarPrincipal()
        ' Attached after lanzarPrincipal, because InitializeComponent creates bt_aceptar.
        AddHandler bt_aceptar.Click, AddressOf bt_aceptar_Click

    End Sub

    ''' <summary>
    ''' True when the form edits an existing template named by nombre_plantilla; checked in Load and
    ''' in the load-confirmation handlers.
    ''' </summary>
    Dim modificar As Boolean
    ''' <summary>
    ''' Used both in the SQL lookup and as the base file name of the template's part files.
    ''' </summary>
    Dim nombre_plantilla As String

    ''' <summary>
    ''' Opens the form in edit mode. modificar and nombre_plantilla are set before lanzarPrincipal
    ''' so that Load, which runs later, sees them.
    ''' </summary>
    Public Sub New(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal ancho As Double, ByVal alto As Double, ByVal _disco_num As String, ByVal _procesador As String, ByVal _modificar As Boolean, ByVal _nombre_plantilla As String)

        Me.ancho = ancho
        Me.alto = alto
        Me.disco_1 = _disco_num
        Me.disco_2 = _procesador
        Me.conexion = conexion
        coneccionBD = New ConexionBD(Me.conexion)
        Me.discos = disco_1 & disco_2
        Me.redimensionar = New Utilidades.Redimensionar(Me.conexion, Me.disco_1, Me.disco_2)
        Me.modificar = _modificar
        Me.nombre_plantilla = _nombre_plantilla
        lanzarPrincipal()
        AddHandler bt_aceptar.Click, AddressOf bt_aceptar_Click

    End Sub

    ''' <summary>
    ''' Order matters here: controls must exist before they are coloured and resized, and the form
    ''' is resized before ancho and alto take its final size.
    ''' </summary>
    Public Sub lanzarPrincipal()

        InitializeComponent()
        ' The colour scheme is keyed by assembly name plus the full type name, for example
        ' "<assembly>.<namespace>.frmPlantillas", so each form can be coloured separately.
        colores = New Utilidades.Colorear(conexion, disco_1, disco_2, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        colores.ColorearFormulario(Me)
        redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)

        ancho = Me.Width
        alto = Me.Height
        CargarIdiomas()
    End Sub

    ''' <summary>
    ''' Subrutina que para la aplicación de idiomas
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CargarIdiomas()

        ' Translation runs unless idioma holds "0" or "1". And evaluates both comparisons, so both
        ' run even when the first one decides the result.
        If idioma <> "0" And idioma <> "1" Then
            idiomas2 = New Utilidades.Idiomas()
            idiomas2.TraducirFormulario(Me.conexion, Me)
        End If

    End Sub

    Private Sub frmPlantillas_ResizeBegin(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin

    End Sub

    Private Sub frmPlantillas_ResizeEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub frmPlantillas_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    ''' <summary>
    ''' Runs the translation once more and then disables itself, so each time the timer is enabled
    ''' it fires only once.
    ''' </summary>
    Private Sub tmrIdiomas_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrIdiomas.Tick
        CargarIdiomas()
        tmrIdiomas.Enabled = False
    End Sub

    Dim coneccionBD As ConexionBD
    Dim contador As Integer

    Private Sub frmPlantillas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Recreates the helper on the same connection that the constructor already used.
        coneccionBD = New ConexionBD(conexion)

        ' Puts the separator 80 pixels above its own bottom edge, measured from the primary
        ' screen's working area. With a 1040-pixel work area and a 20-pixel panel, Top becomes
        ' 940.
        SeparacionPanelInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - SeparacionPanelInferior.Size.Height - 80
        btnPlantilla1.BackColor = colores.ObtenerColor_Resalto
        btnPlantilla2.BackColor = colores.ObtenercolorFondoBoton
        btnPlantilla3.BackColor = colores.ObtenercolorFondoBoton
        ' Calling the button handler directly ticks rbPlantilla1. Its CheckedChanged then shows
        ' layout 1. If the button is already checked, no event is raised.
        btnPlantilla_Click(btnPlantilla1, EventArgs.Empty)
        If modificar Then
            ' In edit mode the load prompt is moved to a fixed spot and hidden. Label2 is placed
            ' so that, for Panel1 800 wide and Label2 200 wide, Left = 400 − 50 = 350.
            FrmCarga.Location = New System.Drawing.Point(291, 31)
            FrmCarga.Visible = False
            Label2.Left = (Panel1.Width / 2 - Label2.Width / 4)
        End If
        lblGuardado.BackColor = Color.Transparent
        picImagenUnica.BackColor = colores.ObtenercolorFondoBoton

    End Sub

    ''' <summary>
    ''' Looks up the template by name, doubling single quotes so that a name like O'Neil becomes
    ''' 'O''Neil'. Only the first row is read. Nothing but the name box is filled unless the
    ''' template's .html file exists. PLANTILLA_DE picks the layout; any other value loads nothing
    ''' further.
    ''' </summary>
    Private Sub modificarPlantilla()
        Dim nombre As String = "SELECT * FROM PLANTILLA_HTML WHERE NOMBRE='" & Replace(Me.nombre_plantilla, "'", "''") & "'"
        Dim r As System.Data.DataTableReader = coneccionBD.ConsultaBD_DataTableReader(nombre)


        If r.Read Then
            txtNomPlantilla.Text = nombre_plantilla
            If File.Exists(Application.StartupPath & RutasTrabajo.rutaCorreosPlantillas & Me.nombre_plantilla & ".html") Then
                ' Setting Checked raises CheckedChanged, which shows the matching frame; VB turns
                ' 1 into True.
                If r("PLANTILLA_DE") = 1 Then
                    rbPlantilla1.Checked = 1
                    btnPlantilla1.BackColor = colores.ObtenerColor_Resalto
                    btnPlantilla2.BackColor = colores.ObtenercolorFondoBoton
                    btnPlantilla3.BackColor = colores.ObtenercolorFondoBoton

                    ' Only the .html file was checked, so ReadAllText throws if the title, body or
                    ' footer file is missing.
                    Dim code_cabeceraP1 As String = System.IO.File.ReadAllText(Application.StartupPath & RutasTrabajo.rutaCorreosPlantillas & Me.nombre_plantilla & RutasTrabajo.ext_Titulo)
                    Dim code_cuerpoP1 As String = System.IO.File.ReadAllText(Application.StartupPath & RutasTrabajo.rutaCorreosPlantillas & Me.nombre_plantilla & RutasTrabajo.ext_Cuerpo)
                    Dim code_pieP1 As String = System.IO.File.ReadAllText(Application.StartupPath & RutasTrabajo.rutaCorreosPlantillas & Me.nombre_plantilla & RutasTrabajo.ext_Pie)

                    EditorTituloP1.BodyHtml = String.Empty
                    editorCuerpoP1.BodyHtml = String.Empty
                    EditorPieP1.BodyHtml = String.Empty

                    EditorTituloP1.BodyHtml = code_cabeceraP1
                    editorCuerpoP1.BodyHtml = code_cuerpoP1
                    EditorPieP1.BodyHtml = code_pieP1
                ElseIf r("PLANTILLA_DE") = 2 Then
                    rbPlantilla2.Checked = 1
                    btnPlantilla1.BackColor = colores.ObtenercolorFondoBoton
                    btnPlantilla2.BackColor = colores.ObtenerColor_Resalto
                    btnPlantilla3.BackColor = colores.ObtenercolorFondoBoton

                    Dim code_cabeceraP2 As String = System.IO.File.ReadAllText(Application.StartupPath & RutasTrabajo.rutaCorreosPlantillas & Me.nombre_plantilla & RutasTrabajo.ext_Titulo)
                    Dim code_cuerpoP2 As String = System.IO.File.ReadAllText(Application.StartupPath & RutasTrabajo.rutaCorreosPlantillas & Me.nombre_plantilla & RutasTrabajo.ext_Cuerpo)
                    Dim code_pieP2 As String = System.IO.File.ReadAllText(Application.StartupPath & RutasTrabajo.rutaCorreosPlantillas & Me.nombre_plantilla & RutasTrabajo.ext_Pie)

                    editorTituloP2.BodyHtml = String.Empty
                    editorCuerpoP2.BodyHtml = String.Empty
                    editorPieP2.BodyHtml = String.Empty

                    editorTituloP2.BodyHtml = code_cabeceraP2
                    editorCuerpoP2.BodyHtml = code_cuerpoP2
                    editorPieP2.BodyHtml = code_pieP2

                    ' IsDBNull returns False, which equals 0, when the column has a value. The
                    ' stored path is kept in Tag so the preview can rebuild the image tag.
                    If IsDBNull(r("ZONAIMG")) = 0 Then
                        If File.Exists(r("ZONAIMG")) Then
                            picImgPlantilla2.Tag = r("ZONAIMG")
                            picImgPlantilla2.Load(r("ZONAIMG"))
                        End If
                    End If

                ElseIf r("PLANTILLA_DE") = 3 Then
                    rbPlantilla3.Checked = 1
                    btnPlantilla1.BackColor = colores.ObtenercolorFondoBoton
                    btnPlantilla2.BackColor = colores.ObtenercolorFondoBoton
                    btnPlantilla3.BackColor = colores.ObtenerColor_Resalto

                    ' Layout 3 reads no text files; it only restores the single image from
                    ' ZONAIMG.
                    If IsDBNull(r("ZONAIMG")) = 0 Then
                        If File.Exists(r("ZONAIMG")) Then
                            picImagenUnica.Tag = r("ZONAIMG")
                            picImagenUnica.Load(r("ZONAIMG"))
                        End If
                    End If

                End If
            End If
        End If
        ' Reached only when no exception occurred above.
        r.Close()
    End Sub


    ''' <summary>
    ''' Each branch runs whether its button was just checked or just unchecked, because the handler
    ''' tests only the sender's name and never Checked. The frame left visible is therefore set by
    ''' whichever CheckedChanged event is raised last.
    ''' </summary>
    Private Sub rbPlantilla_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPlantilla2.CheckedChanged, rbPlantilla3.CheckedChanged, rbPlantilla1.CheckedChanged
        If sender.Name = "rbPlantilla1" Then
            frmPlantilla1.Visible = True
            frmPlantilla2.Visible = False
            frmPlantilla3.Visible = False

            lblMensaje.Visible = True
            FooterLabel.Visible = True
            lblTitulo.Visible = True
            lblImg.Visible = True
            Label3.Visible = True 'CABECERA
            Label4.Visible = True 'CUERPO
            Label5.Visible = True 'IMG
            ' Layout 3 moves Label6 onto Label4. This moves it back below: with Label4 at Top 100
            ' and 20 high, Label6 goes to 121.
            If Label6.Top = Label4.Top Then
                Label6.Top = Label4.Top + Label4.Height + 1
            End If
            Label6.Visible = True 'PIE


            btnPlantilla1.BackColor = colores.ObtenerColor_Resalto
            btnPlantilla2.BackColor = colores.ObtenercolorFondoBoton
            btnPlantilla3.BackColor = colores.ObtenercolorFondoBoton

        ElseIf sender.Name = "rbPlantilla2" Then

            frmPlantilla1.Visible = False
            frmPlantilla2.Visible = True

            frmPlantilla3.Visible = False


            lblMensaje.Visible = True
            FooterLabel.Visible = True
            lblTitulo.Visible = True
            lblImg.Visible = True
            Label3.Visible = True 'CABECERA
            Label4.Visible = True 'CUERPO
            Label5.Visible = True 'IMG
            If Label6.Top = Label4.Top Then
                Label6.Top = Label4.Top + Label4.Height + 1
            End If
            Label6.Visible = True 'PIE
            ' All frames share frmPlantilla1's position, so only their visibility changes between
            ' layouts.
            frmPlantilla2.Location = frmPlantilla1.Location

            btnPlantilla1.BackColor = colores.ObtenercolorFondoBoton
            btnPlantilla2.BackColor = colores.ObtenerColor_Resalto
            btnPlantilla3.BackColor = colores.ObtenercolorFondoBoton

        ElseIf sender.Name = "rbPlantilla3" Then

            frmPlantilla1.Visible = False
            frmPlantilla2.Visible = False
            frmPlantilla3.Visible = True


            lblMensaje.Visible = True
            FooterLabel.Visible = True
            lblTitulo.Visible = True
            lblImg.Visible = True
            Label3.Visible = True 'CABECERA
            Label4.Visible = True 'CUERPO
            Label5.Visible = True 'IMG
            ' Layout 3 has no separate body label, so the footer label takes the body label's
            ' place.
            Label6.Location = Label4.Location
            Label6.Visible = True 'PIE
            frmPlantilla3.Location = frmPlantilla1.Location

            btnPlantilla1.BackColor = colores.ObtenercolorFondoBoton
            btnPlantilla2.BackColor = colores.ObtenercolorFondoBoton
            btnPlantilla3.BackColor = colores.ObtenerColor_Resalto

        End If

    End Sub

    Private Sub bt_salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_salir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The chosen path is kept in Tag, which the preview reads for layout 3 and which
    ''' modificarPlantilla also sets.
    ''' </summary>
    Private Sub picImagenUnica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImagenUnica.Click

        Dim open As New OpenFileDialog()

        ' Set a title for the dialog.
        open.Title = "Buscar imagen..."

        'Inicia la ruta en la carpeta donde esta el ejecutable de la aplicación.
        open.InitialDirectory = Application.StartupPath & RutasTrabajo.rutaCorreosImagen

        ' Enseña solo los archivos del tipo elegido.
        open.Filter = "Imagen JPeg|*.jpg|Imagen PNG|*.png|Todos los archivos (*.*)|*.*"

        'Muestra por defecto la primera opción del filtro
        open.FilterIndex = 1
        ' Auto devuelve la ruta al directorio de inicio
        open.RestoreDirectory = True
        ' If the user clicked OK and selected an existing file:
        If open.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim ima As String

            ima = open.FileName

            ' A file name returned after OK is not expected to be empty, but the check avoids
            ' loading an empty path.
            If ima.Length > 0 Then
                picImagenUnica.Tag = ima
                picImagenUnica.Load(ima)

            End If
        Else ' Operation canceled by the user.

        End If

    End Sub

    Private Sub picImgPlantilla2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picImgPlantilla2.Click

        Dim open As New OpenFileDialog()

        ' Set a title for the dialog.
        open.Title = "Buscar imagen..."

        'Inicia la ruta en la carpeta donde esta el ejecutable de la aplicación.
        open.InitialDirectory = Application.StartupPath & RutasTrabajo.rutaCorreosImagen

        ' Enseña solo los archivos del tipo elegido.
        open.Filter = "Imagen JPeg|*.jpg|Imagen PNG|*.png|Todos los archivos (*.*)|*.*"

        ' FilterIndex counts from 1, so 2 preselects the PNG filter for this box.
        open.FilterIndex = 2
        ' Auto devuelve la ruta al directorio de inicio
        open.RestoreDirectory = True
        ' If the user clicked OK and selected an existing file:
        If open.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim ima As String

            ima = open.FileName

            If ima.Length > 0 Then
                picImgPlantilla2.Tag = ima
                picImgPlantilla2.Load(ima)

            End If
        Else ' Operation canceled by the user.

        End If

    End Sub

    '********************************************************************************************
    'Se encarga de realizar el objeto a guardar en la plantilla
    '********************************************************************************************

    Private Sub btnVistaPrevia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVistaPrevia.Click

        ' File.Create overwrites the previous preview on each click.
        Dim path As String = Application.StartupPath & RutasTrabajo.rutaTemporales & "prevision.html"

        Dim consultaSQL As String = ""

        If rbPlantilla1.Checked Then
            ' Layout 1 puts an image tag with an empty src between title and body, and another
            ' between body and footer.
            consultaSQL = EditorTituloP1.BodyHtml & "<img src='' />" & Me.editorCuerpoP1.BodyHtml & "<img src='' />" & Me.EditorPieP1.BodyHtml
        ElseIf rbPlantilla2.Checked Then

            ' If no image was chosen, Tag is Nothing and concatenation yields src=''.
            consultaSQL = editorTituloP2.BodyHtml & "<img src='' />" & Me.editorCuerpoP2.BodyHtml & "<img src='" & Me.picImgPlantilla2.Tag & "' />" & "<img src='' />" & Me.editorPieP2.BodyHtml
        ElseIf rbPlantilla3.Checked Then


            ' Layout 3 previews only its single image. If no radio button is checked, the string
            ' stays empty and an empty file is written.
            consultaSQL = "<img src='" & Me.picImagenUnica.Tag & "' />"
        End If

        Using fs As FileStream = File.Create(path)
            ' GetBytes never adds a byte-order mark, even though the encoding allows one, so the
            ' file has no BOM.
            Dim info As Byte() = New System.Text.UTF8Encoding(True).GetBytes(consultaSQL)
            fs.Write(info, 0, info.Length)
            fs.Flush()
        End Using

        ' With a file path, Process.Start opens the file in the program associated with .html. The
        ' Using block has already closed the file by this point. Mono no abre un documento así: fuera de Windows, xdg-open.
        If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", """" & path.Replace("\", "/") & """") Else Process.Start(path)

        Exit Sub

    End Sub

    ''' <summary>
    ''' Loads the template only in edit mode; otherwise it does nothing.
    ''' </summary>
    Private Sub btnSalirCarga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If modificar Then
            Me.modificarPlantilla()
        End If

    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    End Sub

    Private Sub frmPlantillas_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim estado As Boolean
        ' Each time the form is activated, focus moves to the name box, which also triggers its
        ' highlight colour through GotFocus.
        estado = txtNomPlantilla.Focus
    End Sub

    ''' <summary>
    ''' Confirming the prompt loads the stored template and then hides the prompt; declining only
    ''' hides it.
    ''' </summary>
    Private Sub btnCargaSi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCargaSi.Click
        If modificar Then
            modificarPlantilla()
            FrmCarga.Visible = False
        End If
    End Sub

    Private Sub btnCargaNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCargaNo.Click
        If modificar Then
            FrmCarga.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The buttons only tick the matching radio button; all layout and colour changes happen in
    ''' rbPlantilla_CheckedChanged.
    ''' </summary>
    Private Sub btnPlantilla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlantilla2.Click, btnPlantilla3.Click, btnPlantilla1.Click
        If sender.Name = "btnPlantilla1" Then
            rbPlantilla1.Checked = 1
        ElseIf sender.Name = "btnPlantilla2" Then
            rbPlantilla2.Checked = 1
        ElseIf sender.Name = "btnPlantilla3" Then
            rbPlantilla3.Checked = 1
        End If
    End Sub

    ''' <summary>
    ''' Each tick shows the saved label and leaves the timer running.
    ''' </summary>
    Private Sub btnGuardando(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrGuardado.Tick
        tmrGuardado.Enabled = True
        lblGuardado.Visible = True
    End Sub

    Private Sub txtNomPlantilla_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomPlantilla.GotFocus
        ' Focus colour and button background colour switch back and forth between GotFocus and
        ' LostFocus.
        txtNomPlantilla.BackColor = colores.ObtenerColor_Foco
    End Sub

    Private Sub txtNomPlantilla_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomPlantilla.LostFocus
        txtNomPlantilla.BackColor = colores.ObtenercolorFondoBoton
    End Sub
End Class
