Option Strict Off

Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.Globalization
Imports Ionic.Zip


Imports UtilidadesNet

Public Class frmPrincipal
    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    '//////////////////////////////////////////////////////////////////////////////////////
    '///////////////////////////////////////////////////////////////////
#Region "Declaraciones"
    'Conexion 
    Dim _ConexionNet As ConexionNet
    Friend WithEvents objPanel_empleado As PanelTactil2017.ObjetoPanel

    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    'Estructura básica que debe tener cada formularo
    Dim Usuario_aplicacion As String
    Dim Gr_Usuario As String
    Dim _Tipo_copia As String = ""
    'Para la carga de archivos
    Dim index_User As String = ""
    Dim _Sto_sep As Integer = -1
    Dim _Obvientos As String = ""
    Dim cnn_principal_aplicacion As OleDb.OleDbConnection
    Dim cnn_informes_crystal As OleDb.OleDbConnection
    Dim _RedimensionarNet As RedimensionarNet
    Dim _ColorearNet As ColorearNet
    Dim _Disco As String
    Dim _Procesador As String
    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    '//////////////////////////////////////////////////////////////////////////////////////

    'Declaraciones para la redimension del formulario
    Dim _Alto_formulario As Double
    Dim _Ancho_formulario As Double
    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    '//////////////////////////////////////////////////////////////////////////////////////

    Dim _IdiomaTraductor As String
    Dim _NombreAplicacion As String
    Dim _BaseDatos_Nombre_Base As String

    'Declaraciones de Colores de controles
    Dim _Idiomas As IdiomasNet
    Dim _ColorMarcoBoton As Color
    Dim _ColorBoton As Color
    Dim _ColorPadre As Color
    Dim _ColorLetra As Color
    Dim _ColorHijo As Color
    Dim _ColorFondoBoton As Color

    ' El color del fondo
    Public color_hijo As Color
    Public color_padre As Color
    Public color_marcoboton As Color
    Public color_boton As Color
    Public color_letra As Color

    Private Shared _Instancia As frmPrincipal

#End Region

    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    'New del formulario que nos servirá para cada uno de los formularios que tengamos

#Region "Sub New"
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String,
                   ByVal tamaño As RedimensionarNet, ByVal idiomaTrad As String)
        cnn_principal_aplicacion = conexion
        _ConexionNet = New ConexionNet(cnn_principal_aplicacion)
        _Disco = disco
        _Procesador = proc
        _ColorearNet = New ColorearNet(cnn_principal_aplicacion, _Disco, _Procesador,
                                       Reflection.Assembly.GetExecutingAssembly().GetName.Name & ":" &
                                       Me.GetType.ToString)
        _RedimensionarNet = tamaño
        _IdiomaTraductor = idiomaTrad
        _NombreAplicacion = _Disco & _Procesador
        ' obtenerNombreBD needs cnn_principal_aplicacion, so the connection is assigned before it.
        Call AbroConexionInformes()
        _BaseDatos_Nombre_Base = obtenerNombreBD()
        ' lanzarPrincipal goes last because it uses the coloring, resizing and language values set
        ' above.
        lanzarPrincipal()

    End Sub
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String,
                   ByVal idiomaTrad As String)
        cnn_principal_aplicacion = conexion
        _ConexionNet = New ConexionNet(cnn_principal_aplicacion)
        _Disco = disco
        _Procesador = proc
        _ColorearNet = New ColorearNet(cnn_principal_aplicacion, _Disco, _Procesador,
                                       Reflection.Assembly.GetExecutingAssembly().GetName.Name & ":" &
                                       Me.GetType.ToString)
        _RedimensionarNet = New RedimensionarNet(cnn_principal_aplicacion, _Disco, _Procesador)
        _IdiomaTraductor = idiomaTrad
        _NombreAplicacion = _Disco & _Procesador
        Call AbroConexionInformes()
        _BaseDatos_Nombre_Base = obtenerNombreBD()
        lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' Disk and processor must be read first, since RedimensionarNet, ColorearNet and the
    ''' application name are all built from them.
    ''' </summary>
    Public Sub New()
        Me.ObtenerDisco_Procesador(_Disco, _Procesador)
        _ConexionNet = ConexionNet.AbrirConexion
        cnn_principal_aplicacion = _ConexionNet._conexion

        _RedimensionarNet = New RedimensionarNet(cnn_principal_aplicacion, _Disco, _Procesador)
        _ColorearNet = New ColorearNet(cnn_principal_aplicacion, _Disco, _Procesador,
                                       Reflection.Assembly.GetExecutingAssembly().GetName.Name & ":" &
                                       Me.GetType.ToString)
        _NombreAplicacion = _Disco & _Procesador
        Call AbroConexionInformes()
        _BaseDatos_Nombre_Base = obtenerNombreBD()


        _IdiomaTraductor = "N"
        Dim t As DataTableReader = _ConexionNet.ConsultaBD_DataTableReader("SELECT CODIGO_IDIOMA FROM USUARIOS WHERE NOMBRE_USUARIO = ''")
        If t.Read Then
            ' A Null language code falls back to "N", which skips translation.
            _IdiomaTraductor = IIf(IsDBNull(t.Item("CODIGO_IDIOMA")), "N", t.Item("CODIGO_IDIOMA"))
        End If
        lanzarPrincipal()
    End Sub

#End Region
    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////////////////////////////
    'Subrutina de carga del formulario, será cada uno de los formularios que tengamos

#Region "Carga del formulario"
    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles Me.Load
        _ConexionNet = New ConexionNet(cnn_principal_aplicacion)

        Call PantallaInicial()

        'Chequeamos si la sucursal ha hecho previamente alguna copia de seguridad
        'Moción 6/17. Aún no ha hecho una copia de seguridad. 
        'Si en la tabla de parámetros aparece un valor de S en este campo habría que sacar aquí
        'un formulario para que indicase cuál va a ser la primera factura que tendrá en esta sucursal.
        Dim Rd As DataTableReader = _ConexionNet.ConsultaBD_DataTableReader("SELECT IDFUERAINSTALACIONES FROM PARAMETROS")
        If Rd.Read Then
            _Obvientos = IIf(IsDBNull(Rd.Item("IDFUERAINSTALACIONES")), "", Rd.Item("IDFUERAINSTALACIONES"))
        End If
        Rd.Close()
        ' The flag is compared case-insensitively. With no row or a Null value it stays "", and
        ' the numbering boxes stay hidden.
        If _Obvientos.ToLower = "s" Then
            Me.GroupBox1.Visible = True
            Me.lb_ultimonumero.Text = "Ultimo número " & Me.UltimoNumFactura()
            Me.lblUltimoRect.Text = "Ultimo número " & Me.UltimoNumRect()
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Función que nos recupera el mayor número de factura, en caso de no haberse hecho ninguna factura nos devolverá 0
    ''' </summary>
    ''' <returns></returns>
    Public Function UltimoNumFactura() As Long
        Dim VlTotalPercibo As Long = 0
        Dim RsModificar As DataTableReader

        RsModificar = _ConexionNet.ConsultaBD_DataTableReader("SELECT MAX(NUMERO_FACTURACION) FROM CABECERA_FACTURACION")

        If RsModificar.Read Then
            ' The key must match the column name the provider gives to an unaliased MAX
            ' expression. If the query gets an alias, this key has to change with it. An empty
            ' table gives MAX = Null, which becomes 0.
            VlTotalPercibo = IIf(IsDBNull(RsModificar.Item("EXPR1000")), 0, RsModificar.Item("EXPR1000"))
        End If
        UltimoNumFactura = VlTotalPercibo
    End Function

    Public Function UltimoNumRect() As Long
        Dim VlTotalPercibo As Long = 0
        Dim RsModificar As DataTableReader

        RsModificar = _ConexionNet.ConsultaBD_DataTableReader("SELECT MAX(NUMERO_RECTIFICATIVO) FROM CABECERA_FACTURACION_RECTIFICADA")

        If RsModificar.Read Then
            ' Same rule as in UltimoNumFactura: the key follows the provider's name for the
            ' unaliased MAX. With no credit notes the result is 0.
            VlTotalPercibo = IIf(IsDBNull(RsModificar.Item("EXPR1000")), 0, RsModificar.Item("EXPR1000"))
        End If
        UltimoNumRect = VlTotalPercibo
    End Function

    ''' <summary>
    ''' Escribe el número en el archivo indicado a través de un archivo temporal.
    ''' </summary>
    ''' <returns>Nos indica si el archivo se ha escrito correctamente</returns>
    Public Function crearArchivo(ByVal ruta As String, ByVal numero As Integer) As Boolean
        Try
            Dim texto As String = numero.ToString(CultureInfo.InvariantCulture)
            ' The regex rejects negative numbers because ToString keeps the sign. For example, -5
            ' becomes "-5", which fails, while 0 becomes "0" and is written.
            If Not Regex.IsMatch(texto, "^[0-9]+$") Then
                Return False
            End If
            Dim carpeta As String = Path.GetDirectoryName(ruta)
            If Not String.IsNullOrEmpty(carpeta) AndAlso Not Directory.Exists(carpeta) Then
                Directory.CreateDirectory(carpeta)
            End If
            ' The number is written to "<ruta>.tmp" first, so a failed write leaves the existing
            ' file as it was.
            Dim temporal As String = ruta & ".tmp"
            File.WriteAllText(temporal, texto, Encoding.ASCII)
            ' File.Move throws if the target exists, so the old file is removed just before the
            ' move.
            If File.Exists(ruta) Then File.Delete(ruta)
            File.Move(temporal, ruta)
            Return True
        Catch ex As Exception
            ' Any IO failure is reported as False rather than thrown.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lee el número guardado en el archivo indicado.
    ''' </summary>
    ''' <returns>Nos indica si se ha podido leer un número válido</returns>
    Public Function LeerNumeroFactura(ByVal ruta As String, ByRef numero As Integer) As Boolean
        Try
            If Not File.Exists(ruta) Then
                Return False
            End If
            ' Trim drops a trailing newline or spaces around the digits.
            Dim texto As String = File.ReadAllText(ruta, Encoding.ASCII).Trim()
            If Regex.IsMatch(texto, "^[0-9]+$") Then
                ' NumberStyles.None accepts only digits. A value above Integer.MaxValue, such as
                ' "3000000000", makes TryParse return False and set numero to 0.
                Return Integer.TryParse(texto, NumberStyles.None, CultureInfo.InvariantCulture, numero)
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Llama a la función crearArchivo y pasa el número de factura y el número de rectificativo al campo donde luego lo cargará 
    ''' toda la facturación. 
    ''' </summary>
    ''' <returns>Nos indica si la funcion se ha ejecutado correctamente</returns>
    '''esta funcion guarda los valores de factura y rectificativo del formulario
    ''' para pasarlo a su campo y que luego lo cargue toda la facturacion
    Public Function guardarNumeroFactura() As Boolean
        ' An empty box leaves its file untouched. The text must be digits: CLng throws on anything
        ' else, and CInt throws on values past Integer.MaxValue.
        Dim numFactura As Integer
        guardarNumeroFactura = True
        If ((txtNumFacInicial.Text.Length > 0)) Then
            ' The new number must be strictly greater than the stored maximum. If the last invoice
            ' is 150, then 151 is accepted and 150 is rejected.
            If CLng(txtNumFacInicial.Text) > UltimoNumFactura() Then
                numFactura = CInt(txtNumFacInicial.Text)
                Call crearArchivo(Application.StartupPath & "\numeroFactura.txt", numFactura)
                guardarNumeroFactura = True
            Else
                guardarNumeroFactura = False
                Dim result As MsgBoxResult = MsgBox("El número de factura debe de ser superior al ultimo número de la base.", MsgBoxStyle.Information, "Error")
            End If
        End If

        Dim numRectificativo As Integer

        If ((txtNumRectInicial.Text.Length > 0)) Then
            If CLng(txtNumRectInicial.Text) > UltimoNumRect() Then
                numRectificativo = CInt(txtNumRectInicial.Text)
                Call crearArchivo(Application.StartupPath & "\numeroRectificativo.txt", numRectificativo)
                guardarNumeroFactura = True
            Else
                guardarNumeroFactura = False
                Dim result As MsgBoxResult = MsgBox("El número de factura debe de ser superior al ultimo número de la base.", MsgBoxStyle.Information, "Error rectificativo")
            End If
        End If
    End Function

    Public Sub PantallaInicial()

        Me.panel_copia.BackColor = Me._ColorPadre

        'Aquí colocaré primero en alto y ancho a 0 el panel y luego transcurrido un segundo lo iré ampliando.
        'Esto lo hago así para dar un efecto visual de aparición desde la esquina inferior derecha
        ' a la pantalla transcurrido un tiempo.
        'Estableceremos una posición incial y final del lado izquierdo y la extensión final y la iremos variando 

        Me.panel_copia.Top = Me.lb_stopaneles.Top
        Me.panel_copia.Left = Me.lb_stopaneles.Left

        Me.Panel_restaurar.Top = Me.lb_sto2.Top
        Me.Panel_restaurar.Left = Me.lb_sto2.Left

        '-- Colocamos la barra separadora inferior y damos valor a su tag con las coordenadas x y una etiqueta 
        '-- por sino se volviese a desmaximizar el formulario
        '-- Como el tamaño del tag lo ajustamos con la barra separadora superior
        Me.SeparacionInferior.Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.SeparacionInferior.Size.Height - 20

        Me.Label19.Left = Me.PictureBox2.Left + Me.PictureBox2.Width
        'cambiamos los colores a las labels , estas variables se ponen en el script: redimension.vb 
        '-- de tal modo que en cada formulario iniciemos estas dimensiones y variables


        Me.LineaHorizontal1.ColorLinea = _ColorearNet.ObtenerColor_Barras

        'Formularios no vinculados a ningun cliente final deben de tener solo un registro en la tabla de parametros
        'Recogemos, por el momento, aunque sea trivial el centro de coste sobre el que se conectara no en la tabla centro de coste.

        Dim Rs As DataTableReader = _ConexionNet.ConsultaBD_DataTableReader("SELECT DISTINCT PROCESADOR FROM BD_PROCESADOR WHERE DISCO & IDPROCESADOR = '" & Replace(_Disco & _Procesador, "'", "''") & "'")

        If Rs.Read Then
            ' With no matching row, or with Null, _Sto_sep stays -1, and that value is then passed
            ' when logging the backup.
            _Sto_sep = IIf(IsDBNull(Rs.Item("PROCESADOR")), -1, Rs.Item("PROCESADOR"))
        End If
        Rs.Close()

    End Sub


    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub bt_hacercopia_Click(sender As Object, e As EventArgs) Handles bt_hacercopia.Click
        Me.panel_copia.Visible = False
        hacerCopia()
    End Sub

    Private Sub hacerCopia()
        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so 2 selects "All files".
        saveFileDialog1.FilterIndex = 2
        saveFileDialog1.RestoreDirectory = True

        saveFileDialog1.FileName = _BaseDatos_Nombre_Base & ".bak"
        saveFileDialog1.DefaultExt = ".bak"

        If saveFileDialog1.ShowDialog() = DialogResult.OK Then


            If saveFileDialog1.FileName.Length > 0 Then

                ' The DotNetZip constructor reads an existing file of this name as an archive.
                ' Deleting it first means Save writes only the entries added below, not those plus
                ' the old ones.
                If System.IO.File.Exists(saveFileDialog1.FileName) Then
                    FileSystem.Kill(saveFileDialog1.FileName)
                End If


                comprimir(saveFileDialog1.FileName)
            End If
        End If
        Me.panel_copia.Visible = True
    End Sub

    Private Sub comprimir(ByVal nombreArchivoZip As String)


        ' The backup is a zip archive even though the dialog offers a .bak name.
        Dim Zip_actualizacion As New ZipFile(nombreArchivoZip)
        ' The empty directory argument puts each file at the archive root under its bare file
        ' name.
        ' Fuera de Windows una ruta C:\... de la conexión es el fichero de ese nombre en la carpeta de datos (CARPETA_DATOS).
        Dim baseDatos As String = cnn_principal_aplicacion.DataSource
        If Not File.Exists(baseDatos) Then baseDatos = Path.Combine(If(Environment.GetEnvironmentVariable("CARPETA_DATOS"), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "datos")), Path.GetFileName(baseDatos.Replace("\", "/")))
        Zip_actualizacion.AddFile(baseDatos, "")

        ' When nombreAplicacion returns "", this path is the AppData folder itself. File.Exists is
        ' False for a folder, so no executable is added.
        If System.IO.File.Exists(Application.StartupPath & "\AppData\" & nombreAplicacion()) Then
            Dim e As ZipEntry = Zip_actualizacion.AddFile(Application.StartupPath & "\AppData\" & nombreAplicacion(), "")
        End If

        If System.IO.File.Exists(Application.StartupPath & "\AppData\" & _BaseDatos_Nombre_Base & "_informes.mdb") Then
            Zip_actualizacion.AddFile(Application.StartupPath & "\AppData\" & _BaseDatos_Nombre_Base & "_informes.mdb", "")
        End If


        Zip_actualizacion.Save()

        MsgBox("La copia de la base de datos ha sido creado satisfactoriamente",
             MsgBoxStyle.Information, "Aviso")

        _ConexionNet.GenerarIncidencia("Hacer copia de seguridad", "", "", "", 123, _Sto_sep, "Se ha hecho una copia de seguridad de la base de datos el día. " & Date.Now.ToString("dd/MM/yyyy"))

    End Sub


    Private Function nombreAplicacion() As String
        nombreAplicacion = ""
        Dim _NombreZIp As String = ""
        Select Case _BaseDatos_Nombre_Base
            Case "DA1"
                _NombreZIp = "BMWFT.Exe"
            Case "DASX"
                _NombreZIp = "NissanFT.exe"
            Case "BASEA5"
                _NombreZIp = "Jaguar_BDS.exe"
            Case "DANMB"
                _NombreZIp = "BMWFT.Exe"
            Case "DALR"
                _NombreZIp = "BMWFT.Exe"
            Case "DALANCIA"
                _NombreZIp = "BMWFT.Exe"
        End Select
        nombreAplicacion = _NombreZIp
    End Function


    Private Sub bt_restaurarcopia_Click(sender As Object, e As EventArgs) Handles bt_restaurarcopia.Click
        Me.panel_copia.Visible = False
        ' Salir is hidden while the restore panel is open. Only Aceptar or Cancelar bring it back.
        Me.Panel_restaurar.Visible = True
        Me.bt_salir.Visible = False
        'Llamo a la pantalla de rectificar


        Call txtNumFacInicial.Focus()
    End Sub

    Private Sub bt_aceptar_Click(sender As Object, e As EventArgs) Handles bt_aceptar.Click
        Me.panel_copia.Visible = False
        _Tipo_copia = "COPIAEXTERIOR"
        'Si no ha dado como buena la factura 
        'mandamos mensaje y salimos
        If UCase(Application.StartupPath & "\AppData\" & _BaseDatos_Nombre_Base & ".mdb") = UCase(cnn_principal_aplicacion.DataSource) Then
            If _Obvientos.ToLower = "s" Then
                'Si no llegamos a hacer ninguna copia todavía
                If Not guardarNumeroFactura() Then
                    Exit Sub
                End If
            End If

            ' The folder holding restaurarCopia.cmd decides whether the backup is looked for
            ' beside the program or one level up.
            If System.IO.File.Exists(Application.StartupPath & "\Formularios\restaurarCopia.cmd") Then
                ' Process.Start on a .bak path opens it with whatever program Windows associates
                ' with that extension. It throws if the file does not exist.
                Call Process.Start(Path.Combine(Application.StartupPath, "Copias_de_Seguridad", _BaseDatos_Nombre_Base & ".bak"))
            Else
                Call Process.Start(Path.Combine(Application.StartupPath, "..", "Copias_de_Seguridad", _BaseDatos_Nombre_Base & ".bak"))
            End If
            'Salimos del programa y cuando entre de nuevo le cargaremos la última factura y rectificativo que teníamos para que siga por ahí
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            Dim result As MsgBoxResult = MsgBox("Debe de cambiar la conexion a la de su sucursal particular para poder realizar la copia de seguridad.", MsgBoxStyle.Information, "Error conexion")
        End If
        Me.panel_copia.Visible = True
        Me.Panel_restaurar.Visible = False
        Me.bt_salir.Visible = True
    End Sub

    Private Sub bt_cancelar_Click(sender As Object, e As EventArgs) Handles bt_cancelar.Click
        Panel_restaurar.Visible = False
        Me.panel_copia.Visible = True
        Me.bt_salir.Visible = True
    End Sub

    Private Sub SeparacionSuperior_Paint(sender As Object, e As PaintEventArgs) Handles SeparacionSuperior.Paint

    End Sub

    Public Sub ObtenerUsuarioAplicacion()

        ''Buscamos al usuario, coletilla, nombre de cliente final que tiene asignado
        Dim RD As DataTableReader = _ConexionNet.ConsultaBD_DataTableReader("SELECT DISTINCT PROCESADOR FROM BD_PROCESADOR WHERE DISCO & IDPROCESADOR = '" & Replace(_Disco & _Procesador, "'", "''") & "'")


        ' When PROCESADOR is an empty string, index_User keeps its previous value.
        If RD.Read Then
            If IsDBNull(RD.Item("PROCESADOR")) Then
                index_User = ""
            ElseIf RD.Item("PROCESADOR").ToString.Length > 0 Then
                index_User = ObtenerCodigoUsuario(CInt(RD.Item("PROCESADOR")))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Funcion que recibe el codigo del usuario y nos devuelve el nombre del usuario asi como iniciales que utiliza para
    ''' trabajar 
    ''' </summary>
    ''' <param name="_Index"></param>
    ''' <returns></returns>
    ''' <remarks>Ojo añade un separador para el nombre y las iniciales para poder usarlo en el combo que está en la pantalla de facturación y ay se quita el nombre para poder solo sacar las iniciales y ponerlo en el combo.</remarks>
    Private Function ObtenerCodigoUsuario(ByVal _Index As Integer) As String

        ObtenerCodigoUsuario = ""

        Dim Rs As DataTableReader = _ConexionNet.ConsultaBD_DataTableReader("Select * from Usuarios_STOSEP where ID_USUARIO_STOSEP = " & _Index)
        If Rs.Read Then
            ObtenerCodigoUsuario = Rs.Item("IDFUERAINSTALACIONES") & " - " & Rs.Item("INICIALES")
        End If
    End Function

    ''' <summary>
    ''' Every activation moves focus to the invoice box, even while the restore panel is hidden.
    ''' </summary>
    Private Sub frmPrincipal_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        'Si al cerrarse o desmaximizarse el formulario ponemos el puntero en ese Tag,
        'el campo tendrá el foco y el usuario no podrá moverse donde quiera
        Dim foc As Boolean = Me.txtNumFacInicial.Focus
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A bare program name is resolved by the shell. If nothing is found, Process.Start throws.
        Dim Iniciar As System.Diagnostics.Process = System.Diagnostics.Process.Start("CONV_copia_Seguridad")
    End Sub

    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String,
                       ByVal idiomaTrad As String) As frmPrincipal
        Get
            ' Only the first call uses the arguments. Later calls ignore them and bring the
            ' existing form forward.
            If _Instancia Is Nothing Then
                _Instancia = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else
                _Instancia.Activate()
            End If
            Return _Instancia
        End Get
    End Property

    ''' <summary>
    ''' InitializeComponent runs here, not in the constructors' own body. Coloring, resizing and
    ''' translation need the controls to exist, so they must come after it.
    ''' </summary>
    Public Sub lanzarPrincipal()

        InitializeComponent()
        '////////////////////////////////////////////////////////////////////////////////////////////////////////
        'Primero coloreamos el formulario
        Call _ColorearNet.ColorearFormulario(Me)
        '////////////////////////////////////////////////////////////////////////////////////////////////////////
        'Ajusta el tamaño del formulario a la resolucion con que se ejecuta
        'Se da de alta el formulario en la base de datos o se obtienes los datos del formulario

        Me._RedimensionarNet.ObtenerDimensiones(_Ancho_formulario, _Alto_formulario)
        ' The size after scaling is stored so that the next ResizeEnd scales from it.
        Me._RedimensionarNet.CambiarTamaño(Me, Me.Width, Me.Height, _Ancho_formulario, _Alto_formulario, True)
        _Ancho_formulario = Me.Width
        _Alto_formulario = Me.Height
        '////////////////////////////////////////////////////////////////////////////////////////////////////////
        'Traducimos el formulario
        Call Idiomas_del_traductor()
        _ColorBoton = _ColorearNet.Obtenercolorletra
        _ColorHijo = _ColorearNet.ObtenercolorHijo
        _ColorPadre = _ColorearNet.ObtenerColorPadre
        _ColorMarcoBoton = _ColorearNet.ObtenerColor_MarcoBoton
        _ColorFondoBoton = _ColorearNet.ObtenercolorFondoBoton
        _ColorLetra = _ColorearNet.Obtenercolorletra

    End Sub

    ''' <summary>
    ''' Idioma elegido por el usuario, pegunto a la base de datos cual es su idioma y traduzco
    ''' </summary>
    ''' <remarks>Si el idioma es "N" no tengo que traducir nada</remarks>
    Private Sub Idiomas_del_traductor()

        ' "N" means the form keeps its designer texts.
        If _IdiomaTraductor <> "N" Then
            _Idiomas = New IdiomasNet()
            Call _Idiomas.TraducirFormulario(cnn_principal_aplicacion, Me)
        End If
    End Sub

    ''' <summary>
    ''' Cargamos la base de datos del cliente.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AbroConexionInformes()
        'Aqui seguramente tenga que modificar la cadena de conexion dependiendo del tipo de conexion que tengan nuestros usuarios
        'en lugar de cnn_principal_aplicacion
        Dim strconexion As String
        strconexion = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=RUTA_BD_INFORMES"
        cnn_informes_crystal = New OleDb.OleDbConnection(strconexion)

    End Sub

    ''' <summary>
    ''' cargamos la base de datos del cliente.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ObtenernuevoFichero()
        Dim dlgAbrir As New OpenFileDialog()

        dlgAbrir.Title = "Selecciona BD MDB "
        dlgAbrir.InitialDirectory = "C:\Copias_de_Seguridad\"
        dlgAbrir.Filter = "backup files (*.mdb)|*.mdb|All files (*.*)|*.*"
        ' As in hacerCopia, index 2 is the "All files" entry.
        dlgAbrir.FilterIndex() = 2
        dlgAbrir.RestoreDirectory() = True

        If dlgAbrir.ShowDialog() = DialogResult.OK Then
            Try
                Dim nombre_archivo As String = dlgAbrir.FileName
                If nombre_archivo.Length > 0 Then
                    Dim codigoaplicacion As String = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & nombre_archivo
                    cnn_principal_aplicacion = New OleDb.OleDbConnection(codigoaplicacion)
                    Try
                        cnn_principal_aplicacion.Open()
                    Catch ex As Exception
                        ' El archivo está bloqueado
                        ' Por cualquier motivo
                    End Try
                End If
            Catch ex As Exception
                Dim resultado As DialogResult = MessageBox.Show("Error: No se puede leer el archivo desde el destino. " + ex.Message)
            End Try
        Else
            ' El usuario ha cancelado el cuadro de diálogo
        End If
    End Sub

    ''' <summary>
    ''' Obtenemos el nombre de la base de datos a partir de la conexión principal
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""
        ' The name is the file name up to its first dot. For example, "C:\Datos\DA1.mdb" gives
        ' "DA1", and "a.b.mdb" gives "a".
        nombre = Split(Path.GetFileName(cnn_principal_aplicacion.DataSource), ".")(0)
        ' With a SQL Server OLE DB provider, the catalog name replaces the file-based name.
        If LCase(cnn_principal_aplicacion.ConnectionString).Contains("sqloledb") Or LCase(cnn_principal_aplicacion.ConnectionString).Contains("sqlncli") Then
            nombre = cnn_principal_aplicacion.Database
        End If
        ' The result is always upper case, and this name feeds the backup file name, the side-file
        ' paths and the restore path check.
        Return UCase(nombre)
    End Function

    ''' <summary>
    ''' Obtenemos el nombre dle disco y del procesador
    ''' </summary>
    ''' <param name="disco">Nombre del disco duro objeto de trabajo</param>
    ''' <param name="procesador">Número de clave del centro de trabajo</param>

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)

        disco = ""
        procesador = ""

        Dim strconexion As String = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=RUTA_BD_STOSEP"
        Dim cnn_stosep As OleDb.OleDbConnection = New OleDb.OleDbConnection(strconexion)

        cnn_stosep.Open()

        Try
            Dim conexionStosep As ConexionNet = New ConexionNet(cnn_stosep)

            ''Buscamos al usuario, coletilla, nombre de cliente final que tiene asignado
            Dim RD As DataTableReader = conexionStosep.ConsultaBD_DataTableReader("Select Disco,Centro_de_Trabajo from Arrancar_Programa")

            ' Only the first row is used. With no rows, disco and procesador stay "".
            If RD.Read Then

                disco = RD("Disco")
                procesador = RD("Centro_de_Trabajo")

            End If

        Finally
            cnn_stosep.Close()
        End Try


    End Sub

    Private Sub frmPrincipal_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        ' This captures the size before the user drags, which ResizeEnd uses as the starting size.
        _Ancho_formulario = Me.Width
        _Alto_formulario = Me.Height

    End Sub

    Private Sub frmPrincipal_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Dim nuevo_ancho As Double = Me.Width
        Dim nuevo_alto As Double = Me.Height
        '////////////////////////////////////////////////////////////////////////////////////////////////
        ' Aqui el nuevo redimensionamiento de la pantalla
        '////////////////////////////////////////////////////////////////////////////////////////////////

        Me.Width = _Ancho_formulario
        Me.Height = _Alto_formulario
        Me._RedimensionarNet.CambiarTamaño(Me, _Ancho_formulario, _Alto_formulario, nuevo_ancho, nuevo_alto, True)
        _Ancho_formulario = Me.Width
        _Alto_formulario = Me.Height


    End Sub

    Private Sub frmPrincipal_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub

    ''' <summary>
    ''' Disabling on the first tick makes each enable fire once, after 5000 ms.
    ''' </summary>
    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        'Paramos el Timer
        tmrIdiomas.Enabled = False

    End Sub
End Class
