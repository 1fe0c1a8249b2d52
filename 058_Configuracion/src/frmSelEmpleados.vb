' Lets the user choose which employees are assigned to the current terminal. On load it reads the
' terminal code and builds a touch panel with one button per employee. It also fills List1 with
' the employees whose CodigoCliente already equals that terminal. List1 shows display names, and
' List1_aux holds the matching employee codes at the same index; every add and remove touches
' both, so they stay aligned. Accepting sets CodigoCliente to 0 for every employee of the
' terminal, then writes the terminal code back for each code in List1_aux.
Imports System.Data
Imports System.Data.OleDb
Imports UtilidadesNet
Imports PanelTactil2017

Public Class frmSelEmpleados

    Dim conn As OleDbConnection
    Dim conGestion As OleDbConnection
    Dim RDimensiones As RedimensionarNet
    Dim ColorProvider As ColorearNet
    Dim discobd As String
    Dim procbd As String
    Dim rutaDatos As String
    Dim altoOriginal As Double
    Dim anchoOriginal As Double
    Dim idiomaTradFormulario As String
    Dim NombreBD As String
    Dim translator As IdiomasNet
    Dim colorLetraBotones As System.Drawing.Color
    Dim colorFondoBotones As System.Drawing.Color
    Dim miConexion As ConexionNet
    Dim saltocarro As Boolean = False
    ''' <summary>
    ''' Single shared form instance. Only the first call uses the arguments to build the form; later
    ''' calls activate the existing form and return it, ignoring whatever they pass.
    ''' </summary>
    Private Shared m_Instance As frmSelEmpleados
    Public Shared ReadOnly Property Instance(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmSelEmpleados
        Get
            If m_Instance Is Nothing Then
                m_Instance = New frmSelEmpleados(conexion, disco, proc, idiomaTrad)
            Else
                m_Instance.Activate()
            End If
            Return m_Instance
        End Get
    End Property

    ''' <summary>
    ''' Stores the connection and path parts, then builds the colour and resize helpers. The colour
    ''' helper is keyed by assembly name plus this type's full name. InitializeComponent runs only
    ''' inside lanzarPrincipal, at the end, so no control exists before that call.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)

        conn = conexion
        miConexion = New ConexionNet(conn)
        discobd = disco
        procbd = proc

        ColorProvider = New ColorearNet(conn, discobd, procbd, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)
        RDimensiones = New RedimensionarNet(conn, discobd, procbd)
        idiomaTradFormulario = idiomaTrad
        rutaDatos = discobd & procbd
        NombreBD = obtenerNombreBD()
        lanzarPrincipal()
    End Sub


    ''' <summary>
    ''' Controls must exist before they are coloured, measured and resized, so InitializeComponent
    ''' comes first.
    ''' </summary>
    Sub lanzarPrincipal()
        InitializeComponent()
        ColorProvider.ColorearFormulario(Me)
        RDimensiones.ObtenerDimensiones(anchoOriginal, altoOriginal)
        RDimensiones.CambiarTamaño(Me, Me.Width, Me.Height,
                                   anchoOriginal, altoOriginal, True)
        ' After CambiarTamaño, the form's actual size replaces the stored reference size.
        anchoOriginal = Me.Width
        altoOriginal = Me.Height

        TraducirFormulario()
        ' Despite its name, colorFondoBotones holds the letter colour and reaches CrearObjetoPanel
        ' as its ColorLetra argument.
        colorFondoBotones = ColorProvider.Obtenercolorletra

    End Sub
    Private Sub TraducirFormulario()
        ' With no language code, the form keeps its design-time texts.
        If Not idiomaTradFormulario = "" Then
            translator = New IdiomasNet
            translator.TraducirFormulario(conn, Me)
        End If
    End Sub
    ''' <summary>
    ''' Takes the file name of DataSource and keeps the text before any backslash, then upper-cases
    ''' it; e.g. "C:\Datos\Gestion.mdb" gives "GESTION.MDB". If the lower-cased connection string
    ''' contains "¡¡¡" or "$$$", conn.Database is used instead and saltocarro is set.
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim valor As String = ""
        valor = Split(System.IO.Path.GetFileName(conn.DataSource), "\")(0)
        If LCase(conn.ConnectionString).Contains("¡¡¡") Or LCase(conn.ConnectionString).Contains("$$$") Then
            valor = conn.Database
            saltocarro = True
        End If
        Return UCase(valor)
    End Function

    ''' <summary>
    ''' ObtenerTerminal must run before cargarlistasEmpleados, whose query filters on the terminal
    ''' code it sets.
    ''' </summary>
    Private Sub frmSelEmpleados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        miConexion = New ConexionNet(conn)
        ObtenerTerminal()

        cargarEmpleados()
        cargarlistasEmpleados()
    End Sub
    Dim terminal As String

    ''' <summary>
    ''' Takes Codigo from the first row of Terminales under the disco/proc prefix. If the table has
    ''' no rows, terminal stays unset.
    ''' </summary>
    Sub ObtenerTerminal()
        Dim consulta As String = "SELECT * FROM " & discobd & procbd & "Terminales"
        Dim reader As DataTableReader
        reader = miConexion.ConsultaBD_DataTableReader(consulta)
        If reader.Read Then
            terminal = reader("Codigo")
        End If
        reader.Close()
    End Sub
    Friend WithEvents objPanel_empleados_movil As ObjetoPanel

    ''' <summary>
    ''' Builds one panel per employee in name order and hands the whole list to PanelTactilEmpleados
    ''' at once. contBoton counts every row, including those with their own colour, so a default
    ''' colour depends on the row's overall position.
    ''' </summary>
    Sub cargarEmpleados()
        Dim contBoton As Integer = 0
        Dim datosEmpleados As New List(Of Object)

        Dim queryEmpleados As String = "SELECT * FROM Empleados ORDER BY Nombre ASC"
        Dim reader As DataTableReader
        Dim indice As Integer

        reader = miConexion.ConsultaBD_DataTableReader(queryEmpleados)
        While reader.Read

            Dim colorFondo As Color
            ' A stored Color is read as an ARGB integer and its alpha is forced to 255. An empty
            ' value rotates through four defaults; e.g. the sixth row has contBoton 5, and 5 Mod 4
            ' = 1 picks the second default.
            If reader.Item("Color").ToString.Length > 0 Then
                colorFondo = Color.FromArgb(255, Color.FromArgb(CInt(reader.Item("Color"))))
            Else
                indice = contBoton Mod 4
                colorFondo = cargarColorDefecto(indice)
            End If

            Dim apellidos As String = IIf(IsDBNull(reader.Item("Apellidos")), "", reader.Item("Apellidos"))

            ' The Empleado keeps the full surname; only the local copy is cut to its initial for
            ' the label text "Nombre¡Initial\".
            Dim Empleado As New Empleado(reader.Item("Codigo").ToString, reader.Item("Nombre").ToString, apellidos, reader.Item("Foto").ToString, reader.Item("Color").ToString, reader.Item("Clave").ToString)
            If apellidos.Length > 0 Then
                apellidos = apellidos.Substring(0, 1)
            End If
            objPanel_empleados_movil = CrearObjetoPanel(Empleado, "", IIf(IsDBNull(reader.Item("Foto")), "", reader.Item("Foto")),
                                                       colorLetraBotones, colorFondoBotones, colorFondo, Color.Transparent,
                                                       reader.Item("Nombre") & "¡" & apellidos & "\",
                                                       True, 9, FontStyle.Regular, False, False)

            ' Each panel's click goes to the same handler, which tells employees apart through the
            ' Empleado stored in the panel's Valor.
            AddHandler objPanel_empleados_movil.ClickBoton, AddressOf objPanel_empleados_movil_Click
            datosEmpleados.Add(objPanel_empleados_movil)
            contBoton += 1
        End While
        reader.Close()
        PanelTactilEmpleados.MostrarLista(datosEmpleados)
        PanelTactilEmpleados.ColorActivado = True
    End Sub

    ''' <summary>
    ''' Maps positions 0–3 to fixed colours. Any other index falls through and returns an empty
    ''' Color, which CrearObjetoPanel turns into Transparent.
    ''' </summary>
    Function cargarColorDefecto(indice) As System.Drawing.Color
        Select Case (indice)
            Case 0
                Return Color.FromArgb(-32768)
            Case 1
                Return Color.FromArgb(-16744448)
            Case 2
                Return Color.FromArgb(-65408)
            Case 3
                Return Color.FromArgb(-16744193)
        End Select
    End Function

    ''' <summary>
    ''' Casts the panel's Valor back to Empleado and remembers it in empleadoLanzado. The duplicate
    ''' check is done by code in List1_aux, so tapping the same employee twice adds them once. The
    ''' name goes to List1 and the code to List1_aux at the same index.
    ''' </summary>
    Sub objPanel_empleados_movil_Click(ByVal sender As Object, ByVal contenedor As ObjetoPanel)
        Dim obj As New ObjetoPanel
        obj = contenedor
        Dim datosEmpleado As Empleado = CType(obj.Valor, Empleado)


        If Not contenedor Is Nothing Then
            empleadoLanzado = datosEmpleado
            Dim inicapellidos = ""
            If datosEmpleado.apellidos.Length > 0 Then inicapellidos = datosEmpleado.apellidos.Substring(0, 1)
            nombreempleado = datosEmpleado.nombre & "¡" & inicapellidos

            If EstaEnLista(datosEmpleado.codigo, List1_aux) = False Then
                List1.Items.Add(nombreempleado)

                List1_aux.Items.Add(datosEmpleado.codigo)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Preloads the employees already assigned to this terminal, in the same "Nombre¡Initial"
    ''' format and list pairing as the click handler. The terminal code is inserted without quotes,
    ''' so it is compared as a number.
    ''' </summary>
    Sub cargarlistasEmpleados()
        Dim queryEmpleados As String = "SELECT Codigo, Nombre, Apellidos FROM Empleados where codigocliente=" & Replace(terminal, "'", "''") & " ORDER BY Nombre ASC"
        Dim reader As DataTableReader
        reader = miConexion.ConsultaBD_DataTableReader(queryEmpleados)
        While reader.Read
            Dim apellidos As String = reader("Apellidos").ToString
            Dim inicapellidos As String = ""
            If apellidos.Length > 0 Then inicapellidos = apellidos.Substring(0, 1)
            nombreempleado = reader("Nombre") & "¡" & inicapellidos
            List1.Items.Add(nombreempleado)

            List1_aux.Items.Add(reader("Codigo"))

        End While
        reader.Close()
    End Sub

    ''' <summary>
    ''' Linear search from index 0. An empty list returns False. The comparison uses =, which is
    ''' late-bound because list items are Object.
    ''' </summary>
    Function EstaEnLista(ByVal cod As String, ByVal lista As ListBox) As Boolean
        Dim i As Integer
        Dim encontrado As Boolean
        encontrado = False
        While encontrado = False And i < lista.Items.Count
            If lista.Items.Item(i) = cod Then
                encontrado = True
            Else
                i = i + 1
            End If
        End While
        Return encontrado
    End Function


    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selecting an entry removes it from both lists at the same position, which deselects that
    ''' employee. The guard skips calls made while nothing is selected.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles List1.SelectedIndexChanged
        If List1.SelectedIndex > -1 Then
            Dim pos As Integer
            pos = List1.SelectedIndex
            List1.Items.RemoveAt(pos)
            List1_aux.Items.RemoveAt(pos)
        End If
    End Sub

    ''' <summary>
    ''' Clearing must come before assigning; in the other order, the reset would also wipe the new
    ''' assignments. Employees removed from List1 end with CodigoCliente 0.
    ''' </summary>
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        quitarempleadosdeterminales()
        If List1_aux.Items.Count > 0 Then
            For i = 0 To List1_aux.Items.Count - 1

                Añadirterminalaempleado((List1_aux.Items.Item(i)))
            Next
        End If

        Me.Close()
    End Sub

    Sub quitarempleadosdeterminales()
        ' Unassigns every employee currently tied to this terminal, including ones still in the
        ' list, which are written back afterwards.
        Dim consulta As String = "update  Empleados set CodigoCliente=0 where CodigoCliente=" & Replace(terminal, "'", "''") & ""
        miConexion.GrabacionBD(consulta)
    End Sub

    Sub Añadirterminalaempleado(ByVal empleado As String)
        Dim emp As String = empleado
        ' Both the terminal and the employee code go into the SQL unquoted, after doubling any
        ' single quotes.
        Dim consulta As String = "update Empleados set CodigoCliente=" & Replace(terminal, "'", "''") & " where Codigo=" & Replace(emp, "'", "''") & ""
        miConexion.GrabacionBD(consulta)
    End Sub
    ''' <summary>
    ''' Builds a touch button. The image is loaded only when the file exists under the startup
    ''' folder's Imagenes directory. Empty colours fall back to Transparent for the button and Black
    ''' for the letters and frame. The button's letter colour always copies the label's.
    ''' MargenBotonesMesas adds a 25-pixel right margin and a label height of 20. Valor carries the
    ''' payload the click handler reads back.
    ''' </summary>
    Function CrearObjetoPanel(ByVal Valor As Object, ByVal TextoBoton As String, ByVal imagen As String, ByVal ColorMarcoBoton As Color, ByVal ColorLetra As Color, ByVal ColorBoton As Color, ByVal ColorFondoLabel As Color, Optional ByVal textolabel As String = "", Optional ByVal visibleLabel As Boolean = False, Optional ByVal TamañoLetraBoton As Single = 9, Optional ByVal TipoLetra As FontStyle = FontStyle.Regular, Optional ByVal ColorLabel As Boolean = False, Optional ByVal MargenBotonesMesas As Boolean = False) As ObjetoPanel
        Dim Obj As ObjetoPanel = New ObjetoPanel

        Obj.VisibleLabel = visibleLabel
        If imagen.Length > 0 Then
            If System.IO.File.Exists(Application.StartupPath & "\Imagenes\" & imagen) Then
                Dim rutaimagen As String = Application.StartupPath & "\Imagenes\" & imagen
                Obj.ImagenPictureBox = Image.FromFile(rutaimagen)
                Obj.MostrarImagen = True
            End If
        End If
        If ColorBoton.IsEmpty Then
            Obj.ColorBoton = Color.Transparent
        Else
            Obj.ColorBoton = ColorBoton
        End If
        Obj.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        If ColorLetra.IsEmpty Then

            Obj.ColorLetraLabel = Color.Black
        Else
            Obj.ColorLetraLabel = ColorLetra
        End If
        Obj.ColorLetraBoton = Obj.ColorLetraLabel
        Obj.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        If ColorMarcoBoton.IsEmpty Then
            Obj.ColorMarcoBoton = Color.Black
        Else
            Obj.ColorMarcoBoton = ColorMarcoBoton
        End If
        Obj.TextoLabel = textolabel
        Obj.ColorFondoLabel = ColorFondoLabel
        Obj.FuenteTextoBoton = New Font("Arial", TamañoLetraBoton, TipoLetra)
        Obj.TextoBoton = TextoBoton
        Obj.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        If MargenBotonesMesas Then
            Obj.Margin = New Padding(0, 0, 25, 0)
            Obj.AltoLabel = 20
        End If

        Obj.Valor = Valor
        Return Obj
    End Function

    Dim empleadoLanzado As Object
    Dim nombreempleado As String


    ''' <summary>
    ''' Read-only holder for one employee row. The constructor does not set codigoCliente or
    ''' comisionCompartida, so they return Nothing and 0.
    ''' </summary>
    Public Class Empleado
        Private _codEmpleado As String
        Private _nombre As String
        Private _apellidos As String
        Private _imagen As String
        Private _color As String
        Private _codigoCliente As String
        Private _clave As String
        Private _comision As Double


        Sub New(ByVal cod As String, ByVal nombre As String, ByVal apellidos As String, ByVal imagen As String, ByVal color As String, ByVal clave As String)
            _codEmpleado = cod
            _nombre = nombre
            _apellidos = apellidos
            _imagen = imagen
            _color = color
            _clave = clave
        End Sub

        Public ReadOnly Property codigo() As String
            Get
                Return _codEmpleado
            End Get
        End Property
        Public ReadOnly Property nombre() As String
            Get
                Return _nombre
            End Get
        End Property
        Public ReadOnly Property apellidos() As String
            Get
                Return _apellidos
            End Get
        End Property
        Public ReadOnly Property imagen() As String
            Get
                Return _imagen
            End Get
        End Property
        Public ReadOnly Property color() As String
            Get
                Return _color
            End Get
        End Property
        Public ReadOnly Property codigoCliente() As String
            Get
                Return _codigoCliente
            End Get
        End Property
        Public ReadOnly Property clave() As String
            Get
                Return _clave
            End Get
        End Property

        Public ReadOnly Property comisionCompartida() As Double
            Get
                Return _comision
            End Get
        End Property

    End Class

End Class
