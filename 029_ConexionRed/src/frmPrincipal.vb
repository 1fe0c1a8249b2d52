Imports System.Data.OleDb

Imports UtilidadesNet


''' <summary>
''' Datos de la BD de trabajo
''' </summary>
Public Class frmPrincipal

    ''' <summary>
    ''' Objeto conexion propio para este formulario
    ''' </summary>
    ''' <remarks></remarks>
    Dim c_Conexion As ConexionNet

    ''' <summary>
    ''' Conexión a la BD obtenida en el módulo principal
    ''' </summary>
    ''' <remarks></remarks>
    Public con As OleDbConnection

    ''' <summary>
    ''' Conexión OLEDBConnection para conectar con la BD de informes
    ''' </summary>
    ''' <remarks></remarks>
    Dim con_informes As OleDbConnection

    ''' <summary>
    ''' Objeto que obtiene las dimensiones de los elementos de los formularios
    ''' </summary>
    ''' <remarks></remarks>
    Dim c_ZisesNet As RedimensionarNet

    ''' <summary>
    ''' Objeto para obtener el color de los formularios
    ''' </summary>
    ''' <remarks></remarks>
    Dim c_Color As ColorearNet

    ''' <summary>
    ''' Nombre de la BD de trabajo
    ''' </summary>
    ''' <remarks></remarks>
    Dim nombreBD As String


    '--------La clase Zises gira en torno al Width y al Height de este formulario
    Dim ancho_principal As Double
    Dim alto_principal As Double

    ''' <summary>
    ''' Objeto con autorización a modificar el archivo de idioma de la tabla Trad
    ''' </summary>
    ''' <remarks></remarks>
    Dim obj_idioma As IdiomasNet

    ''' <summary>
    ''' Color del fondo del formulario, generalmente es el color de los botones
    ''' </summary>
    ''' <remarks></remarks>
    Dim colorFondo As Color

    ''' <summary>
    ''' Color de las etiquetas de texto y de los textos de los botones
    ''' </summary>
    ''' <remarks></remarks>
    Dim colorLetra As Color

    ''' <summary>
    ''' Contiene una instancia de este objeto si está ya creada
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared instancia As frmPrincipal

    ''' <summary>
    ''' Nombre del disco de trabajo
    ''' </summary>
    ''' <remarks></remarks>
    Dim nombreDisco As String

    ''' <summary>
    ''' Nombre del procesador actual
    ''' </summary>
    ''' <remarks></remarks>
    Dim nombreProcesador As String

    ''' <summary>
    ''' Contiene el nombre de la BD de trabajo
    ''' </summary>
    ''' <remarks></remarks>
    Dim pathBD As String

    ''' <summary>
    ''' Idioma de las trazas en la descripción de los botones
    ''' </summary>
    ''' <remarks></remarks>
    Dim idiomaTrad As String


    'Constructor al que pasamos la cadena de conexión
    Public Sub New(ByVal conexion As OleDbConnection,
                   ByVal disco As String,
                   ByVal proc As String,
                   ByVal idiomaTrad As String)

        ' InitializeComponent is not called here but inside lanzarPrincipal, so no designer
        ' control exists until lanzarPrincipal runs at the end of this constructor.
        MyBase.New()

        'Con estos datos accedemos a la conexión abierta (BD ya abierta)
        'en el módulo Inicio
        Me.con = conexion
        'Obtengo el objeto de la conexión de manera global para este formulario
        c_Conexion = New UtilidadesNet.ConexionNet(Me.con)
        ' The disk and processor must be stored before ColorearNet and RedimensionarNet are built,
        ' because both take them as arguments.
        nombreDisco = disco
        nombreProcesador = proc

        'Creo el objeto para obtener los colores del formulario
        c_Color = New UtilidadesNet.ColorearNet(Me.con, nombreDisco, nombreProcesador,
                                                System.Reflection.Assembly.GetExecutingAssembly.GetName.Name &
                                                "eRutaDirectoriosFramework" & Me.GetType.ToString)

        '----------------Cargo el objeto de dimensiones en la carga del formulario 
        c_ZisesNet = New UtilidadesNet.RedimensionarNet(Me.con, nombreDisco, nombreProcesador)

        ' idiomaTrad must be set before lanzarPrincipal, which calls TraducirTextosForm and reads
        ' it.
        Me.idiomaTrad = idiomaTrad


        'Obtengo la ruta de trabajo a partir del disco y el procesador
        pathBD = nombreDisco + nombreProcesador

        'Establezco el path de la BD de informes
        AbroConexionInformes()



        ' obtenerNombreBD reads con.DataSource, so it must come after con is assigned.
        nombreBD = obtenerNombreBD()

        'Lanzo el formulario con las dimensiones adaptadas
        lanzarPrincipal()
    End Sub


    ''' <summary>
    ''' This constructor finds the disk, processor and connection itself. It does not go through
    ''' Instance, so the shared instancia is not set.
    ''' </summary>
    Public Sub New()

        'En este constructor obtengo los datos del disco y el procesador
        ObtenerDisco_Procesador(nombreDisco, nombreProcesador)

        'Al no entrar en este formulario desde el Inicio mediante una cadena de conexión directa
        'Llamamos a la función de Utilidades que abre conexiones a la BD
        'y lo hacemos en modo exclusivo tanto para abrir la conexión como para crear objetos
        'de escritura (Insert, Update, Delete) sobre la BD
        'Todo esto se hace para que no se abra ninguna otra conexión simultánea esta
        'BD de trabajo, ya que es una BD de "red"
        c_Conexion = ConexionNet.AbrirConexion
        'Obtengo la conexión del objeto conexión anterior
        con = c_Conexion._conexion

        '----------------Cargo el objeto de dimensiones en la carga del formulario (tiene propiedades de solo lectura)
        c_ZisesNet = New RedimensionarNet(Me.con, nombreDisco, nombreProcesador)

        'Creo el objeto para obtener los colores del formulario
        c_Color = New ColorearNet(Me.con, nombreDisco, nombreProcesador,
                                  System.Reflection.Assembly.GetExecutingAssembly.GetName.Name &
                                  "eRutaDirectoriosFramework" & Me.GetType.ToString)

        'Obtengo la ruta de trabajo a partir del disco y el procesador
        pathBD = nombreDisco + nombreProcesador

        'Dejamos abierta una conexión a la BD de informes
        AbroConexionInformes()


        nombreBD = obtenerNombreBD()


        'Idioma por defecto
        idiomaTrad = "Español"

        'Obtenemos el idioma de las descripciones desde la configuración
        Dim rs As OleDbDataReader = c_Conexion.ConsultaBD("ConfiguracionColoresEspecifico")
        ' Only the first row is read. With no row, or a null idiomaDescr, the language stays
        ' "Español".
        If rs.Read Then idiomaTrad = IIf(IsDBNull(rs("idiomaDescr")), "Español", rs("idiomaDescr"))


        ' Called last so the language read above is the one TraducirTextosForm sees.
        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' Evento al cargar el formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles Me.Load


        'Obtengo el objeto de la conexión de manera global para este formulario
        c_Conexion = New ConexionNet(Me.con)

        'Pongo en el Label la carpeta actual
        lblCarpeta.Text = Application.StartupPath.Replace("Barra_", "")

        lblNota2.Text = lblNota2.Text.Replace("menos", "menos" + "datos del menú")

        'No muestro el resto de botones
        PantallaInicial()

    End Sub


    ''' <summary>
    ''' Antes de que se produzca la carga de este formulario ocultamos todos los botones
    ''' de la pantalla
    ''' </summary>
    Sub PantallaInicial()
        'Posiciono la separación Inferior al final de la pantalla.
        SeparacionInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - SeparacionInferior.Size.Height - 20

        'Posiciono el texto superior del formulario junto al logotipo
        Label16.Left = PictureBox4.Left + PictureBox4.Width
    End Sub

    ''' <summary>
    ''' instancia is cleared before closing so the next call to Instance builds a new form instead
    ''' of activating a closed one.
    ''' </summary>
    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click

        'Pongo a nulo la instancia
        instancia = Nothing

        'Cerramos el formulario
        Me.Close()

    End Sub


    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Bt_crearconexion_Click(sender As Object, e As EventArgs) Handles Bt_crearconexion.Click
        AbrirConexionSeleccionada()
    End Sub

    '-----------------------------------------
    '----------------Funciones personalizadas

    ''' <summary>
    ''' Se obtiene una instancia del formulario
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection,
                                             ByVal disco As String,
                                             ByVal proc As String,
                                             idiomaTrad As String) As frmPrincipal

        Get
            ' Once a form exists, the arguments are ignored and the existing form is activated.
            ' Only bt_salir_Click clears instancia.
            If instancia Is Nothing Then
                instancia = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else

                instancia.Activate()
            End If
            Return instancia
        End Get
    End Property

    'sustituye al Form_Load
    ''' <summary>
    ''' Configurar el tamaño y la posición del objeto
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub lanzarPrincipal()

        'Este formulario solo es accesible desde el menú(o desde programa) de ahí que no pueda ejecutarse
        'sin tener ya creada la conexión de acceso a la BD
        InitializeComponent()

        'Pinto el color de toda la aplicación con los parámetros directos
        'o recogidos en la configuración

        c_Color.ColorearFormulario(Me)

        '--------------------------------------------------------
        'Movemos y configuramos el tamaño de los botones

        'En los casos que necesite colocar los controles en función del tamaño del formulario
        c_ZisesNet.ObtenerDimensiones(ancho_principal, alto_principal)
        ' ObtenerDimensiones runs first because the values it leaves in ancho_principal and
        ' alto_principal are passed here as the reference size.
        c_ZisesNet.CambiarTamaño(Me, Me.Width, Me.Height, ancho_principal, alto_principal, True)
        '------------------------------------------------------

        'Si tuviéramos que obtener el tamaño de alguno de los objetos llamariamos
        'a la funcion ObtenerTamaño
        ancho_principal = Me.Width
        ' The size after scaling becomes the baseline that ResizeBegin and ResizeEnd start from.
        alto_principal = Me.Height

        'Establezco las traducciones indicadas en la BD
        TraducirTextosForm()

        ' Read after ColorearFormulario has applied the configured colours.
        colorLetra = c_Color.Obtenercolorletra

    End Sub


    ''' <summary>
    ''' Establecer los idiomas si es necesario
    ''' </summary>
    Private Sub TraducirTextosForm()
        'Si no tengo que realizar ninguna traducción no hago nada
        If idiomaTrad <> "Español" Then

            ' Only a language other than exactly "Español" triggers a translation pass over the
            ' form's controls.
            obj_idioma = New IdiomasNet
            obj_idioma.TraducirFormulario(con, Me)

        End If

    End Sub


    ''' <summary>
    ''' Se establece una conexión a la BD de informes
    ''' </summary>
    Sub AbroConexionInformes()

        ' The connection is only created here; it is not opened.
        Dim Connect As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + IO.Path.Combine(Application.StartupPath, "BaseDe")
        con_informes = New OleDbConnection(Connect)      'Conexión con la BD

    End Sub


#Region "Conexión con la BD de trabajo"


#Region "Cambio de conexión"

    ''' <summary>
    ''' Abrimos una conexión con una BD seleccionada
    ''' </summary>
    Private Sub AbrirConexionSeleccionada()

        Dim open As OpenFileDialog = New OpenFileDialog
        open.Title = "Seleccionar Base de Datos"
        open.InitialDirectory = IO.Path.GetPathRoot(Application.StartupPath)
        open.Filter = "mdb files (*.mdb)|*.mdb|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so 2 preselects "All files (*.*)" rather than the mdb filter.
        open.FilterIndex = 2
        open.RestoreDirectory = True

        If open.ShowDialog() = DialogResult.OK Then
            Try
                Dim archivo As String = open.FileName

                ' A zero-length FileName skips building a connection.
                If archivo.Length > 0 Then

                    'Creamos la conexión
                    Dim connect As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + archivo
                    ' This replaces the form's con field; the previous connection object is not
                    ' closed here.
                    con = New OleDbConnection(connect)      'Conexión con la BD
                    Try
                        ' If Open throws, the exception is swallowed, and con stays assigned to
                        ' the new, unopened connection.
                        con.Open()

                    Catch ex As Exception
                    End Try
                End If

            Catch ex As Exception
                Dim button As DialogResult = MessageBox.Show("Error al Leer el archivo" + ex.Message)
                Exit Sub
            End Try

        Else
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Nombre de la BD
    ''' </summary>
    Function obtenerNombreBD() As String
        Dim NomBD As String = ""
        ' Keeps the part of the file name before the first "." and returns it upper-cased,
        ' e.g. "datos.mdb" gives "DATOS".
        NomBD = Split(IO.Path.GetFileName(con.DataSource), ".")(0)
        Return UCase(NomBD)
    End Function


    ''' <summary>
    ''' Obtengo el disco, el nombre de la base de datos y el procesdor con el que estamos 
    ''' trabajando actualmente
    ''' </summary>
    ''' <param name="disco"></param>
    ''' <param name="procesador"></param>
    Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Both outputs are reset so the caller gets empty strings when the query returns no row.
        disco = ""
        procesador = ""

        'Obtengo los datos del disco y procesdor de trabajo
        Dim Cad As String = "Connect"
        Dim conex As OleDbConnection = New OleDbConnection(Cad)
        ' A failure to open is not caught and propagates to the calling constructor.
        conex.Open()

        Try
            'Objeto conexion provisional
            Dim c1_Conexion = New UtilidadesNet.ConexionNet(conex)

            Dim rsTrab As OleDbDataReader
            rsTrab = c1_Conexion.ConsultaBD("ConsultaDiscoTrabajo")

            If rsTrab.Read Then
                ' CStr throws on a DBNull field, so both columns must be non-null in the first row.
                disco = CStr(rsTrab("disco"))
                procesador = CStr(rsTrab("Procesador"))
            End If

        Finally
            conex.Close()
        End Try

    End Sub

#End Region

#Region "Eventos ante el cambio de tamaño"

    Private Sub Me_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin

        ' The size before the drag is kept so ResizeEnd can scale from it.
        ancho_principal = Me.Width
        alto_principal = Me.Height
    End Sub

    Private Sub Me_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

        Dim ancho_formulario As Double = Me.Width
        Dim alto_formulario As Double = Me.Height

        '----------------Asigno el ancho del formulario resultante
        Me.Width = CInt(ancho_principal)
        ' The form is put back to its pre-drag size before CambiarTamaño scales it. For example,
        ' dragging from 1024x768 to 800x600 restores 1024x768, then passes (1024, 768, 800, 600).
        Me.Height = CInt(alto_principal)

        '--------------------Movemos y configuramos el tamaño de los botones
        c_ZisesNet.CambiarTamaño(Me, ancho_principal, alto_principal, ancho_formulario, alto_formulario, True)

        '----------------------Obtengo los nuevos tamaños si se produce alguna modificación en el ancho o altura del formulario
        ancho_principal = Me.Width
        ' The result of the scaling becomes the baseline for the next resize.
        alto_principal = Me.Height

    End Sub

    Private Sub Me_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub


#End Region

'-----------------------------------------

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick

        ' The timer disables itself on its first tick, so the handler runs once each time it is
        ' enabled.
        tmrIdiomas.Enabled = False
    End Sub


End Class
