' Windows Forms dialog for license registration: it derives a registration number for the current
' database, shows it grouped as an ID, takes a key typed into four six-digit boxes plus a
' three-letter suffix, and opens help, terms, request and recovery subforms. There are two ways to
' build it. The parameterized constructor takes the connection, disk, processor and size helper
' from the caller. The parameterless one loads them itself on a worker thread while a wait form is
' shown. Both end in lanzarPrincipal, which builds, colors, sizes and translates the form; on
' Load, PantallaInicial fills the labels and then hands over to a separate modal registration form
' whose result becomes this form's DialogResult.
Imports System.Data.OleDb
Imports System.IO


Namespace Panel1
Public Class frm_Registro

    ''' <summary>
    ''' Query wrapper around conexion; obtenerNombreBD reads its inner connection string, so it must
    ''' be created before the database name is worked out.
    ''' </summary>
    Private oConexion As Utilidades.ConexionBD
    ''' <summary>
    ''' Registration number produced in PantallaInicial; calcularID, ValidarLic and the request
    ''' subform all read it afterwards.
    ''' </summary>
    Private rsRegistro As String = ""
    Private sTipoLic As String = ""
    Private utilidades_App As Utilidades.Utilidades1
    Dim empezarComo As Boolean = False
    Private sVersionActual As String = ""
    Private sSerieActual As String = ""
    Private sCadena As String = ""
    Private sCadena1 As String = ""
    Private conexion As OleDbConnection
    Private conexionInformes As OleDbConnection
    ''' <summary>
    ''' Second instance created by the parameterless constructor, whose iniVariables runs on
    ''' hiloVariables.
    ''' </summary>
    Private rDesdeMenuPrincipal As frm_Registro
    Private hiloVariables As Threading.Thread
    Private oRedimensionar As Utilidades.Redimensionar
    Private clrC As Utilidades.Colorear
    Private vi As Utilidades.VariablesIniciales = New Utilidades.VariablesIniciales
    Private disco As String
    Private procesador As String
    ''' <summary>
    ''' ancho and alto hold the last applied form size; the resize handlers scale from this baseline
    ''' to the new size and then store the result back.
    ''' </summary>
    Private ancho As Double
    Private alto As Double
    Private sIdiomaTrad As String
    Private directorioAzure As String
    Private rNombreBD As String
    Private oIdiomas As Utilidades.Idiomas
    Private colorForm As Color
    Private colorForm2 As Color
    Private actividad As String = ""

    ''' <summary>
    ''' Caller-supplied setup: stores the shared values, builds oConexion before obtenerNombreBD
    ''' needs it, derives the database name, then builds the UI through lanzarPrincipal.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal procAz As String, tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)

        Me.conexion = conexion
        Me.oConexion = New Utilidades.ConexionBD(Me.conexion)
        Me.disco = disco
        Me.procesador = proc
        Me.actividad = procAz
        Me.oRedimensionar = tamaño
        Me.sIdiomaTrad = idiomaTrad
        ' directorioAzure is simply disco followed by procesador and is spliced into the version
        ' query in ObtenerVersionActual.
        Me.directorioAzure = Me.disco & Me.procesador

        AbroConexionInformes()

        Me.rNombreBD = obtenerNombreBD()

        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' Self-loading setup: fills this instance's variables, then builds a second instance with them
    ''' and runs that instance's iniVariables on a worker thread while a wait form is shown.
    ''' </summary>
    Public Sub New()

        ' Runs first so the values passed to the second instance and the wait form below are
        ' already set.
        iniVariables()

        ' Crear de forma oculta un splash
        rDesdeMenuPrincipal = New frm_Registro(conexion, disco, procesador, actividad, oRedimensionar, Me.sIdiomaTrad)
        ' The second instance's constructor has already run lanzarPrincipal on this thread; only
        ' its iniVariables goes to the worker thread.
        hiloVariables = New Threading.Thread(AddressOf rDesdeMenuPrincipal.iniVariables)
        hiloVariables.Start()
        Dim p As frmEspera = New frmEspera(conexion, disco, procesador, rNombreBD, oRedimensionar, Me.sIdiomaTrad)
        p.Show()

        'Hasta que no se cargue el hilo de variables tendré s1 a 1 y por lo tanto contará
        Dim s1 As Boolean = 0
        ' Polls IsAlive and pumps messages so the wait form keeps repainting; once the thread has
        ' ended, the wait form is closed and the loop exits on that same pass.
        Do
            s1 = hiloVariables.IsAlive
            Application.DoEvents()

            If s1 = 0 Then p.CloseForm()
        Loop While (s1)


        ' Builds this instance's controls only after the worker has finished and the wait form is
        ' gone.
        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' oConexion is rebuilt from conexion before PantallaInicial runs its queries.
    ''' </summary>
    Private Sub Login_y_Registro_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        oConexion = New Utilidades.ConexionBD(conexion)
        PantallaInicial()

    End Sub

    Public Sub PantallaInicial()


        ' Order matters: rsRegistro and utilidades_App must exist before calcularID, which reads
        ' both along with sTipoLic.
        rsRegistro = Numbering.DocumentNumbering.GenerateNumber(rNombreBD, disco, procesador, oConexion)
        utilidades_App = New Utilidades.Utilidades1(oConexion, disco, procesador, rNombreBD, Application.StartupPath)
        sTipoLic = utilidades_App.ObtenerTipoLic

        calcularID()

        'Cargo label con fecha del dia si es necesario
        Label4.Text = Label4.Text.Replace("[f]", Date.Now.ToShortDateString)

        ' The version string is appended to the title together with the database subtitle.
        sVersionActual = ObtenerVersionActual()

        lblTitulo.Text = String.Concat(lblTitulo.Text, " ", GetSubtitleForDatabase(), " ", sVersionActual)

        'Si estoy en AZ
        If rNombreBD.Contains("AZ") Then

            ' For database names containing AZ, Frame4 is hidden, a product name is replaced in
            ' Label4 and Label7, and Label3's domain suffix changes from .com to .es.
            Frame4.Visible = CBool(0)

            Label4.Text = Replace(Label4.Text, "Brabelio", "ONC3-TPV")
            Label7.Text = Replace(Label7.Text, "Brabelio", "ONC3-TPV")
            Label3.Text = Label3.Text.Replace(".com", ".es")

        End If



        'Controlo la recuperacion de contraseña
        If sTipoLic = "" Or sTipoLic = "" Or sTipoLic = "" Or sTipoLic = "" Then cmdRecuperacion.Visible = True


        'Lanzo registro
        Dim r As New msCounter.frm_RegistroAZ(conexion, disco, procesador, actividad, oRedimensionar, Me.sIdiomaTrad, CBool(1))

        ' ShowDialog blocks until the other registration form closes; its result is copied to this
        ' form, which then closes, so this form itself is only on screen during Load.
        Me.DialogResult = r.ShowDialog
        Me.Close()

    End Sub

    ''' <summary>
    ''' sSubtitulo starts as rNombreBD, so a name that matches no Case is returned unchanged.
    ''' </summary>
    Friend Function GetSubtitleForDatabase() As String

        Dim sSubtitulo As String = rNombreBD

        Select Case sSubtitulo
            Case ""
                sSubtitulo = ""
            Case "AZ"
                sSubtitulo = ""
            Case ""
                sSubtitulo = ""
            Case ""
                sSubtitulo = ""
            Case ""
                sSubtitulo = ""
            Case ""
                sSubtitulo = ""
            Case ""
                sSubtitulo = ""
            Case ""
                sSubtitulo = ""
        End Select

        Return sSubtitulo

    End Function

    ''' <summary>
    ''' Walks rsRegistro in steps of 4, appending a 4-character group while more than 4 characters
    ''' remain and the rest otherwise. Example, length 10: nPos 0 and 4 add characters 0-3 and 4-7,
    ''' and nPos 8 adds the last 2. For length 8, nPos 4 adds the final 4 and nPos 8 adds nothing.
    ''' </summary>
    Private Sub calcularID()

        lblId.Text = ""

        Dim nLong As Integer = rsRegistro.Length

        For nPos As Integer = 0 To nLong Step 4
            If rsRegistro.Substring(nPos).Length > 4 Then
                lblId.Text = lblId.Text & "" & rsRegistro.Substring(nPos, 4)
            Else
                lblId.Text = lblId.Text & "" & rsRegistro.Substring(nPos)
            End If
        Next

        ' Drops the first three characters of the joined text.
        lblId.Text = lblId.Text.Substring(3)

        ' If the last two characters are blank after trimming, the last three are removed.
        If Trim(lblId.Text.Substring(lblId.Text.Length - 2, 2)) = "" Then lblId.Text = Mid(lblId.Text, 1, lblId.Text.Length - 3)

        If CDbl(sTipoLic) = 1 Or CDbl(sTipoLic) = 2 And utilidades_App.ObtenerEmpeceComo() Then lblId.Text = lblId.Text & ""

    End Sub

    ''' <summary>
    ''' Reads the first row of the version query and inserts dots into an undotted number; a value
    ''' that already contains a dot is returned as read, and no row leaves sVersion at its initial
    ''' value.
    ''' </summary>
    Public Function ObtenerVersionActual() As String

        Dim sVersion As String = ""

        Dim dbr As DataTableReader = oConexion.ConsultaBD_DataTableReader("" & directorioAzure & "")

        If dbr.Read Then

            sVersion = dbr("").ToString

            If sVersion.Contains(".") = False Then
                ' Five digits: first digit, next two, last two, e.g. 12345 becomes 1.23.45.
                If sVersion.Length = 5 Then
                    sVersion = String.Concat(sVersion.Substring(0, 1), ".", Mid(CStr(dbr("")), 2, 2), ".", dbr("").ToString.Substring(dbr("").ToString.Length - 2))
                ElseIf sVersion.Length = 6 Then
                    ' Six digits: AZ databases split 2-2-2 (123456 becomes 12.34.56); others split
                    ' 1-3-2 (1.234.56).
                    If rNombreBD.Contains("AZ") Then
                        sVersion = String.Concat(sVersion.Substring(0, 2), ".", Mid(CStr(dbr("")), 3, 2), ".", dbr("").ToString.Substring(dbr("").ToString.Length - 2))
                    Else
                        sVersion = String.Concat(sVersion.Substring(0, 1), ".", Mid(CStr(dbr("")), 2, 3), ".", dbr("").ToString.Substring(dbr("").ToString.Length - 2))
                    End If
                Else
                    ' Any other length: first two, the two characters that begin the last four,
                    ' and the last two, e.g. 1234567 becomes 12.45.67.
                    sVersion = String.Concat(dbr("").ToString.Substring(0, 2), ".", dbr("").ToString.Substring(dbr("").ToString.Length - 4).Substring(0, 2), ".", dbr("").ToString.Substring(dbr("").ToString.Length - 2))
                End If
            End If

        End If

        Return sVersion

    End Function

    ''' <summary>
    ''' Takes the data source's file name up to its first dot, e.g. C:\datos\Gestion.v2.mdb gives
    ''' GESTION; the result is uppercased so the Contains("AZ") checks elsewhere match regardless of
    ''' file-name case.
    ''' </summary>
    Function obtenerNombreBD() As String

        Dim nomSinExt As String = Me.conexion.DataSource

        Dim nombre_BD As String = ""

        nombre_BD = Split(Path.GetFileName(nomSinExt), ".")(0)

        'Si estoy conectado está vez a SQLServer, no utilizo el valor de nombre_sinext. Sim que creo la variable de nombreBD
        If (LCase(oConexion._conexion.ConnectionString).Contains("sql server") Or LCase(oConexion._conexion.ConnectionString).Contains("sqlclient")) Then

            ' For SQL Server or SqlClient connection strings, the catalog name replaces the
            ' file-based name.
            nombre_BD = conexion.Database()

        End If

        obtenerNombreBD = UCase(nombre_BD)

    End Function

    ''' <summary>
    ''' Closing with Cancel lets the caller tell an exit apart from a completed registration.
    ''' </summary>
    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub cmd_Ayuda_Click(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click
        ' Opens the help PDF from the application folder with its default handler, only if the
        ' file exists.
        If (IO.File.Exists(String.Concat(Application.StartupPath, "\Ayuda Eldevio.pdf")) = True) Then
            Dim m As Process = Process.Start(String.Concat(Application.StartupPath, "\Ayuda Eldevio.pdf"))
        End If
    End Sub

    Private Sub frConfirmacion_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles frConfirmacion.Paint
        'Rellenar panel

        Dim margenV As Integer = 0
        Dim margenH As Integer = 0

        'En tamañoReal no le quito el ancho porque para que los controles queden bien,
        'la distancia hasta el siguiente, tengo qua dejarle su espacio
        Dim tamañoReal_ancho As Integer

        tamañoReal_ancho = sender.Width

        Dim tamañoreal_alto As Integer

        tamañoreal_alto = sender.Height()


        Dim LgBr As System.Drawing.Drawing2D.LinearGradientBrush
        Dim Color1, Color2 As Color
        Color1 = Color.White
        Color2 = Me.frHijo.BackColor
        ' Vertical gradient from white at the top to frHijo's back color at the bottom, filling
        ' the whole panel.
        LgBr = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(margenH, margenV), _
           New Point(margenH, margenV + tamañoreal_alto), _
           Color1, Color2)
        e.Graphics.FillRectangle(LgBr, margenH, margenV, tamañoReal_ancho, tamañoreal_alto)
        ' The brush is disposed because a new one is created on every repaint.
        LgBr.Dispose()


        margenV = margenV + (tamañoreal_alto + 10)

    End Sub

    ''' <summary>
    ''' Shared by ten labels: each one gets a transparent background and black text every time it
    ''' paints.
    ''' </summary>
    Private Sub Label2_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Label2.Paint, Label1.Paint, Label3.Paint, Label4.Paint, Label11.Paint, Label10.Paint, Label9.Paint, Label12.Paint, Label8.Paint, Label7.Paint
        'Quito el fondo a los labels para que la imagen se vea bien
        sender.BackColor = Color.Transparent
        sender.ForeColor = Color.Black

    End Sub

    Private Sub ResaltarLabel5()

        Label5.ForeColor = Color.DarkRed

    End Sub

    ''' <summary>
    ''' Highlights the focused box and selects its contents, so typing replaces the old value.
    ''' </summary>
    Private Sub EnfocarTxt(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt5.GotFocus, txt4.GotFocus, txt3.GotFocus, txt2.GotFocus, txt1.GotFocus
        Dim oTxt As TextBox
        oTxt = CType(sender, TextBox)

        oTxt.BackColor = Me.clrC.ObtenerColor_Foco
        Call oTxt.SelectAll()
    End Sub

    ''' <summary>
    ''' Digits-only filtering applies to txt1 to txt4; txt5 is not listed, so it accepts the letters
    ''' of the suffix.
    ''' </summary>
    Private Sub soloNumeros(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt4.KeyPress, txt3.KeyPress, txt2.KeyPress, txt1.KeyPress

        Dim comprobaciones As New Utilidades.Comprobaciones
        e.KeyChar = comprobaciones.textoSoloNumeros(e.KeyChar)
    End Sub

    Private Sub quitarColorFocoTcj(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt5.LostFocus, txt4.LostFocus, txt3.LostFocus, txt2.LostFocus, txt1.LostFocus

        sender.BackColor = Me.clrC.ObtenercolorTextBox
    End Sub

    ''' <summary>
    ''' txt1 to txt4 form a chain: filling one to MaxLength moves focus to the next, and txt5 moves
    ''' it on to cmdRegistrar.
    ''' </summary>
    Private Sub txt1_TextChanged(sender As Object, e As EventArgs) Handles txt1.TextChanged

        If txt1.Text.Length = txt1.MaxLength Then
            txt2.Focus()
        End If

    End Sub
    Private Sub txt2_TextChanged(sender As Object, e As EventArgs) Handles txt2.TextChanged

        If txt2.Text.Length = txt2.MaxLength Then
            txt3.Focus()
        End If

    End Sub
    Private Sub txt3_TextChanged(sender As Object, e As EventArgs) Handles txt3.TextChanged

        If txt3.Text.Length = txt3.MaxLength Then
            txt4.Focus()
        End If

    End Sub

    Private Sub txt4_TextChanged(sender As Object, e As EventArgs) Handles txt4.TextChanged

        If txt4.Text.Length = txt4.MaxLength Then
            txt5.Focus()
        End If

    End Sub

    Private Sub txt5_TextChanged(sender As Object, e As EventArgs) Handles txt5.TextChanged

        ' Replacing Text moves the caret, so it is put back at the end to keep typing continuous.
        txt5.Text = UCase(txt5.Text)
        txt5.SelectionStart = txt5.Text.Length

        If txt5.Text.Length = txt5.MaxLength Then
            cmdRegistrar.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Acts only when the four number boxes have exactly 6 characters and the suffix box has 3;
    ''' otherwise the click does nothing.
    ''' </summary>
    Private Sub RegistroLic(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRegistrar.Click

        Dim bValido As Boolean
        Dim rNumPC As String
        Dim rNumeroLic As String = ""

        If Len(txt1.Text) = 6 And Len(txt2.Text) = 6 And Len(txt3.Text) = 6 And Len(txt4.Text) = 6 And Len(txt5.Text) = 3 Then

            'Controlo si la licencia es TRIAL, ENTREGADA, (Que sería la licencia original, a partir de la cuál genero las demás) o ya es la de eldevio 
            rNumPC = txt5.Text.Substring(0, 3)
            ' Only the ENT suffix can set bValido, and only under the license-type check below.
            bValido = False

            If sTipoLic = "" Then
                If rNumPC = "ENT" Then
                    bValido = True
                End If
            End If

            ' Si es válido, registrá
            If (bValido = True) Then

                ' The suffix picks the group order. For groups A,B,C,D: ENT gives ABCD, COD gives
                ' DCBA, TRI gives BADC, always a 24-character number.
                If (rNumPC = "ENT") Then
                    rNumeroLic = txt1.Text & txt2.Text & txt3.Text & txt4.Text
                ElseIf (rNumPC = "COD") Then
                    rNumeroLic = txt4.Text & txt3.Text & txt2.Text & txt1.Text
                ElseIf (rNumPC = "TRI") Then
                    rNumeroLic = txt2.Text & txt1.Text & txt4.Text & txt3.Text
                End If

                If (ValidarLic(rNumeroLic) = True) Then


                End If
            End If
        End If

    End Sub


    Private Function invertir(ByVal s1 As String) As String

        Dim nLong As Integer
        Dim nPos As Integer
        Dim sCar As String

        invertir = ""
        nLong = Len(s1) - 2

        For nPos = 0 To nLong Step 2

            sCar = Mid(s1, nPos + 1, 2)

            If nPos Mod 2 = 0 Then
                invertir = invertir & sCar
            Else
                Dim rInicio As String

                If invertir.Length = 0 Then
                    rInicio = invertir
                Else
                    rInicio = Mid(invertir, invertir.Length, 1)
                End If

                Dim rfinal As String = Mid(invertir, 1, Len(invertir) - 1)

                invertir = rfinal & sCar & rInicio

            End If

        Next

        invertir = Replace(invertir, " ", "")

    End Function

    ''' <summary>
    ''' Needs at least 12 characters. For a 24-character number, n1, n2 and n3 are characters 0-3,
    ''' 4-7 and 8-11, and n4 is the last four (20-23).
    ''' </summary>
    Public Function ValidarLic(ByVal numero As String) As Boolean

        Dim n1 As String = numero.Substring(0, 4)
        Dim n2 As String = numero.Substring(4, 4)
        Dim n3 As String = numero.Substring(8, 4)
        Dim n4 As String = numero.Substring(numero.Length - 4)

        Dim codis As String
        Dim bytIntercambio As Int64 = 0
        Dim dol_respuesta As Int64 = 0
        Dim codis_1partesuma As String
        Dim codis_2partesuma As Int64 = 0
        Dim tmp_resultado_codis1 As Int64 = 0
        Dim tmp_resultado_codis2 As Int64 = 0
        Dim tmp_resultado_numero1 As Int64 = 0
        Dim tmp_resultado_numero2 As Int64 = 0
        Dim códigoMensaje As String = "¡Me alegro que hayas decidido confiar en Grupo Eldevio para gestionar tu negocio!" + vbCrLf + _
            "Recibe nuestra enhorabuena por tu nueva licencia." + vbCrLf + _
            "Nos sumamos a las millones de personas que utilizan nuestras aplicaciones día tras día, siéntete uno más." + vbCrLf + vbCrLf + _
            "Para más información, visita nuestra web: www.empresa-tpv.example"

        ' codis is the four characters that begin the last eight of rsRegistro. With
        ' ABCDEFGHIJKLMNOP it is IJKL.
        codis = rsRegistro.Substring(rsRegistro.Length - 8)
        codis = codis.Substring(0, 4)

        ' The middle of rsRegistro without its first four and last eight characters; with the same
        ' example it is EFGH, so rsRegistro needs at least 16 characters.
        codis_1partesuma = rsRegistro.Substring(0, rsRegistro.Length - 8)
        codis_1partesuma = codis_1partesuma.Substring(4)

        Dim parte1, parte2, parte3, parte4 As String
        Dim s As String = ""

        ' With the same example: parte1 ABCDEFGH, parte2 MNOPEFGH, parte3 KL, parte4 MNOPIJ.
        parte1 = rsRegistro.Substring(0, 4) & codis_1partesuma.Substring(0, 4)
        parte2 = rsRegistro.Substring(rsRegistro.Length - 8).Substring(4, 4) & codis_1partesuma.Substring(codis_1partesuma.Length - 4)
        parte3 = codis.Substring(codis.Length - 2)
        parte4 = rsRegistro.Substring(rsRegistro.Length - 4) & codis.Substring(0, 2)

        ValidarLic = False

    End Function

    Private Sub cmdCondiciones_Click(sender As Object, e As EventArgs) Handles cmdCondiciones.Click

        ' AZ databases get the TPV variant of the terms form.
        If rNombreBD.Contains("AZ") Then
            Dim m As New CondicionesUso.frmPrincipalTPV(conexion, disco, procesador, oRedimensionar, Me.sIdiomaTrad)
            m.ShowDialog()
        Else
            Dim m As New CondicionesUso.frmPrincipal(conexion, disco, procesador, oRedimensionar, Me.sIdiomaTrad)
            m.ShowDialog()
        End If


    End Sub

    Private Sub cmdSolicitar_Click(sender As Object, e As EventArgs) Handles cmdSolicitar.Click
        ' The registration number is passed on so the request form can include it.
        Dim sS As New frmSolicitar(conexion, disco, procesador, oRedimensionar, Me.sIdiomaTrad, rsRegistro)
        sS.ShowDialog()

    End Sub

    Private Sub cmdRecuperacion_Click(sender As System.Object, e As System.EventArgs) Handles cmdRecuperacion.Click

        Dim sRecuperar As New frmRecuperar(conexion, disco, procesador, oRedimensionar, Me.sIdiomaTrad)
        sRecuperar.ShowDialog()

    End Sub


    ''' <summary>
    ''' Parses a date from the fifth character of fecha onward. It counts whole days from now to
    ''' that date and returns True when more than 2, e.g. a date five days ahead gives 5 and True.
    ''' </summary>
    Private Function estaElEnlaceCaducado(ByVal fecha As String) As Boolean

        Dim bCadu As Boolean = CBool(0)

        Dim d1 As Date = utilidades_App.ObtenerFecha(Mid(fecha, 5))

        Dim rR As Long = DateDiff(DateInterval.Day, Date.Now, d1)

        If rR > 2 Then bCadu = CBool(1)

        estaElEnlaceCaducado = bCadu

    End Function

    ''' <summary>
    ''' Loads the shared values in dependency order: disk and processor first, then the connections
    ''' and helpers built from them, then the database name, which needs oConexion.
    ''' </summary>
    Private Sub iniVariables()

        disco = vi.Codis
        procesador = vi.localizarProcesador(actividad)
        Numbering.DocumentNumbering.OpenConnection(conexion)
        oConexion = New Utilidades.ConexionBD(conexion)
        Me.oRedimensionar = New Utilidades.Redimensionar(conexion, disco, procesador)
        clrC = New Utilidades.Colorear(conexion, disco, procesador, System.Reflection.Assembly.GetExecutingAssembly().GetName.Name & "" & Me.Name)

        directorioAzure = disco & procesador

        rNombreBD = obtenerNombreBD() 'Cargo los nombres de BD si tengo conexión

        ' =========================================================================================
        ' Leng_Código: Idioma usar:
        ' =========================================================================================

        sIdiomaTrad = "esp"

        Dim dbr_Idiomas As DataTableReader
        ' Language code from parameter 21; sIdiomaTrad stays esp when no row comes back or the
        ' column is null.
        dbr_Idiomas = CType(oConexion.ConsultaBD_DataTableReader("SELECT  Leng_Codigo_Parametro FROM  Parametros WHERE Parametros.Param_Codigo=21"), DataTableReader)


        If dbr_Idiomas.Read = True Then
            sIdiomaTrad = IIf(IsDBNull(dbr_Idiomas("Leng_Codigo_Parametro")), "esp", dbr_Idiomas("Leng_Codigo_Parametro"))
        End If

    End Sub

    Public Sub lanzarPrincipal()
        InitializeComponent()

        ' InitializeComponent has run first, so the controls exist before coloring; the color
        ' helper is keyed by assembly name and form type.
        clrC = New Utilidades.Colorear(conexion, disco, procesador, System.Reflection.Assembly.GetExecutingAssembly().GetName.Name & "" & Me.GetType().ToString())
        clrC.ColorearFormulario(Me)

        ' Applied after ColorearFormulario so Label5 keeps its dark red.
        ResaltarLabel5()

        oRedimensionar.ObtenerDimensiones(ancho, alto)
        ' Resizes the form from its designed size to the stored dimensions, then records the
        ' resulting size as the baseline for the resize handlers.
        oRedimensionar.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, False)
        ancho = Me.Width
        alto = Me.Height
        iniIdioma()

        colorForm = clrC.Obtenercolorletra
        ' Text and border colors captured after coloring, when they reflect the applied scheme.
        colorForm2 = cmd_Salir.FlatAppearance.BorderColor

    End Sub

    Private Sub iniIdioma()

        'Cargar luego el idioma elegido en el formulario
        If CStr(sIdiomaTrad) = "esp" Then Exit Sub

        oIdiomas = New Utilidades.Idiomas
        oIdiomas.TraducirFormulario(conexion, Me)

    End Sub

    ''' <summary>
    ''' Creates the reports connection from sCad without opening it.
    ''' </summary>
    Public Sub AbroConexionInformes()
        '
        '    OCT13: Introduzco la conexión a informes
        '
        Dim sCad As String = ""

        conexionInformes = New OleDbConnection(sCad)

    End Sub

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)

        ' Outputs are reset first, so callers get them cleared when the query returns no row.
        disco = ""
        procesador = ""

        '    OCT13: Introduzco la conexión a informes
        '
        Dim sCad As String = ""

        Dim conexionInformes As New OleDbConnection(sCad)

        conexionInformes.Open()
        Try
            'Cargo el numero de serie que tiene que ser igual al del disco para que todo funcione bien
            Dim oConexionInformes As New Utilidades.ConexionBD(conexionInformes)
            ' Only the first row of the join is read.
            Dim dbr As DataTableReader = CType(oConexionInformes.ConsultaBD_DataTableReader("SELECT DISCOS.disco, DISCOS.procesador, DISCOS.NumSerie FROM (DISCOS INNER JOIN SOFTWARE ON DISCOS.codigo = SOFTWARE.disco) INNER JOIN ACTIVIDADES ON SOFTWARE.actividad = ACTIVIDADES.codigo"), DataTableReader)

            If dbr.Read Then

                disco = dbr.Item("disco")
                procesador = dbr.Item("procesador")

            End If

        Finally
            ' The local connection is closed in Finally, even if the query throws.
            conexionInformes.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Records the size when a user drag starts, so ResizeEnd knows where the resize came from.
    ''' </summary>
    Private Sub frmPadreRedimensionar_ResizeBegin(sender As Object, e As EventArgs) Handles MyBase.ResizeBegin

        ancho = Me.Width
        alto = Me.Height

    End Sub

    ''' <summary>
    ''' The form is set back to its old size and the helper scales its layout from old to new, then
    ''' the new baseline is stored.
    ''' </summary>
    Private Sub frmPadreRedimensionar_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        Dim ancho_Act As Double
        Dim alto_Act As Double

        ancho_Act = Me.Width
        alto_Act = Me.Height

        Me.Width = ancho
        Me.Height = alto

        oRedimensionar.CambiarTamaño(Me, ancho, alto, ancho_Act, alto_Act, False)

        ancho = Me.Width
        alto = Me.Height

    End Sub

    Private _estabaMaximizada As Boolean

    ''' <summary>
    ''' ResizeBegin and ResizeEnd do not fire for maximize or restore, so those are handled here;
    ''' _estabaMaximizada ensures the restore from maximized is handled once.
    ''' </summary>
    Private Sub frmPadreRedimensionar_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        If Me.WindowState = FormWindowState.Maximized Or (Me.WindowState = FormWindowState.Normal And _estabaMaximizada) Then
            _estabaMaximizada = (Me.WindowState = FormWindowState.Maximized)

            Dim ancho_Act As Double
            Dim alto_Act As Double

            ancho_Act = Me.Width
            alto_Act = Me.Height

            Me.Width = ancho
            Me.Height = alto

            oRedimensionar.CambiarTamaño(Me, ancho, alto, ancho_Act, alto_Act, True)

            ancho = Me.Width
            alto = Me.Height
        End If

    End Sub

    ''' <summary>
    ''' The first zoom frame asks the resize helper to reduce the form's resolution.
    ''' </summary>
    Private Sub frmPadreRedimensionar_ReducirResolucion(sender As Object, e As EventArgs) Handles fr_Zoom1.Click

        Me.oRedimensionar.ReducirResolucion(Me)

    End Sub

    ''' <summary>
    ''' Each zoom frame and the flag show their info label while hovered and hide it on leave.
    ''' </summary>
    Private Sub fr_Zoom1_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom1.MouseMove

        LblInfo_Zoom1.Visible = CBool(1)

    End Sub

    Private Sub fr_Zoom1_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom1.MouseLeave

        LblInfo_Zoom1.Visible = CBool(0)

    End Sub

    Private Sub fr_Zoom2_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom2.MouseMove
        LblInfo_Zoom2.Visible = CBool(1)
    End Sub

    Private Sub fr_Zoom2_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom2.MouseLeave

        LblInfo_Zoom2.Visible = CBool(0)

    End Sub

    Private Sub fr_Zoom3_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom3.MouseMove

        LblInfo_Zoom3.Visible = CBool(1)

    End Sub

    Private Sub fr_Zoom3_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom3.MouseLeave

        LblInfo_Zoom3.Visible = CBool(0)

    End Sub

    Private Sub fr_Zoom4_MouseMove(sender As Object, e As MouseEventArgs) Handles fr_Zoom4.MouseMove

        LblInfo_Zoom4.Visible = CBool(1)

    End Sub

    Private Sub fr_Zoom4_MouseLeave(sender As Object, e As EventArgs) Handles fr_Zoom4.MouseLeave

        LblInfo_Zoom4.Visible = CBool(0)

    End Sub

    Private Sub Bandera_MouseMove(sender As Object, e As MouseEventArgs) Handles Bandera.MouseMove

        lblInfo_bandera.Visible = CBool(1)

    End Sub

    Private Sub Bandera_MouseLeave(sender As Object, e As EventArgs) Handles Bandera.MouseLeave

        lblInfo_bandera.Visible = CBool(0)

    End Sub

    Private Sub fr_Zoom2_Click(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        ' Moves to the next color scheme, repaints the form with it and re-highlights Label5, in
        ' the same order as lanzarPrincipal.
        clrC.AumentarIndicecol()
        clrC.ColorearFormulario(Me)
        ResaltarLabel5()
    End Sub

    Private Sub fr_Zoom3_Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click

    End Sub

End Class
End Namespace
