' Shows a help menu whose buttons open a manual form, a help web page, a support contact page or a
' chat link, with the targets picked from the connected PostgreSQL database name. Callers reach it
' through the shared Instance property, which keeps one open copy and clears it when the form
' closes. Each constructor stores the connection and naming values, reads the uppercased database
' name and prepares colouring, then builds, colours and resizes the controls. The parameterized
' constructor also translates them afterwards. The stored database name then drives the lookups
' behind the web and contact buttons.
Imports Npgsql
Public Class frmMenuAyuda
#Region " Declaracion Variables "
  'Declaración de Variables generales de usuario
  Private conexion_ As NpgsqlConnection
  Private ConexionBD_ As ConexionBD


  Private nombreDisco_ As String 'Para nombre del disco
    Private procHijo_ As String 'Para poner nombre al formulario
    Private gB_Redimensionar As Redimensionar
    ''' <summary>
    ''' Holds the database name already uppercased by obtenerNombreBD, so the uppercase literals in
    ''' the lookups and Contains tests below can match it.
    ''' </summary>
    Private NombreEmpresa_ As String = ""
    Private gs_CodArt_ As String = ""
    Private gs_Descrip_ As String = ""
    Private gcolores As Colorear
    Private porcentajeAncho_ As Double
    Private porcentajeAlto_ As Double
    Private IdiomaTrad_ As String                     'Recoge el valor del idioma actual del usuario
    Private traduce As Idiomas
    Private nombreForm_ As String
#End Region

  ''' <summary>
  ''' Single open copy handed out by Instance; FormClosing sets it back to Nothing.
  ''' </summary>
  Private Shared m_Instance As frmMenuAyuda

  ''' <summary>
  ''' When a copy already exists, the new arguments are ignored and that copy is only brought to the
  ''' front. Once it has closed, the next call builds a fresh form with the arguments given.
  ''' </summary>
  Public Shared ReadOnly Property Instance(ByVal conexion As NpgsqlConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String) As frmMenuAyuda
    Get
      If m_Instance Is Nothing Then
        m_Instance = New frmMenuAyuda(conexion, disco, proc, tamaño, idiomaTrad)
      Else
        m_Instance.Activate()
      End If
      Return m_Instance
    End Get
  End Property

  Public Sub New(ByVal conexion As NpgsqlConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String)
    conexion_ = conexion
    nombreDisco_ = disco                         'Se asigna el valor del nombre del disco al inicializar el formulario frm_Principal
    procHijo_ = proc                        'Se asigna el proceso del formulario al inicializar el formulario frm_Principal
    gB_Redimensionar = tamaño
    IdiomaTrad_ = idiomaTrad
    ' Joins the disk name and process name, so "A" and "_B" give "A_B".
    Me.nombreForm_ = Me.nombreDisco_ + Me.procHijo_
    ' Declara la Variable con la ConexionBD a BBDD
    ConexionBD_ = New ConexionBD(Me.conexion_)
    ' Needs conexion_ set first, since obtenerNombreBD reads the connection's database name.
    Me.NombreEmpresa_ = obtenerNombreBD()

    ' Colorear must exist before lanzarPrincipal, which uses it to colour the form.
    gcolores = New Colorear(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + "." + Me.GetType().ToString)

    lanzarPrincipal()
    ' Runs after lanzarPrincipal because translation works on controls that InitializeComponent
    ' has just created.
    CargarIdioma_formulario()
  End Sub

  ''' <summary>
  ''' Opens its own connection through ConexionBD and builds its own resizer from fixed disk and
  ''' process names, instead of taking them from a caller.
  ''' </summary>
  Public Sub New()
        nombreDisco_ = "Valor_año"
        procHijo_ = "_frmMenuAyuda"
        ' Declara la Variable con la ConexionBD a BBDD
        ConexionBD_ = ConexionBD.AbrirConexion()
        conexion_ = ConexionBD_._conexion

    gB_Redimensionar = New Redimensionar(conexion_, nombreDisco_, procHijo_)

    gcolores = New Colorear(conexion_, nombreDisco_, procHijo_, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + "." + Me.GetType().ToString)

    Me.NombreEmpresa_ = obtenerNombreBD()

    lanzarPrincipal()
    End Sub




  Public Sub lanzarPrincipal()
    InitializeComponent()
    'hace que se pongan los colores del formulario
    gcolores.ColorearFormulario(Me)
    ' Scales the form against the primary screen's working area, which leaves out the taskbar.
    gB_Redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height, True)
  End Sub
  Public Function obtenerNombreBD() As String
    Dim nombre_BBDD As String = ""

    ' Database is the catalog name on the Npgsql connection, so the result depends on which
    ' database the caller connected to.
    nombre_BBDD = conexion_.Database
    Return UCase(nombre_BBDD)


  End Function

  Private Sub CargarIdioma_formulario()
    'Traducción del formulario con el idioma del usuario
    If IdiomaTrad_ <> "Inglés" Then
      traduce = New Idiomas
      traduce.TraducirFormulario(conexion_, Me)
    End If
  End Sub


#Region " BOTONES MENÚ "
  Private Sub frmMenuAyuda_Load(sender As Object, e As EventArgs) Handles MyBase.Load

  End Sub

#End Region

#Region " FUNCIONES EMPRESA "

  ''' <summary>
  ''' Turns the database name into a display label, for example "empresa05" gives "EMPRESA05" and
  ''' then "Empresa 05". A name matching no case comes back unchanged in uppercase.
  ''' </summary>
  Friend Function obtenerNombreEmpresa() As String
    Dim nombre As String = UCase(NombreEmpresa_)

    Select Case nombre
      Case "EMPRESA01"
        nombre = "Empresa 01"
      Case "TORVINEX"
        nombre = "Empresa 02"
      Case "EMPRESA03"
        nombre = "Empresa 03"
      Case "EMPRESA04"
        nombre = "Empresa 04"
      Case "EMPRESA05"
        nombre = "Empresa 05"
      Case "EMPRESA06"
        nombre = "Empresa 06"
      Case "EMPRESA07"
        nombre = "Empresa 07"
      Case "EMPRESA08"
        nombre = "Empresa 08"
      Case "EMPRESA09"
        nombre = "Empresa 09"
      Case "EMPRESA10"
        nombre = "Empresa 10"
      Case "EMPRESA11"
        nombre = "Empresa 11"
      Case "EMPRESA12"
        nombre = "Empresa 12"
      Case "EMPRESA13"
        nombre = "Empresa 13"
      Case "EMPRESA14"
        nombre = "Empresa 14"
      Case "EMPRESA15"
        nombre = "Empresa 15"
      Case "EMPRESA16"
        nombre = "Empresa 16"
      Case "EMPRESA17"
        nombre = "Empresa 17"
      Case "EMPRESA18"
        nombre = "Empresa 18"
      Case "EMPRESA19"
        nombre = "Empresa 19"
      Case "EMPRESA20"
        nombre = "Empresa 20"
      Case "EMPRESA21"
        nombre = "Empresa 21"
      Case "EMPRESA22"
        nombre = "Empresa 22"
      Case "EMPRESA23"
        nombre = "Empresa 23"
      Case "EMPRESA24"
        nombre = "Empresa 24"
      Case "EMPRESA25"
        nombre = "Empresa 25"
      Case "EMPRESA26"
        nombre = "Empresa 26"
      Case "EMPRESA27"
        nombre = "Empresa 27"
    End Select

    Return nombre
  End Function

  ''' <summary>
  ''' Despite its name, this returns a path segment for the help site. Several names share one
  ''' segment, for example "EMPRESA14", "EMPRESA18" and "EMPRESA21" all give "ruta4/". An unmatched
  ''' name comes back as the uppercased name itself, with no trailing slash.
  ''' </summary>
  Friend Function obtener_idiomaActual() As String
    Dim ruta As String = UCase(NombreEmpresa_)

    Select Case ruta
      Case "EMPRESA01"
        ruta = "ruta1/"
      Case "TORVINEX"
        ruta = "ruta2/"
      Case "EMPRESA03"
        ruta = "ruta3/"
      Case "EMPRESA04"
        ruta = "ruta3/"
      Case "EMPRESA05"
        ruta = "ruta2/"
      Case "EMPRESA06"
        ruta = "ruta1/"
      Case "EMPRESA07"
        ruta = "ruta2/"
      Case "EMPRESA08"
        ruta = "ruta3/"
      Case "EMPRESA09"
        ruta = "ruta1/"
      Case "EMPRESA10"
        ruta = "ruta3/"
      Case "EMPRESA11"
        ruta = "ruta2/"
      Case "EMPRESA12"
        ruta = "ruta2/"
      Case "EMPRESA13"
        ruta = "ruta1/"
      Case "EMPRESA14"
        ruta = "ruta4/"
      Case "EMPRESA15"
        ruta = "ruta5/"
      Case "EMPRESA16"
        ruta = "ruta5/"
      Case "EMPRESA17"
        ruta = "ruta6/"
      Case "EMPRESA18"
        ruta = "ruta4/"
      Case "EMPRESA19"
        ruta = "ruta6/"
      Case "EMPRESA20"
        ruta = "ruta5/"
      Case "EMPRESA21"
        ruta = "ruta4/"
      Case "EMPRESA22"
        ruta = "ruta5/"
      Case "EMPRESA23"
        ruta = "ruta6/"
      Case "EMPRESA24"
        ruta = "ruta6/"
      Case "EMPRESA25"
        ruta = "ruta4/"
      Case "EMPRESA26"
        ruta = "ruta5/"
      Case "EMPRESA27"
        ruta = "ruta6/"
      Case "EMPRESA28"
        ruta = "ruta7/"
      Case "EMPRESA29"
        ruta = "ruta7/"
      Case "EMPRESA30"
        ruta = "ruta7/"
      Case "EMPRESA31"
        ruta = "ruta7/"
      Case "EMPRESA32"
        ruta = "ruta8/"
      Case "EMPRESA33"
        ruta = "ruta8/"
      Case "EMPRESA34"
        ruta = "ruta9/"
      Case "EMPRESA35"
        ruta = "ruta9/"
      Case "EMPRESA36"
        ruta = "ruta8/"
      Case "EMPRESA37"
        ruta = "ruta9/"
      Case "EMPRESA38"
        ruta = "ruta7/"
      Case "EMPRESA39"
        ruta = "ruta9/"
      Case "EMPRESA40"
        ruta = "ruta8/"
    End Select

    Return ruta
  End Function

#End Region


#Region " ROUTINE: Quit Form "


  Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
    Me.Close()

  End Sub

#End Region
#Region "FORM_CLOSING"
  ''' <summary>
  ''' Clearing the shared reference lets Instance build a new form next time, instead of activating
  ''' one that has been disposed.
  ''' </summary>
  Private Sub frmMenuAyuda_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
    m_Instance = Nothing
  End Sub
#End Region

#Region " BOTONES DE AYUDA "

  Private Sub cmdManual_Click(sender As Object, e As EventArgs) Handles cmdManual.Click
    ' Builds a new resizer here instead of reusing the form's own one; it shadows the field of the
    ' same name.
    Dim gB_Redimensionar As New Redimensionar(Me.conexion_, Me.nombreDisco_, Me.procHijo_)
    Dim Manual As frmArbol
    ' frmArbol is reached through its own Instance property, so repeated clicks reuse an open
    ' manual form.
    Manual = frmArbol.Instance(Me.conexion_, Me.nombreDisco_, Me.procHijo_, gB_Redimensionar, Me.IdiomaTrad_)
    Manual.Show()

  End Sub

  Private Sub cmdOnline_Click(sender As Object, e As EventArgs) Handles cmdOnline.Click
    Dim w As String = "http://www.ayuda.example/codigo-de-barras/"
    Dim pagina As Process

    '-------PÁGINA WEB DE TORVINEX----
    w = w + obtener_idiomaActual()
    ' Starting a process with an address opens it in the system's default handler, usually the
    ' browser.
    pagina = Process.Start(w)

  End Sub

  Private Sub cmdFormulario_Click(sender As Object, e As EventArgs) Handles cmdFormulario.Click
    Dim url As String = "https://soporte.ayuda.example"

    ' TORVINEX is tested first, so a name containing both words gets the TORVINEX form. Any other
    ' name keeps the default support address.
    If (NombreEmpresa_.Contains("TORVINEX")) Then
      '-------CONTACTO-FORMULARIO-TORVINEX-----
      url = "https://www.ayuda.example/contacto/"
    ElseIf (NombreEmpresa_.Contains("ZENVITEC")) Then
      '-------CONTACTO-FORMULARIO-ZENVITEC-----
      url = "http://www.mantenimiento.example/contacto-de-mantenimiento/"
    End If

    Process.Start(url)
  End Sub

  Private Sub cmdWhatsapp_Click(sender As Object, e As EventArgs) Handles cmdWhatsapp.Click
    ' The message stays empty, so the chat opens with no prefilled text.
    Dim mensaje As String
    Dim telefono As String

    '-------------WHASTAPP CONTACTACON TORVINEX-------
    mensaje = ""
    telefono = "600 00 00 01"

    ' Here ZENVITEC is tested first, the opposite order to the support form. Any other name keeps
    ' the first number.
    If (NombreEmpresa_.Contains("ZENVITEC")) Then
      telefono = "600 00 00 02"
    ElseIf (NombreEmpresa_.Contains("TORVINEX")) Then
      telefono = "600 00 00 03"
    End If


    ' The space after the country code is harmless, because EnvioMensaje keeps only digits.
    EnvioMensaje("+34 ", telefono, mensaje)

  End Sub


  ''' <summary>
  ''' Builds a chat link from a phone number and text, then closes this menu.
  ''' </summary>
  Sub EnvioMensaje(ByVal prefijo As String, ByVal telefono As String, ByVal mensaje As String)
    Dim telephone_with_prefix As String = prefijo + telefono
    ' Removes every non-digit, so "+34 " plus a spaced number becomes "34" followed by the
    ' number's digits alone.
    telephone_with_prefix = System.Text.RegularExpressions.Regex.Replace(telephone_with_prefix, "\D", String.Empty)
    ' Only "&" is encoded, so it cannot start a new query parameter; other characters in the
    ' message are left unencoded.
    mensaje = mensaje.Replace("&", "%26")
    Call System.Diagnostics.Process.Start("https://api.whatsapp.com/send?phone=" + telephone_with_prefix + "&text=" + mensaje)
    ' Closing also runs FormClosing, which clears the shared instance.
    Me.Close()
  End Sub


#End Region


End Class
