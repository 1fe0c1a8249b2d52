' Applies a color palette stored in PostgreSQL to a Windows Forms form and its nested controls,
' and records control captions into a dictionary table. The constructor registers the caller name
' in FORMULARIOS and, only when that name is new, leaves caption collection switched on.
' ColorearFormulario first reads the blocked-control list, then picks a palette id
' (ObtenerIndicecol), loads that row into the color fields (CargarColores), and walks the control
' tree through the recursive ColorearContenedor. During the walk, captions go to
' palabrasDiccionario through GuardarTextosControl and AgregarPalabra, and GrabarDiccionario
' writes the new ones once the tree is done. Colors are kept as "R,G,B" text that the read-only
' properties parse, with a fixed fallback color each.
Imports System.IO
Imports Npgsql

Public Class Colorear

    ''' <summary>
    ''' Each color field holds the raw text of one column of the colores row, expected as "R,G,B"
    ''' such as "240,240,240". Until CargarColores has run they are Nothing, so every Obtener
    ''' property returns its fallback color.
    ''' </summary>
    Private colorPadre As String 'Color Fonto PANEL
    Private colorHijo As String 'Color Fonto CONTROL
    Private colorNieto As String 'Color Fonto CONTROL CHIDO CONTROL
    Private colorBisNieto As String 'Color fondo CONTROL
    Private colorTextBox As String 'TextBox
    Private colorFondoBoton As String 'Color Fondo Boton
    Private colorLetra As String 'Color letra Boton
    Private colorZoom1 As String 'Color letra Zoom1
    Private colorZoom2 As String 'Color letra Zoom2
    Private colorZoom3 As String 'Color letra Zoom3
    Private colorZoom4 As String 'Color letra Zoom4
    Private colorBarras As String 'Color BARRAS
    Private colorFoco As String 'Color FOCO
    Private colorResalto As String 'Color resalto
    Private colorBordeBoton As String 'Color Borde Boton
    Private colorLetraBoton As String 'Color Letra Boton
    Private colorFondoGrid As String 'Color fondo Grid
    Private colorFondoLista As String 'Color fondo Lista
    Private colorCabeceraGrid As String 'Color Letra Cabecera Grid
    Private colorLetraPanelBotones As String 'Color Letra Panel Botones
    Private colorFocoGrid As String 'Color  Foco Grid
    ''' <summary>
    ''' The two reserved colors are read from colcampo3 and colcampo4 but are only exposed through
    ''' their properties; neither coloring routine reads them.
    ''' </summary>
    Private colorCampo3 As String 'Reservado Campo3
    Private colorCampo4 As String 'Reservado Campo4

    ''' <summary>
    ''' Filled during a coloring pass while diccionarioPendiente is True; it can hold the same
    ''' caption several times, because GrabarDiccionario filters out words already stored.
    ''' </summary>
    Private palabrasDiccionario As List(Of String) = New List(Of String)
    Private conexionPG As NpgsqlConnection
    ''' <summary>
    ''' nombreDisco and nombreProc are always concatenated together: as a table name in
    ''' ObtenerIndicecol, as a member searched in the extractora arrays, and as the campo1base key
    ''' in AumentarIndicecol.
    ''' </summary>
    Private nombreDisco As String
    Private nombreProc As String
    ''' <summary>
    ''' Caller identifier: stored as IDFORMULARIO in FORMULARIOS and, in the familia_botones
    ''' queries, cut down to the text before the first "-".
    ''' </summary>
    Private nombreLlamador As String
    ''' <summary>
    ''' True means the captions of the next coloring pass are collected and saved; the constructor
    ''' sets it from RegistrarFormulario and GrabarDiccionario sets it to False.
    ''' </summary>
    Private diccionarioPendiente As Boolean = True
    Private idActual As Long
    ''' <summary>
    ''' Assigned by ColorearFormulario before any control is visited; ColorearContenedor also reads
    ''' it, so the recursion depends on that earlier assignment. It is compared with lowercased
    ''' control names.
    ''' </summary>
    Private camposBloqueados As List(Of String)

    ''' <summary>
    ''' Runs a database query and possibly an insert during construction, through
    ''' RegistrarFormulario, so the connection passed in must already be usable.
    ''' </summary>
    Public Sub New(Conexion As NpgsqlConnection, disco As String, proc As String, llamador As String)
        nombreLlamador = llamador
        conexionPG = Conexion
        nombreDisco = disco
        nombreProc = proc
        diccionarioPendiente = RegistrarFormulario()
    End Sub

#Region "Propiedades de Acceso"
    ''' <summary>
    ''' Splits the text on commas and passes the first three parts to Color.FromArgb, which VB
    ''' converts to Integer: "240,240,240" gives RGB(240,240,240) and a fourth part is ignored.
    ''' Nothing, the "0" stored for a NULL column, non-numeric parts or values outside 0–255 all
    ''' throw, and the catch returns WhiteSmoke.
    ''' </summary>
    Public ReadOnly Property ObtenerColorPadre As Color
        Get
            Try
                ' The four-element array is replaced by the array that Split returns, so its
                ' declared size has no effect.
                Dim partes(3) As String
                partes = Split(colorPadre, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.WhiteSmoke
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Same parsing as ObtenerColorPadre; an unset or malformed colorHijo yields Gray.
    ''' </summary>
    Public ReadOnly Property ObtenercolorHijo As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorHijo, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenercolorNieto As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorNieto, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.DarkGray
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenercolorBisNieto As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorBisNieto, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.WhiteSmoke
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Same parsing; the fallback is White, the same fallback used by the button-background, list,
    ''' grid-focus and reserved properties.
    ''' </summary>
    Public ReadOnly Property ObtenercolorTextBox As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorTextBox, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.White
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenercolorFondoBoton As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorFondoBoton, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.White
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Returns the color ColorearFormulario uses as text color for labels, check boxes, radio
    ''' buttons and track bars; the fallback is Black.
    ''' </summary>
    Public ReadOnly Property Obtenercolorletra As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorLetra, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Black
            End Try
        End Get
    End Property
    ''' <summary>
    ''' The four zoom properties share the Gray fallback, so when the palette is missing the buttons
    ''' named Zoom1 to Zoom4 cannot be told apart by color.
    ''' </summary>
    Public ReadOnly Property ObtenercolorZoom1 As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorZoom1, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenercolorZoom2 As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorZoom2, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenercolorZoom3 As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorZoom3, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenercolorZoom4 As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorZoom4, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenerColor_Barras As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorBarras, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Focus and highlight both fall back to Yellow.
    ''' </summary>
    Public ReadOnly Property ObtenerColor_Foco As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorFoco, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Yellow
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenerColor_Resalto As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorResalto, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Yellow
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenerColor_MarcoBoton As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorBordeBoton, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Silver
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenerColor_Letra_Boton As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorLetraBoton, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Black
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenerColor_Cabecera_Grid As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorCabeceraGrid, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Black
            End Try
        End Get
    End Property
    ''' <summary>
    ''' The grid-background property falls back to Black, unlike the list background, which falls
    ''' back to White.
    ''' </summary>
    Public ReadOnly Property ObtenerColor_Fondo_Grid As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorFondoGrid, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Black
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenerColor_Fondo_Lista As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorFondoLista, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.White
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenerColor_Color_Letra_Boton_Panel As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorLetraPanelBotones, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.Black
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenerColor_Color_Foco_Grid As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorFocoGrid, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.White
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenerColor_Campo3 As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorCampo3, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.White
            End Try
        End Get
    End Property
    Public ReadOnly Property ObtenerColor_Campo4 As Color
        Get
            Try
                Dim partes(3) As String
                partes = Split(colorCampo4, ",")
                Return Color.FromArgb(partes(0), partes(1), partes(2))
            Catch ex As Exception
                Return Color.White
            End Try
        End Get
    End Property
#End Region

#Region "Leer de BD"
    ''' <summary>
    ''' Chooses the palette id in two stages: a default taken from the host in the connection's
    ''' DataSource, then a value stored in the table named by nombreDisco &amp; nombreProc. If the
    ''' query fails or finds no row, the host default (1 when no host matches) is returned.
    ''' </summary>
    Public Function ObtenerIndicecol() As Integer
        Dim sql As String
        Dim lector As NpgsqlDataReader = Nothing
        Dim indicecolorAnt As Integer = 1
        ' Each If is evaluated, so when DataSource contains more than one of these substrings the
        ' last match wins; String.Contains is case-sensitive, so upper- and lower-case host names
        ' are separate checks.
        If conexionPG.DataSource.Contains("nodo-a.example") Then indicecolorAnt = 3
        If conexionPG.DataSource.Contains("equipo-b.example") Then indicecolorAnt = 1
        If conexionPG.DataSource.Contains("localhost") Then indicecolorAnt = 2
        If conexionPG.DataSource.Contains("raspberrypi") Then indicecolorAnt = 4
        If conexionPG.DataSource.Contains("equipo-c.example") Then indicecolorAnt = 4
        If conexionPG.DataSource.Contains("equipo-d.example") Then indicecolorAnt = 3
        If conexionPG.DataSource.Contains("equipo-e.example") Then indicecolorAnt = 5
        If conexionPG.DataSource.Contains("RASPBERRYPI3") Then indicecolorAnt = 3
        If conexionPG.DataSource.Contains("equipo-f.example") Then indicecolorAnt = 2
        If conexionPG.DataSource.Contains("equipo-g.example") Then indicecolorAnt = 1
        If conexionPG.DataSource.Contains("equipo-h.example") Then indicecolorAnt = 2
        If conexionPG.DataSource.Contains("equipo-i.example") Then indicecolorAnt = 4

        Try
            ' With nombreDisco "a" and nombreProc "b" the table queried is "ab"; ordering by
            ' campo1base with limit 1 takes the smallest stored value when several rows match.
            sql = "select campo1base from " & nombreDisco & nombreProc & " where parametro='Indicecol' order by campo1base limit 1"
            ' Opens a separate non-pooled connection from the same connection string, so the query
            ' does not depend on whether conexionPG is open; the Using closes it on exit.
            Using conn As NpgsqlConnection = New NpgsqlConnection(conexionPG.ConnectionString & ";Pooling=false")
                conn.Open()
                ' LCase lowers the whole statement, including the literal 'Indicecol', so the
                ' stored parametro must be lowercase to match.
                Using command As NpgsqlCommand = New NpgsqlCommand(LCase(sql), conn)
                    lector = command.ExecuteReader()
                    If lector.Read Then
                        ' The value is converted to Integer implicitly; a non-numeric or NULL
                        ' value throws before assignment, so the catch returns the host default.
                        indicecolorAnt = lector.GetValue(0)
                    End If
                    lector.Close()
                End Using
                conn.Dispose()
            End Using
            Return indicecolorAnt
        Catch ex As Exception
            Return indicecolorAnt
        End Try
    End Function
    ''' <summary>
    ''' Copies one row of colores, chosen by id, into the color fields. If no row matches or
    ''' anything throws, the fields keep whatever they held before, which for a first call is
    ''' Nothing.
    ''' </summary>
    Private Sub CargarColores(indice As Integer)
        Dim sql As String
        Dim lector As NpgsqlDataReader = Nothing
        Try
            ' The id is an Integer concatenated into the statement, so no quoting is involved;
            ' column names are looked up on the reader, which takes them regardless of the
            ' capitalization used below.
            sql = "select * from colores where id=" & indice
            Using conn = New NpgsqlConnection(conexionPG.ConnectionString & ";Pooling=false")
                conn.Open()
                Using command As NpgsqlCommand = New NpgsqlCommand(LCase(sql), conn)
                    lector = command.ExecuteReader()
                    ' A NULL column is stored as "0" (IIf returns the integer 0, converted to
                    ' text), which has one part only, so the properties fall back and the coloring
                    ' routines hit an index error that On Error Resume Next skips.
                    If lector.Read Then
                        'Padre
                        colorPadre = IIf(IsDBNull(lector("Colpadre")), 0, lector("Colpadre"))
                        'Hijo
                        colorHijo = IIf(IsDBNull(lector("Colhijo")), 0, lector("Colhijo"))
                        'Nieto
                        colorNieto = IIf(IsDBNull(lector("Colnieto")), 0, lector("Colnieto"))
                        'Bis Nieto
                        colorBisNieto = IIf(IsDBNull(lector("Colbnieto")), 0, lector("Colbnieto"))
                        'TextBox
                        colorTextBox = IIf(IsDBNull(lector("Coltextbox")), 0, lector("Coltextbox"))
                        'Fondo Boton
                        colorFondoBoton = IIf(IsDBNull(lector("Coldbotones")), 0, lector("Coldbotones"))
                        'Letra Boton
                        colorLetra = IIf(IsDBNull(lector("Colltexto")), 0, lector("Colltexto"))
                        'Degradad Zoom1
                        colorZoom1 = IIf(IsDBNull(lector("Colz1")), 0, lector("Colz1"))
                        'Degradad Zoom2
                        colorZoom2 = IIf(IsDBNull(lector("Colz2")), 0, lector("Colz2"))
                        'Degradad Zoom3
                        colorZoom3 = IIf(IsDBNull(lector("Colz3")), 0, lector("Colz3"))
                        'Degradad Zoom4
                        colorZoom4 = IIf(IsDBNull(lector("Colz4")), 0, lector("Colz4"))
                        'Barras
                        colorBarras = IIf(IsDBNull(lector("colbarras")), 0, lector("colbarras"))
                        'Foco
                        colorFoco = IIf(IsDBNull(lector("colfoco")), 0, lector("colfoco"))
                        'Colresalto
                        colorResalto = IIf(IsDBNull(lector("colresalto")), 0, lector("colresalto"))
                        'Borde Boton
                        colorBordeBoton = IIf(IsDBNull(lector("Colborsel")), 0, lector("Colborsel"))
                        'Letra Boton
                        colorLetraBoton = IIf(IsDBNull(lector("Colltextoboton")), 0, lector("Colltextoboton"))
                        'Fondo Grid
                        colorFondoGrid = IIf(IsDBNull(lector("Colfondogrid")), 0, lector("Colfondogrid"))
                        'LetraCabeceraGrid
                        colorCabeceraGrid = IIf(IsDBNull(lector("colcabeceragrid")), 0, lector("colcabeceragrid"))
                        'LetraPanelBotones
                        colorLetraPanelBotones = IIf(IsDBNull(lector("colpanelboton")), 0, lector("colpanelboton"))
                        'Foco Grid
                        colorFocoGrid = IIf(IsDBNull(lector("colfocogrid")), 0, lector("colfocogrid"))
                        'Color Campo3
                        colorCampo3 = IIf(IsDBNull(lector("colcampo3")), 0, lector("colcampo3"))
                        'Color Campo4
                        colorCampo4 = IIf(IsDBNull(lector("colcampo4")), 0, lector("colcampo4"))
                    End If
                    lector.Close()
                End Using
                conn.Dispose()
            End Using
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns False when familia_botones has a row for this form whose campo5base equals
    ''' formulario and whose extractora array contains nombreDisco &amp; nombreProc, and True
    ''' otherwise. No Try block, so connection or query errors reach the caller.
    ''' </summary>
    Public Function ObtenerRestriccionModificar(formulario As String) As Boolean
        Dim sql As String
        Dim permitirModificar As Boolean = True
        Dim nombreForm As String = nombreLlamador
        ' A caller name containing that phrase (compared case-insensitively) replaces formulario
        ' with the fixed key "ucretAgentes", the same substitution ColorearFormulario makes.
        If LCase(nombreLlamador).Contains(LCase("FORMULARIO SECUNDARIO CON MANIPULACION DE REGISTROS")) Then formulario = "ucretAgentes"
        ' The test looks for a dot but the split is on "-": "Clientes-1.2" becomes "Clientes",
        ' while "Form.Edit" has no "-" and stays "Form.Edit".
        If nombreLlamador.Contains(".") Then nombreForm = nombreLlamador.Split("-")(0)
        ' extractora is cast to a varchar array and ANY checks membership; because the statement
        ' is lowercased before running, every compared literal is lowercase.
        sql = "select * from familia_botones where nombreform='" & nombreForm _
        & "' and campo5base='" & formulario _
        & "' and  '" & nombreDisco & nombreProc & "'= ANY (extractora::VARCHAR [])"

        Using conn = New NpgsqlConnection(conexionPG.ConnectionString & ";Pooling=false")
            conn.Open()
            Using command As NpgsqlCommand = New NpgsqlCommand(LCase(sql), conn)
                Dim lector As NpgsqlDataReader = command.ExecuteReader()
                If lector.Read Then
                    permitirModificar = False
                End If
                lector.Close()
            End Using
            conn.Dispose()
        End Using
        Return permitirModificar
    End Function
    ''' <summary>
    ''' Builds the list of control names to disable: rows of familia_botones with numerotipoboton
    ''' 1000 for this form and campo1base equal to formulario, filtered by the same extractora
    ''' membership test as ObtenerRestriccionModificar.
    ''' </summary>
    Private Function ObtenerCamposNoTocar(formulario As String) As List(Of String)
        Dim sql As String
        Dim lector As NpgsqlDataReader = Nothing
        Dim campos As List(Of String) = New List(Of String)
        Dim nombreForm As String = nombreLlamador
        If nombreLlamador.Contains(".") Then nombreForm = nombreLlamador.Split("-")(0)
        sql = "select * from familia_botones where numerotipoboton=1000 and nombreform='" & nombreForm _
        & "' and campo1base='" & formulario _
        & "' and  '" & nombreDisco & nombreProc & "'= ANY (extractora::VARCHAR [])"

        Using conn = New NpgsqlConnection(conexionPG.ConnectionString & ";Pooling=false")
            conn.Open()
            Using command As NpgsqlCommand = New NpgsqlCommand(LCase(sql), conn)
                lector = command.ExecuteReader()
                If lector.Read Then
                    ' Only the first matching row is read, so the list has zero or one entry, and
                    ' a control is blocked only when its lowercased name equals that whole
                    ' caracteristicas value.
                    campos.Add(lector("caracteristicas"))
                End If
                lector.Close()
            End Using
            conn.Dispose()
        End Using
        Return campos
    End Function

#End Region

    ''' <summary>
    ''' Entry point of a coloring pass. The order matters: camposBloqueados must be filled and the
    ''' palette loaded before the traversal reads them, and the dictionary is written only after the
    ''' whole tree has been visited.
    ''' </summary>
    Public Sub ColorearFormulario(ByRef form As Form)
        Dim colColor(3), colBordes(3) As String
        Dim formulario As String = form.Name
        If LCase(nombreLlamador).Contains(LCase("FORMULARIO SECUNDARIO CON MANIPULACION DE REGISTROS")) Then
            formulario = "ucretAgentes"
        End If
        ' The palette is read again on every call, so an id changed by AumentarIndicecol shows up
        ' on the next call.
        camposBloqueados = ObtenerCamposNoTocar(formulario)
        CargarColores(ObtenerIndicecol())
        ' Seeds colColor with the bar color; a control whose type matches none of the selection
        ' branches below reuses colColor as the previous control left it, or this seed for the
        ' first control.
        colColor = Split(colorBarras, ",")
        ' The border color is parsed once and applied to every top-level button.
        colBordes = Split(colorBordeBoton, ",")

        Dim ctl As System.Windows.Forms.Control
        Dim enumerador As System.Collections.IEnumerator
        enumerador = form.Controls.GetEnumerator

        Do While enumerador.MoveNext
            ctl = enumerador.Current
            'Un control puede ser contenedor-->llamada recursiva la función
            'Mirar si el control tiene controles hijos
            On Error Resume Next
            ' Controls named MenuStrip1, ToolStrip1 or StatusStrip1 are not descended into, yet
            ' they still pass through the coloring below. Under the On Error Resume Next above, a
            ' failing statement (a Tag of Nothing, a malformed color) is skipped instead of
            ' stopping the loop.
            If ctl.Name <> "MenuStrip1" And _
            ctl.Name <> "ToolStrip1" And _
            ctl.Name <> "StatusStrip1" Then
                'Tiene hijos
                If ctl.HasChildren = True Then
                    'Recursividad
                    Call ColorearContenedor(ctl, 2)
                End If
            End If

            ' A Tag containing "NOTOCAR" exempts the control from coloring and enabling, but its
            ' children were already processed above and its caption is still collected below.
            If ctl.Tag.ToString.Contains("NOTOCAR") = False Then
                'BUSCAR EL COLOR PARA FONDO DEL CONTROL
                If TypeOf ctl Is System.Windows.Forms.Panel Or TypeOf ctl Is System.Windows.Forms.GroupBox Then
                    colColor = Split(colorPadre, ",")
                    If InStr(LCase(ctl.Name), "foco") > 0 Then
                        colColor = Split(colorBarras, ",")
                    End If
                ElseIf TypeOf ctl Is System.Windows.Forms.TextBox Or _
                    TypeOf ctl Is System.Windows.Forms.ComboBox Or _
                    TypeOf ctl Is System.Windows.Forms.ProgressBar Or _
                    TypeOf ctl Is System.Windows.Forms.MaskedTextBox Or _
                    TypeOf ctl Is System.Windows.Forms.NumericUpDown Then
                    colColor = Split(colorTextBox, ",")
                ElseIf TypeOf ctl Is System.Windows.Forms.ListBox Then
                    colColor = Split(colorFondoLista, ",")
                ElseIf TypeOf ctl Is System.Windows.Forms.Label Or TypeOf ctl Is System.Windows.Forms.CheckBox _
                    Or TypeOf ctl Is System.Windows.Forms.RadioButton Or TypeOf ctl Is System.Windows.Forms.TrackBar Then
                    colColor = Split(colorLetra, ",")
                ElseIf TypeOf ctl Is System.Windows.Forms.Button Then
                    ' The zoom buttons are recognized by exact, case-sensitive name.
                    If ctl.Name = "Zoom1" Then
                        colColor = Split(colorZoom1, ",")
                    ElseIf ctl.Name = "Zoom2" Then
                        colColor = Split(colorZoom2, ",")
                    ElseIf ctl.Name = "Zoom3" Then
                        colColor = Split(colorZoom3, ",")
                    ElseIf ctl.Name = "Zoom4" Then
                        colColor = Split(colorZoom4, ",")
                    Else
                        colColor = Split(colorFondoBoton, ",")
                    End If
                    ' Every button is enabled again on each pass, then disabled if its lowercased
                    ' name is in camposBloqueados, so enabling set elsewhere is overwritten here.
                    ctl.Enabled = True
                    If camposBloqueados.Contains(LCase(ctl.Name)) Then
                        ctl.Enabled = False
                    End If
                End If
                ' Date pickers are only ever disabled here, never re-enabled.
                If TypeOf ctl Is System.Windows.Forms.DateTimePicker Then
                    If camposBloqueados.Contains(LCase(ctl.Name)) Then
                        ctl.Enabled = False
                    End If
                End If
                'PONER EL COLOR DEL FONDO A LOS CONTROLES
                If TypeOf ctl Is System.Windows.Forms.Label Then
                    'Para el FORECOLOR DE LOS LABELS
                    ctl.ForeColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                ElseIf TypeOf ctl Is System.Windows.Forms.CheckBox Or TypeOf ctl Is System.Windows.Forms.RadioButton _
                    Or TypeOf ctl Is System.Windows.Forms.TrackBar Then
                    'Para el FONDO TRANSPARENTE DE LOS LABELS
                    ctl.BackColor = Color.Transparent
                    ' For check boxes, radio buttons and track bars colColor holds the text color
                    ' chosen above; their background becomes transparent.
                    ctl.ForeColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                ElseIf TypeOf ctl Is System.Windows.Forms.DataGridView Then
                    'COLOR DE LETRA DE CABECERA DE LA GRID
                    Dim grid As System.Windows.Forms.DataGridView = ctl

                    ' Grids ignore the earlier selection and use three separate palette entries;
                    ' colColor is left holding the grid-focus color for the next control.
                    colColor = Split(colorFondoGrid, ",")
                    grid.BackgroundColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                    colColor = Split(colorCabeceraGrid, ",")
                    grid.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                    colColor = Split(colorFocoGrid, ",")
                    grid.DefaultCellStyle.SelectionBackColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                    ' Selected-cell text is always black, whatever the palette.
                    grid.DefaultCellStyle.SelectionForeColor = Color.Black
                ElseIf TypeOf ctl Is System.Windows.Forms.MonthCalendar Then
                    Dim calendario As System.Windows.Forms.MonthCalendar = ctl
                    colColor = Split(colorTextBox, ",")
                    ' Month calendars take the text-box color for the body and the bar color for
                    ' the title.
                    calendario.BackColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                    colColor = Split(colorBarras, ",")
                    calendario.TitleBackColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                ElseIf TypeOf ctl Is System.Windows.Forms.PictureBox Then
                    ctl.BackColor = Color.Transparent
                Else
                    ' Panels, group boxes, text-like controls, list boxes, buttons and any other
                    ' unmatched type get their background from colColor.
                    ctl.BackColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                    'Colorear los botones
                    If TypeOf ctl Is System.Windows.Forms.Button Then
                        Dim boton As Button = ctl
                        ' Buttons also get the border color and the button text color, which
                        ' replaces colColor for the next control.
                        boton.FlatAppearance.BorderColor = Color.FromArgb(colBordes(0), colBordes(1), colBordes(2))
                        colColor = Split(colorLetraBoton, ",")
                        boton.ForeColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                    ElseIf TypeOf ctl Is System.Windows.Forms.PictureBox Then
                        ctl.BackColor = Color.Transparent
                    End If
                End If
                If TypeOf ctl Is System.Windows.Forms.PictureBox Then
                    ' Only the control named PictureBoxCliente loads an image: it is cleared, then
                    ' the file named in campo1base of the first row of the join is loaded from
                    ' FICHEROSADICIONALES under the startup folder, if that file exists.
                    If ctl.Name = "PictureBoxCliente" Then
                        Dim imagen As System.Windows.Forms.PictureBox = ctl
                        Dim bd As ConexionBD = New ConexionBD(conexionPG)
                        imagen.Image = Nothing
                        ' The join filters on no particular client, so the picture shown comes
                        ' from whichever row the database returns first.
                        Dim lectorTabla As System.Data.DataTableReader = bd.ConsultaBD_DataTableReader("SELECT * FROM REFERENCIA_ARCHIVOS A, CLIENTES B WHERE A.CAMPO1BASE=B.PICTURECLI")
                        If lectorTabla.Read Then
                            If File.Exists(Application.StartupPath & "\FICHEROSADICIONALES\" & lectorTabla("campo1base")) = True Then
                                imagen.Load(Application.StartupPath & "\FICHEROSADICIONALES\" & lectorTabla("campo1base"))
                            End If
                        End If
                    End If
                End If

            End If
            ' While the dictionary is pending, every visited control contributes its caption,
            ' including ones tagged NOTOCAR.
            If diccionarioPendiente = True Then
                Call GuardarTextosControl(ctl)
            End If
            ' Turns error handling back to normal; the next iteration turns On Error Resume Next
            ' on again.
            On Error GoTo 0
        Loop
        'Liberar memoria del ciclo de control hijo Disposable
        If TypeOf enumerador Is System.IDisposable Then
            TryCast(enumerador, IDisposable).Dispose()
        End If

        ' Words from the whole tree, nested containers included, are written in one batch, after
        ' which diccionarioPendiente becomes False.
        If diccionarioPendiente = True Then
            GrabarDiccionario()
        End If
    End Sub

    ''' <summary>
    ''' Applies the same per-control rules as ColorearFormulario to a container's children, calling
    ''' itself for each child that has children of its own. nivel grows by one per nesting depth and
    ''' picks colorNivel: 1 parent, 2 child, 3 grandchild, 4 and deeper great-grandchild.
    ''' </summary>
    Private Sub ColorearContenedor(ByRef contenedor As System.Windows.Forms.Control, ByVal nivel As Integer)
        Dim ctl As System.Windows.Forms.Control
        Dim colColor(3), colorNivel, colBordes(3) As String

        ' Border color is parsed per container, so each recursion level works on its own copy.
        colBordes = Split(colorBordeBoton, ",")
        Select Case nivel
            Case 1 : colorNivel = colorPadre
            Case 2 : colorNivel = colorHijo
            Case 3 : colorNivel = colorNieto
            Case 4 : colorNivel = colorBisNieto
            Case Else : colorNivel = colorBisNieto
        End Select
        Dim enumerador As System.Collections.IEnumerator
        enumerador = contenedor.Controls.GetEnumerator
        Do While enumerador.MoveNext
            ctl = enumerador.Current
            'Un control puede ser contenedor-->llamada recursiva la función
            'Mirar si el control tiene controles hijos
            On Error Resume Next
            If ctl.Name <> "MenuStrip1" And _
            ctl.Name <> "ToolStrip1" And _
            ctl.Name <> "StatusStrip1" Then
                'Tiene hijos
                If ctl.HasChildren = True Then
                    'Recursividad
                    Call ColorearContenedor(ctl, nivel + 1)
                End If
            End If

            If ctl.Tag.ToString.Contains("NOTOCAR") = False Then
                'BUSCAR EL COLOR PARA FONDO DEL CONTROL
                If TypeOf ctl Is System.Windows.Forms.Panel Or TypeOf ctl Is System.Windows.Forms.GroupBox Then
                    colColor = Split(colorPadre, ",")
                    If InStr(LCase(ctl.Name), "foco") > 0 Then
                        colColor = Split(colorBarras, ",")
                    End If
                ElseIf TypeOf ctl Is System.Windows.Forms.TextBox Or _
                    TypeOf ctl Is System.Windows.Forms.ComboBox Or _
                    TypeOf ctl Is System.Windows.Forms.ProgressBar Or _
                    TypeOf ctl Is System.Windows.Forms.MaskedTextBox Or _
                    TypeOf ctl Is System.Windows.Forms.NumericUpDown Then
                    colColor = Split(colorTextBox, ",")
                ElseIf TypeOf ctl Is System.Windows.Forms.ListBox Then
                    colColor = Split(colorFondoLista, ",")
                ElseIf TypeOf ctl Is System.Windows.Forms.Label Or TypeOf ctl Is System.Windows.Forms.CheckBox _
                    Or TypeOf ctl Is System.Windows.Forms.RadioButton Or TypeOf ctl Is System.Windows.Forms.TrackBar Then
                    colColor = Split(colorLetra, ",")
                ElseIf TypeOf ctl Is System.Windows.Forms.Button Then
                    If ctl.Name = "Zoom1" Then
                        colColor = Split(colorZoom1, ",")
                    ElseIf ctl.Name = "Zoom2" Then
                        colColor = Split(colorZoom2, ",")
                    ElseIf ctl.Name = "Zoom3" Then
                        colColor = Split(colorZoom3, ",")
                    ElseIf ctl.Name = "Zoom4" Then
                        colColor = Split(colorZoom4, ",")
                    Else
                        colColor = Split(colorFondoBoton, ",")
                    End If
                    ' Same rule as at the top level: enabled first, then disabled if listed.
                    ctl.Enabled = True
                    If camposBloqueados.Contains(LCase(ctl.Name)) Then
                        ctl.Enabled = False
                    End If
                End If
                If TypeOf ctl Is System.Windows.Forms.DateTimePicker Then
                    If camposBloqueados.Contains(LCase(ctl.Name)) Then
                        ctl.Enabled = False
                    End If
                End If
                'PONER EL COLOR DEL FONDO A LOS CONTROLES
                If TypeOf ctl Is System.Windows.Forms.Label Then
                    'Para el FORECOLOR DE LOS LABELS
                    ctl.ForeColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                ElseIf TypeOf ctl Is System.Windows.Forms.CheckBox Or TypeOf ctl Is System.Windows.Forms.RadioButton _
                    Or TypeOf ctl Is System.Windows.Forms.TrackBar Then
                    'Para el FONDO TRANSPARENTE DE LOS LABELS
                    ctl.BackColor = Color.Transparent
                    ctl.ForeColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                ElseIf TypeOf ctl Is System.Windows.Forms.DataGridView Then
                    'COLOR DE LETRA DE CABECERA DE LA GRID
                    Dim grid As System.Windows.Forms.DataGridView = ctl

                    colColor = Split(colorFondoGrid, ",")
                    grid.BackgroundColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                    colColor = Split(colorCabeceraGrid, ",")
                    grid.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                    colColor = Split(colorFocoGrid, ",")
                    grid.DefaultCellStyle.SelectionBackColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                    grid.DefaultCellStyle.SelectionForeColor = Color.Black
                ElseIf TypeOf ctl Is System.Windows.Forms.MonthCalendar Then
                    Dim calendario As System.Windows.Forms.MonthCalendar = ctl
                    colColor = Split(colorTextBox, ",")
                    calendario.BackColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                    colColor = Split(colorBarras, ",")
                    calendario.TitleBackColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                ElseIf TypeOf ctl Is System.Windows.Forms.PictureBox Then
                    ctl.BackColor = Color.Transparent
                Else
                    ' Background for the types not handled by a dedicated branch, as at the top
                    ' level.
                    ctl.BackColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                    'Colorear los botones
                    If TypeOf ctl Is System.Windows.Forms.Button Then
                        Dim boton As Button = ctl
                        boton.FlatAppearance.BorderColor = Color.FromArgb(colBordes(0), colBordes(1), colBordes(2))
                        colColor = Split(colorLetraBoton, ",")
                        boton.ForeColor = Color.FromArgb(colColor(0), colColor(1), colColor(2))
                    End If
                End If
                If TypeOf ctl Is System.Windows.Forms.PictureBox Then
                    If ctl.Name = "PictureBoxCliente" Then
                        Dim imagen As System.Windows.Forms.PictureBox = ctl
                        Dim bd As ConexionBD = New ConexionBD(conexionPG)
                        imagen.Image = Nothing
                        Dim lectorTabla As System.Data.DataTableReader = bd.ConsultaBD_DataTableReader("SELECT * FROM REFERENCIA_ARCHIVOS A, CLIENTES B WHERE A.CAMPO1BASE=B.PICTURECLI")
                        If lectorTabla.Read Then
                            If File.Exists(Application.StartupPath & "\FICHEROSADICIONALES\" & lectorTabla("campo1base")) = True Then
                                imagen.Load(Application.StartupPath & "\FICHEROSADICIONALES\" & lectorTabla("campo1base"))
                            End If
                        End If
                    End If
                End If
            End If
            ' Nested controls feed the same palabrasDiccionario list, which is written by
            ' ColorearFormulario after the recursion returns.
            If diccionarioPendiente = True Then
                Call GuardarTextosControl(ctl)
            End If
            On Error GoTo 0
        Loop
        'Liberar memoria del ciclo de control hijo Disposable
        If TypeOf enumerador Is System.IDisposable Then
            TryCast(enumerador, IDisposable).Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Moves to the next palette id, wrapping around. Example: with max(id) 5, a current index of 3
    ''' stores 4, and a current index of 5 or more stores 1. Uses conexionPG directly, so that
    ''' connection must already be open; any error is swallowed and nothing is written.
    ''' </summary>
    Public Sub AumentarIndicecol()
        Dim sql As String
        Dim comando As New NpgsqlCommand()
        Dim lector As NpgsqlDataReader = Nothing
        Dim indicecolorAct As Integer = 1
        Dim indicecolorAnt As Integer
        indicecolorAnt = ObtenerIndicecol()
        'Coger el máximo
        Try
            ' On an empty colores table max(id) is NULL, the conversion to Integer throws and the
            ' catch skips the update.
            sql = "select max(id) from colores "
            comando = New NpgsqlCommand(sql, conexionPG)
            lector = comando.ExecuteReader()
            If lector.Read Then
                indicecolorAct = lector.GetValue(0)
            End If
            ' Resetting to 0 before adding 1 makes the sequence restart at 1.
            If indicecolorAnt >= indicecolorAct Then
                indicecolorAnt = 0
            End If
            ' The new id is written into the colores row whose parametro is 'Indicecol' and whose
            ' campo1base equals nombreDisco & nombreProc.
            sql = "update colores set id= " & indicecolorAnt + 1 & " where parametro='Indicecol' and campo1base='" & nombreDisco & nombreProc & "'"
            comando = New NpgsqlCommand(sql, conexionPG)
            comando.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        ' Cleanup runs after the Try, so it also happens when the query threw.
        If comando IsNot Nothing Then
            comando.Dispose()
        End If
        If lector IsNot Nothing Then
            lector.Close()
        End If
    End Sub
    ''' <summary>
    ''' Adds one control's visible text to the word list: column headers for a grid, the Text
    ''' property for anything else. Controls with the listed names are skipped entirely; it does not
    ''' recurse, since the traversal already visits every child.
    ''' </summary>
    Private Sub GuardarTextosControl(ByVal control As System.Windows.Forms.Control)
        'Guarda en un Array los valores del control
        Dim grid As System.Windows.Forms.DataGridView
        Dim columna As System.Windows.Forms.DataGridViewColumn
        If control.Name = "LabelProceso" Or _
            control.Name = "gridArchivos" Or control.Name = "lbVistas" Or _
            control.Name = "gridFamilia" Or control.Name = "gridGeneral" Or _
            control.Name = "gridlista" Or control.Name = "grdMantHistorico" Or
            control.Name = "grd_Consultas" Or control.Name = "grd_fases" Or _
            control.Name = "ControlExcluido1" Or control.Name = "ControlExcluido2" Then
            Exit Sub
        End If
        If TypeOf control Is System.Windows.Forms.DataGridView Then
            ' The new grid created here is replaced at once by the cast control.
            grid = New DataGridView
            grid = control
            For Each columna In grid.Columns
                If columna.HeaderText.Length > 0 Then
                    AgregarPalabra(columna.HeaderText)
                End If
            Next
        Else
            If control.Text.Length > 0 Then
                Call AgregarPalabra(control.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps a caption only when it is longer than one character and contains at least one accented
    ''' vowel, ü, or one of . / , : ; ! ¡ ¿ ? [. The match runs on a lowercased copy, so "Á" counts,
    ''' but the original text is stored. Example: "Código" and "Aceptar:" are kept, "Nombre" is not.
    ''' </summary>
    Private Sub AgregarPalabra(ByVal texto As String)


        If texto.Length > 1 Then
            ' Inside the brackets "[" is literal and "]" closes the class, so "+" only repeats the
            ' class, and a single qualifying character is enough for a match.
            Dim regex As New Text.RegularExpressions.Regex("[áéíóúü./,:;!¡¿?[]+")
            Dim coincidencias As Text.RegularExpressions.MatchCollection

            coincidencias = regex.Matches(LCase(texto))
            If coincidencias.Count > 0 Then
                palabrasDiccionario.Add(texto)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts every collected word not already in DICCIONARIO, numbering new rows after the
    ''' current maximum id. On Error Resume Next lets the loop go on past a failed query or insert.
    ''' </summary>
    Private Sub GrabarDiccionario()
        On Error Resume Next
        Dim siguienteId As Long = 1
        Dim bd As ConexionBD = New ConexionBD(conexionPG)
        Dim lectorTabla As System.Data.DataTableReader = bd.ConsultaBD_DataTableReader("SELECT MAX(ID) FROM DICCIONARIO ")
        If lectorTabla.Read Then
            ' With an existing maximum of 41 the expression gives 42; if it raises an error, On
            ' Error Resume Next leaves siguienteId at 1.
            siguienteId = lectorTabla("max") + IIf(IsDBNull(lectorTabla("max")), 0, 1)
        End If
        lectorTabla.Close()
        Dim palabra As String
        For Each palabra In palabrasDiccionario
            If palabra.Length > 1 Then
                ' Words are cut to 255 characters before the lookup and the insert, so two long
                ' captions that share their first 255 characters count as one word.
                If palabra.Length > 255 Then
                    palabra = palabra.Substring(0, 255)
                End If
                ' Apostrophes are removed so the word can sit inside a quoted SQL literal; the
                ' Replace calls below repeat the same removal.
                If palabra.Contains("'") = True Then
                    palabra = palabra.Replace("'", "")
                End If
                ' The lookup runs per word against the table, so a word repeated in the list is
                ' inserted once: its second occurrence finds the row just added.
                lectorTabla = bd.ConsultaBD_DataTableReader("SELECT ID FROM DICCIONARIO WHERE PALABRA='" & Replace(palabra, "'", "") & "'")
                If lectorTabla.Read = False Then
                    lectorTabla.Close()
                    bd.GrabacionBD("INSERT INTO DICCIONARIO (ID, PALABRA) VALUES (" & siguienteId & ", '" & Replace(palabra, "'", "") & "')")
                    ' The id advances only on an insert, keeping ids consecutive for new words.
                    siguienteId = siguienteId + 1
                End If
            End If
        Next
        ' Cleared even if some inserts failed, because errors were skipped, so later passes of
        ' this instance collect no more words.
        diccionarioPendiente = False
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Returns True only when nombreLlamador is not yet in FORMULARIOS, inserting it at once.
    ''' Caption collection therefore happens only for the instance that first registers a caller
    ''' name.
    ''' </summary>
    Private Function RegistrarFormulario() As Boolean
        Dim resultado As Boolean = True
        Dim bd As ConexionBD = New ConexionBD(conexionPG)
        Dim lectorTabla As System.Data.DataTableReader = bd.ConsultaBD_DataTableReader("SELECT ID FROM FORMULARIOS WHERE IDFORMULARIO='" & nombreLlamador & "'")
        If lectorTabla.Read = True Then
            resultado = False
        Else
            Dim ret As Integer
            ret = bd.GrabacionBD("INSERT INTO FORMULARIOS (IDFORMULARIO) VALUES ('" & nombreLlamador & "')")
        End If
        ' The reader is closed on both paths, after the insert in the new-name case.
        lectorTabla.Close()
        Return resultado
    End Function
End Class
