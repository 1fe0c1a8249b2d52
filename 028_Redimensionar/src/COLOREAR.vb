' Colours a Windows Forms form and all its nested controls from a colour scheme stored in the
' database. On the first pass of an instance it also collects control texts for translation.
' ColorearFormulario drives the work: ObtenerIndicecol picks a scheme number, CargarColores fills
' the string fields with raw colour text, and the form's direct controls are coloured while each
' container is handed to ColorearControles, which recurses and picks a container colour by nesting
' depth. The read-only properties turn the same fields into Color values and fall back to a fixed
' colour whenever a field does not parse, while the colouring loops split the fields themselves
' without that fallback. Whether texts are captured is decided once in the constructor;
' GrabarTextosPendientes stores them and switches capture off, and the form is then passed to
' Idiomas for translation.
Imports System.Data.OleDb
Imports ConexionBD
''' <summary>
''' Keeps one connection and one disk and procedure pair for its whole lifetime. The colour fields
''' are refilled only inside ColorearFormulario, so the properties reflect the scheme loaded by the
''' most recent call and return their fallbacks until a load has succeeded.
''' </summary>
Public Class Colorear
    ''' <summary>
    ''' Each colour field holds the raw column text, three components joined by the separator used
    ''' in every Split below. A database null is stored as "0", which has only one component and so
    ''' never yields a colour; the bar colour alone is left empty instead, so ColorearFormulario
    ''' skips it.
    ''' </summary>
    Private colorPadre As String
    Private colorHijo As String
    Private colorNieto As String
    Private colorBisNieto As String
    Private colorTextBox As String
    Private colorFondoBoton As String
    Private colorLetra As String
    Private colorZoom1 As String
    Private colorZoom2 As String
    Private colorZoom3 As String
    Private colorZoom4 As String
    Private colorBarras As String
    Private colorFoco As String
    Private colorResalto As String
    Private colorMarcoBoton As String
    Private colorLetraBoton As String
    Private colorFondoGrid As String
    Private colorFondoLista As String
    Private colorCabeceraGrid As String

    Public Const color_Azul = "AZUL"
    Public Const color_Gris = "GRIS"
    Public Const color_Verde = "VERDE"
    Public Const color_Amarillo = "AMARILLO"


    ''' <summary>
    ''' Used by every query in this class, by each ConexionBD object created here and by the
    ''' translation step. The constructor already runs a query through it, so it must be usable
    ''' before New is called.
    ''' </summary>
    Private cnConexion As OleDbConnection
    ''' <summary>
    ''' Joined with procActual, disk first, to form the value ObtenerIndicecol looks up. A Nothing
    ''' value acts as empty text in that concatenation.
    ''' </summary>
    Private discoActual As String
    Private procActual As String


    ''' <summary>
    ''' Filled by CapturarTextoControl during a colouring pass and not cleared in this class. It is
    ''' written to the database only once, because GrabarTextosPendientes turns capture off
    ''' afterwards.
    ''' </summary>
    Private textosCapturados As New List(Of String)
    ''' <summary>
    ''' Set in the constructor and cleared by GrabarTextosPendientes. As a result, only the first
    ''' ColorearFormulario call on an instance captures, stores and translates texts; every later
    ''' call only colours.
    ''' </summary>
    Private capturarTextos As Boolean = True

    ''' <summary>
    ''' GrabarTextoPendiente takes its text from this field rather than from a parameter.
    ''' </summary>
    Private textoPendiente As String
    ''' <summary>
    ''' Read once in the constructor and compared with the same default value both there and in
    ''' TraducirFormulario.
    ''' </summary>
    Private letraActual As String

    'Establece índice automático de color del directorio solicitado.
    Public Sub New(ByVal Conexion As OleDbConnection, ByVal disco As String, ByVal proc As String)
        cnConexion = Conexion
        discoActual = disco
        procActual = proc

        ' The language query runs during construction. Any failure in it comes out of New, because
        ' ObtenerLetraEstandar has no error handling of its own.
        letraActual = ObtenerLetraEstandar()
        ' Capture is on only when the stored value differs from the default. A missing row, a null
        ' column or empty text all make ObtenerLetraEstandar return the default, so capturarTextos
        ' becomes False and nothing is recorded or translated.
        If letraActual <> A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1191) Then
            capturarTextos = True
        Else
            capturarTextos = False
        End If

    End Sub
    'Obtiene el índice de la combinación de colores que 
    'este ASIGNADO en el directorio y procedimiento del formTs
    Public Function ObtenerIndicecol() As Integer
        Dim sql As String
        Dim rs_Aux As DataTableReader = Nothing
        ' Starts at 1. The data-source checks below may change it, and a row returned by the query
        ' overrides both.
        Dim index As Integer = 1

        ' The four checks are not exclusive and run in this order, so the last match wins. For
        ' example, a data source containing both the text tested here and the text tested for 3
        ' ends with index 3.
        If cnConexion.DataSource.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(48)) Then index = 2
        If cnConexion.DataSource.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(77)) Then index = 4
        If cnConexion.DataSource.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(102)) Then index = 1
        If cnConexion.DataSource.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(137)) Then index = 3

        Try
            ' The disk and procedure texts are joined, one fixed substring inside them is replaced
            ' by another, and the query is closed with that same replaced substring.
            sql = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(156) & Replace(discoActual & procActual, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(288), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1537)) & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(288)
            Dim coman As New OleDbDataAdapter(sql, cnConexion)
            Dim ds As New DataTable()
            ' Fill opens the connection if it is closed and closes it again afterwards; if the
            ' connection was already open, Fill leaves it open.
            coman.Fill(ds)
            rs_Aux = ds.CreateDataReader
            ' Only the first column of the first row is used. With no row, the value chosen from
            ' the data source stands.
            If rs_Aux.Read Then
                ' A null or non-numeric value makes this conversion throw. The empty Catch
                ' swallows the error, so index keeps the data-source value.
                index = CType(rs_Aux.GetValue(0), Integer)
            End If
        Catch ex As Exception
        End Try
        ' rs_Aux is still Nothing if the query itself failed, which is why it is checked before
        ' closing.
        If rs_Aux IsNot Nothing Then
            rs_Aux.Close()
        End If
        Return index
    End Function
    'Obtiene la combinación de colores asignada al índice indicado.
    Private Sub CargarColores(ByVal indice As Integer)

        Dim sql As String
        Dim comando As New OleDbCommand()
        Dim rsColores As DataTableReader = Nothing

        Try
            ' The scheme number is appended to the query as text; for index 3, the query simply
            ' ends in 3.
            sql = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(291) & indice

            Dim coman As New OleDbDataAdapter(sql, cnConexion)
            Dim ds As New DataTable()
            ' If Fill or Read fails, the empty Catch ends the method and every colour field keeps
            ' what it held before.
            coman.Fill(ds)
            rsColores = ds.CreateDataReader
            ' Each column below is copied as text. A null column is replaced by 0, which the
            ' properties reject and swap for their fallback. A null bar colour is left empty
            ' instead, since ColorearFormulario splits it before any error handling is active.
            If rsColores.Read Then
                ' Select Case True with Case True always runs its block. The assignments run in
                ' this order: if a named column is missing, Item throws, the Catch ends the load,
                ' and each field after the failing one keeps its value from the previous call, or
                ' Nothing before any call.
                Select Case True
                    Case True

                        'COLOR PADRE vB,R,G
                        colorPadre = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(370))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(370)))
                        'COLOR HIJO
                        colorHijo = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(393))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(393)))
                        'COLOR NIETO
                        colorNieto = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(414))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(414)))
                        'Color Padre secundario
                        colorBisNieto = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(437))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(437)))
                        'COLOR TEXTBOX Y FRAMES
                        colorTextBox = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(466))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(466)))

                        ' IIf evaluates both of its branches, so each column is read twice. A null
                        ' becomes the integer 0, which is stored in the String field as the text
                        ' "0".
                        colorLetra = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(493))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(493)))

                        colorFondoBoton = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(516))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(516)))
                        'COLOR Zoom1971
                        colorZoom1 = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(539))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(539)))

                        colorZoom2 = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(562))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(562)))

                        colorZoom3 = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(585))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(585)))

                        colorZoom4 = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(608))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(608)))

                        ' Only this field stores an empty string for a null. ObtenerColor_Barras
                        ' turns that into Gray, and ColorearFormulario's length test skips it.
                        colorBarras = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(631))) = True, "", rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(631)))

                        colorFoco = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(656))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(656)))

                        colorResalto = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(677))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(677)))

                        colorMarcoBoton = IIf(IsDBNull(rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(704))) = True, 0, rsColores.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(704)))


                End Select
            End If

        Catch ex As Exception

        End Try
        ' Reached whether the load succeeded, found no row or failed. In the last two cases the
        ' fields keep the values they held before.
        If comando IsNot Nothing Then
            comando.Dispose()
        End If
        If rsColores IsNot Nothing Then
            rsColores.Close()
        End If
    End Sub
    'Retorna color formulario y menus
    Public ReadOnly Property ObtenerColorPadre() As Color
        Get
            ' Split replaces the four-slot array declared above. A field holding "0", empty text
            ' or Nothing yields a single element, so vecAux(1) throws and the Catch returns
            ' WhiteSmoke.
            Try
                Dim vecAux(3) As String
                vecAux = Split(colorPadre, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                ' Each part is converted to Integer implicitly. Non-numeric text, or a component
                ' outside 0 to 255 such as 300, throws and also ends in the fallback. Parts beyond
                ' the third are ignored, so the three parts 70, 130 and 180 give FromArgb(70, 130,
                ' 180).
                Return System.Drawing.Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return System.Drawing.Color.WhiteSmoke

            End Try
        End Get
    End Property
    'Retorna color de los marcos  pricipales o cajas grid
    Public ReadOnly Property ObtenercolorHijo() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' Parsed in the same way as ObtenerColorPadre. Gray is returned when colorHijo has
                ' fewer than three parts or a part is not a valid component.
                vecAux = Split(colorHijo, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return System.Drawing.Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))
            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property
    'Retorna color subpaneles, fichas, o objetos  panel principales
    Public ReadOnly Property ObtenercolorNieto() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' DarkGray is the fallback when colorNieto does not split into three valid
                ' components.
                vecAux = Split(colorNieto, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return System.Drawing.Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))
            Catch ex As Exception
                Return Color.DarkGray
            End Try
        End Get
    End Property
    'Retorna color subpaneles, fichas, o objetos  panel principales
    Public ReadOnly Property ObtenercolorBisNieto() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' This getter reads colorBisNieto, the field ColorearControles uses for containers
                ' four or more levels deep, and falls back to WhiteSmoke.
                vecAux = Split(colorBisNieto, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return System.Drawing.Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))
            Catch ex As Exception
                Return Color.WhiteSmoke
            End Try
        End Get
    End Property
    'Retorna color Textbox y similares
    Public ReadOnly Property ObtenercolorTextBox() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' White is returned when colorTextBox has fewer than three parts, for example when
                ' a null column stored "0".
                vecAux = Split(colorTextBox, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return System.Drawing.Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.White
            End Try
        End Get
    End Property
    'Retorna color Fondo boton
    Public ReadOnly Property ObtenercolorFondoBoton() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' The fallback White applies to the general button background; the four zoom
                ' buttons read their own fields.
                vecAux = Split(colorFondoBoton, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.White
            End Try
        End Get
    End Property
    'Retorna color letras
    Public ReadOnly Property Obtenercolorletra() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' Black is returned when colorLetra does not parse into three components in range.
                vecAux = Split(colorLetra, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.Black
            End Try
        End Get
    End Property
    'Retorna color Zoom1
    Public ReadOnly Property ObtenercolorZoom1() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' Gray is the fallback here and for the other three zoom getters below.
                vecAux = Split(colorZoom1, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property
    'Retorna color Zoom2
    Public ReadOnly Property ObtenercolorZoom2() As Color
        Get

            Try
                Dim vecAux(3) As String
                ' Same three-part parse of colorZoom2; any conversion or range error returns Gray.
                vecAux = Split(colorZoom2, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property
    'Retorna color Zoom3
    Public ReadOnly Property ObtenercolorZoom3() As Color
        Get

            Try
                Dim vecAux(3) As String
                ' Same three-part parse of colorZoom3; any conversion or range error returns Gray.
                vecAux = Split(colorZoom3, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property
    'Retorna color Zoom4
    Public ReadOnly Property ObtenercolorZoom4() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' colorZoom4 also supplies grid header colours in the colouring loops, but there
                ' it is split without this fallback.
                vecAux = Split(colorZoom4, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property
    'Retorna color de las barras
    Public ReadOnly Property ObtenerColor_Barras() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' An empty colorBarras, as CargarColores stores for a null column, splits into one
                ' element and gives Gray.
                vecAux = Split(colorBarras, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property
    'Retorna color foco en Campos , combos, etc
    Public ReadOnly Property ObtenerColor_Foco() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' Yellow is the fallback when colorFoco lacks three valid parts.
                vecAux = Split(colorFoco, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.Yellow
            End Try
        End Get
    End Property
    'Retorna color del resaltado general, solo los punticos
    Public ReadOnly Property ObtenerColor_Resalto() As Color
        Get

            Try
                Dim vecAux(3) As String
                ' Yellow is also the fallback when colorResalto lacks three valid parts.
                vecAux = Split(colorResalto, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.Yellow
            End Try
        End Get
    End Property
    'Retorna color marco onjetos boton contorno
    Public ReadOnly Property ObtenerColor_MarcoBoton() As Color
        Get

            Try
                Dim vecAux(3) As String
                ' Silver is returned when colorMarcoBoton cannot be parsed. The colouring loops
                ' read the same field into borde directly.
                vecAux = Split(colorMarcoBoton, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.Silver
            End Try
        End Get
    End Property
    'Retorna color letras botones
    Public ReadOnly Property ObtenerColor_Letra_Boton() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' Black is returned whenever colorLetraBoton does not hold three valid components.
                vecAux = Split(colorLetraBoton, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.Black
            End Try
        End Get
    End Property
    'Retorna color fondo cabecera de grids
    Public ReadOnly Property ObtenerColor_Cabecera_Grid() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' Black is returned whenever colorCabeceraGrid does not hold three valid
                ' components.
                vecAux = Split(colorCabeceraGrid, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.Black
            End Try
        End Get
    End Property
    'Retorna color fondo registos grids
    Public ReadOnly Property ObtenerColor_Fondo_Grid() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' Black is returned whenever colorFondoGrid does not hold three valid components.
                vecAux = Split(colorFondoGrid, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.Black
            End Try
        End Get
    End Property
    'Retorna color fondo listbox
    Public ReadOnly Property ObtenerColor_Fondo_Lista() As Color
        Get
            Try
                Dim vecAux(3) As String
                ' White is returned whenever colorFondoLista does not hold three valid components.
                vecAux = Split(colorFondoLista, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                Return Color.FromArgb(vecAux(0), vecAux(1), vecAux(2))

            Catch ex As Exception
                Return Color.White
            End Try
        End Get


    End Property
    'Aplica los colores al formulario y a sus controles
    Public Sub ColorearFormulario(ByRef form As Form)
        Dim nombreFOrm As String
        nombreFOrm = form.Name

        ' Reloads the scheme on every call, so database changes apply to the next form coloured.
        ' ObtenerIndicecol has to run first because CargarColores needs its number.
        CargarColores(ObtenerIndicecol)

        Dim color_texto(3) As String
        Dim borde(3) As String
        ' Button border parts are split once for the whole top-level pass. If colorMarcoBoton has
        ' fewer than three parts, each BorderColor assignment below fails and is skipped under On
        ' Error Resume Next, so the border keeps its earlier colour.
        borde = Split(colorMarcoBoton, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
        ' This runs before On Error Resume Next is active. An empty bar colour, as a null column
        ' leaves it, is skipped; one that is not empty but has fewer than three parts throws out
        ' of this method before any control is coloured. Its result also seeds color_texto, which
        ' the loop reuses for controls that match no type below.
        If Not IsNothing(colorBarras) Then
            If colorBarras.Length > 0 Then
                color_texto = Split(colorBarras, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                form.BackColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
            End If
        End If
        Dim myControl As Control
        ' Only the form's direct children are enumerated here; deeper controls are reached through
        ' ColorearControles.
        Dim contForm As IEnumerator = form.Controls.GetEnumerator
        Do While (contForm.MoveNext)
            myControl = CType(contForm.Current, Control)
            ' Within this iteration, a failing statement is skipped and the next one runs, so one
            ' bad colour or a control without a Tag does not stop the pass. On Error GoTo 0 at the
            ' end of the iteration turns this off again before MoveNext.
            On Error Resume Next
            ' Controls with these three names are not descended into, but they are still coloured
            ' below if their Tag allows it.
            If myControl.Name <> A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(744) _
            And myControl.Name <> A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(769) _
            And myControl.Name <> A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(786) Then
                If myControl.HasChildren Then
                    ' Children are coloured before their container, starting at depth 2. This is
                    ' why nested labels compare against the container's colour from before this
                    ' pass.
                    ColorearControles(myControl, 2)
                End If
            End If
            ' A Tag containing the marker text excludes the control from colouring but not from
            ' text capture further down. A Nothing Tag makes this test throw, and On Error Resume
            ' Next absorbs the error.
            If myControl.Tag.ToString.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(805)) = False Then
                ' Top-level panels and group boxes take colorPadre, or colorBarras when their
                ' lower-cased name contains the fixed text. In ColorearControles, a depth-based
                ' colour replaces colorPadre.
                If TypeOf myControl Is System.Windows.Forms.Panel Or TypeOf myControl Is System.Windows.Forms.GroupBox Then
                    If InStr(LCase(myControl.Name), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(808)) > 0 Then
                        color_texto = Split(colorBarras, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    Else
                        color_texto = Split(colorPadre, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))

                    End If
                ElseIf TypeOf myControl Is System.Windows.Forms.TextBox Or _
                TypeOf myControl Is System.Windows.Forms.ComboBox Or _
                TypeOf myControl Is System.Windows.Forms.ProgressBar Or _
                TypeOf myControl Is System.Windows.Forms.MaskedTextBox Or _
                TypeOf myControl Is System.Windows.Forms.NumericUpDown Then
                    ' Text-entry controls, combo boxes, progress bars and numeric spinners share
                    ' colorTextBox, as do list boxes just below.
                    color_texto = Split(colorTextBox, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                ElseIf TypeOf myControl Is System.Windows.Forms.ListBox Then
                    color_texto = Split(colorTextBox, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                ElseIf TypeOf myControl Is System.Windows.Forms.Label Or _
                TypeOf myControl Is System.Windows.Forms.CheckBox Or _
                TypeOf myControl Is System.Windows.Forms.RadioButton Or _
                TypeOf myControl Is System.Windows.Forms.TrackBar Then
                    ' For these types, the split value is used later as ForeColor, not as
                    ' BackColor.
                    color_texto = Split(colorLetra, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                ElseIf TypeOf myControl Is System.Windows.Forms.Button Then
                    ' Four buttons, matched by exact name, take the four zoom colours; any other
                    ' button takes colorFondoBoton.
                    If myControl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(835) Then
                        color_texto = Split(colorZoom1, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    ElseIf myControl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(852) Then
                        color_texto = Split(colorZoom2, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    ElseIf myControl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(869) Then
                        color_texto = Split(colorZoom3, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    ElseIf myControl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(886) Then
                        color_texto = Split(colorZoom4, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    Else
                        color_texto = Split(colorFondoBoton, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    End If
                    ' Every untagged button is enabled here, whatever its state was before
                    ' colouring.
                    myControl.Enabled = True
                End If
                If TypeOf myControl Is System.Windows.Forms.DateTimePicker Then
                End If
                ' A label gets the letter colour only when its BackColor equals the form's, which
                ' is already the bar colour if one was set above. Any other label gets black text.
                If TypeOf myControl Is System.Windows.Forms.Label Then
                    If myControl.BackColor = form.BackColor Then
                        myControl.ForeColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                    Else
                        myControl.ForeColor = Color.Black
                    End If
                ElseIf TypeOf myControl Is System.Windows.Forms.CheckBox Or TypeOf myControl Is System.Windows.Forms.RadioButton Or TypeOf myControl Is System.Windows.Forms.TrackBar Then
                    ' Check boxes, radio buttons and track bars get a transparent background with
                    ' the letter colour as text colour.
                    myControl.BackColor = Color.Transparent
                    myControl.ForeColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                ElseIf TypeOf myControl Is System.Windows.Forms.DataGridView Then
                    Dim myControl1 As DataGridView
                    myControl1 = CType(myControl, DataGridView)
                    ' Grids ignore the colour chosen above and read three fields directly:
                    ' background from colorTextBox, header from colorZoom4 and selection from
                    ' colorNieto. color_texto is left holding colorNieto, which the next unmatched
                    ' control inherits.
                    color_texto = Split(colorTextBox, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    myControl1.BackgroundColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                    color_texto = Split(colorZoom4, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    myControl1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                    color_texto = Split(colorNieto, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    myControl1.DefaultCellStyle.SelectionBackColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                    myControl1.DefaultCellStyle.SelectionForeColor = Color.Black
                ElseIf TypeOf myControl Is System.Windows.Forms.MonthCalendar Then
                    Dim myControl1 As MonthCalendar
                    myControl1 = CType(myControl, MonthCalendar)
                    color_texto = Split(colorTextBox, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    myControl1.BackColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                    ' The calendar title takes colorBarras, and color_texto keeps that value for
                    ' later controls in the loop.
                    color_texto = Split(colorBarras, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    myControl1.TitleBackColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                ElseIf TypeOf myControl Is System.Windows.Forms.TreeView Then
                    Dim myControl1 As TreeView
                    myControl1 = CType(myControl, TreeView)
                    color_texto = Split(colorTextBox, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    myControl1.BackColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                ElseIf TypeOf myControl Is System.Windows.Forms.PictureBox Then
                    myControl.BackColor = Color.Transparent
                Else
                    ' Reached by panels, input controls, list boxes, buttons and any type not
                    ' matched above. An unmatched type such as DateTimePicker has no colour chosen
                    ' for it, so it gets whatever color_texto still holds from an earlier control
                    ' or from the bar-colour seed.
                    myControl.BackColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                    If TypeOf myControl Is System.Windows.Forms.Button Then
                        Dim myControl1 As Button
                        myControl1 = CType(myControl, Button)
                        ' The border colour comes from borde, split at the start, not from
                        ' color_texto.
                        myControl1.FlatAppearance.BorderColor = Color.FromArgb(borde(0), borde(1), borde(2))
                    ElseIf TypeOf myControl Is System.Windows.Forms.PictureBox Then
                        myControl.BackColor = Color.Transparent

                    End If

                End If
            End If
            ' Capture runs for every control, tagged or not, and for containers after their
            ' children.
            If capturarTextos Then
                CapturarTextoControl(myControl)
            End If

            On Error GoTo 0

        Loop
        If TypeOf contForm Is IDisposable Then
            TryCast(contForm, IDisposable).Dispose()
        End If

        ' GrabarTextosPendientes switches capture off, but this condition has already been
        ' evaluated. Translation therefore still runs in this call, and in no later call on the
        ' same instance.
        If capturarTextos Then
            GrabarTextosPendientes()
            TraducirFormulario(form)
        End If
    End Sub
    'Captura el texto de los controles si tiene caracteres no alfanumericos.
    Private Sub CapturarTextoControl(ByVal ctrl As Control)
        ' Controls with any of these names are not recorded, and for grids their headers are not
        ' scanned.
        If ctrl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(903) Or
            ctrl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(930) Or
            ctrl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(953) Or
            ctrl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(978) Or
            ctrl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(991) Or
            ctrl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1014) Or
            ctrl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1045) Or
            ctrl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1070) Or
            ctrl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1095) Or
            ctrl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1128) Or
            ctrl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1161) Then
            Exit Sub
        End If

        ' For a grid, the column header texts are recorded instead of the control's Text.
        If TypeOf ctrl Is System.Windows.Forms.DataGridView Then
            Dim myGrid As New DataGridView
            myGrid = CType(ctrl, DataGridView)

            Dim myGridColumn As Windows.Forms.DataGridViewColumn
            Dim myGridColumnEnumerator As IEnumerator = myGrid.Columns.GetEnumerator
            ' The Finally block disposes the enumerator even if RegistrarTexto throws. The
            ' exception then passes to the caller, where On Error Resume Next absorbs it.
            Try
                Do While (myGridColumnEnumerator.MoveNext)
                    myGridColumn = CType(myGridColumnEnumerator.Current, DataGridViewColumn)
                    If myGridColumn.HeaderText.Length > 0 Then
                        RegistrarTexto(myGridColumn.HeaderText)
                    End If
                Loop
            Finally
                If TypeOf myGridColumnEnumerator Is IDisposable Then
                    TryCast(myGridColumnEnumerator, IDisposable).Dispose()
                End If
            End Try

        Else
            ' Empty Text is skipped here; one-character text is skipped in RegistrarTexto.
            If ctrl.Text.Length > 0 Then
                RegistrarTexto(ctrl.Text)
            End If

        End If

    End Sub

    Private Sub RegistrarTexto(ByVal texto As String)

        ' Texts of one character are ignored. Longer ones are kept only if the fixed pattern
        ' matches the lower-cased text at least once, and the text is stored with its original
        ' casing. Duplicates are added as often as they occur.
        If texto.Length > 1 Then
            Dim RegularExp As New System.Text.RegularExpressions.Regex(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1180))
            Dim Matches As System.Text.RegularExpressions.MatchCollection = RegularExp.Matches(LCase(texto))
            If Matches.Count > 0 Then
                textosCapturados.Add(texto)
            End If

        End If

    End Sub
    'Tomamos repositorio de letra utilizada
    Private Function ObtenerLetraEstandar() As String
        ' Starts with the default, so a missing row, a null column and empty text all return the
        ' same value.
        Dim _LetraEstandar As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1191)
        Dim bd As New ConexionBD.ConexionBD(cnConexion)
        ' A failure in this query or in Read is not caught here and reaches the constructor.
        Dim rs_Clientes As DataTableReader = bd.ConsultaBD_DataTableReader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1212))
        If rs_Clientes.Read Then
            ' IIf evaluates both branches, so the column is read even when it is null. The
            ' assignment converts the result to String.
            _LetraEstandar = IIf(IsDBNull(rs_Clientes.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1267))) = True, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1191), rs_Clientes.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1267)))
            If _LetraEstandar.Length = 0 Then
                _LetraEstandar = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1191)
            End If
        End If
        rs_Clientes.Close()
        Return _LetraEstandar
    End Function
    'buscar letra corecta y traducir formulario
    Private Sub TraducirFormulario(ByRef formulario As Form)

        ' Calls from ColorearFormulario happen only while capture is on, which the constructor
        ' allowed only under this same condition.
        If letraActual <> A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1191) Then
            ' A new Idiomas object is created for each translation and given the shared connection
            ' and the form.
            Dim idioma As New Idiomas
            idioma.TraducirFormulario(cnConexion, formulario)
        End If

    End Sub
    'Proceso para grabar un archivo txt indicando el error en la ruta sistema/admin
    Public Sub crearArchivoCarpetaRed(ByVal contenido As String)

        ' Any I/O failure, such as a missing folder or a locked file, is swallowed and nothing is
        ' written.
        Try
            Dim Archivo As String = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1280)
            Dim text1 As String = ""
            Dim cont2 As Long = 1
            Dim aviso As Boolean = False
            Dim errors As Integer = 1

            ' The path is the startup folder followed by two fixed texts. Nothing is inserted
            ' between entries, so contenido has to carry its own line breaks.
            Dim vNombreFichero As String = Application.StartupPath & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1317) & Archivo
            If IO.File.Exists(vNombreFichero) = True Then

                ' Select Case True with Case True always appends to the existing file.
                Select Case True
                    Case True
                        Dim sWriter As IO.StreamWriter = IO.File.AppendText(vNombreFichero)
                        sWriter.Write(contenido)
                        sWriter.Flush()
                        sWriter.Close()
                    Case Else

                End Select

            Else
                text1 = contenido

                Dim fs As IO.FileStream = IO.File.Create(vNombreFichero)
                ' UTF8Encoding(True) adds a byte-order mark only through GetPreamble, and GetBytes
                ' does not include it, so the new file starts directly with the text. Later writes
                ' through AppendText are UTF-8 as well.
                Dim info As Byte() = New System.Text.UTF8Encoding(True).GetBytes(text1)
                fs.Write(info, 0, info.Length)
                fs.Close()
            End If
            errors += 1
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Recursive counterpart of the loop in ColorearFormulario, working on one container's
    ''' children. nivel is the depth of those children, 2 for the contents of a container placed
    ''' directly on the form, and it chooses the colour given to untagged panels and group boxes.
    ''' </summary>
    Private Sub ColorearControles(ByRef contenedor As Control, ByVal nivel As Integer)                       'recupera las clases selecionadas dentro de un formulario
        Dim myControl As Control
        ' Declared fresh on each call, so the first unmatched control in this container does not
        ' inherit a value from the parent's loop; its slots start as Nothing.
        Dim color_texto(3) As String
        Dim borde(3) As String

        ' Split again on each recursion level. The same rule applies: fewer than three parts makes
        ' each button border assignment fail and be skipped.
        borde = Split(colorMarcoBoton, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
        Dim form_else As String
        ' Depth example: a panel on a group box on the form is handled at nivel 2 and gets
        ' colorHijo. Panels inside it, at nivel 3, get colorNieto, and panels at 4 or deeper get
        ' colorBisNieto.
        Select Case nivel
            Case 1
                form_else = colorPadre
            Case 2
                form_else = colorHijo
            Case 3
                form_else = colorNieto
            Case 4
                form_else = colorBisNieto
            Case Else
                form_else = colorBisNieto
        End Select

        Dim contControl As IEnumerator = contenedor.Controls.GetEnumerator
        Do While (contControl.MoveNext)
            myControl = CType(contControl.Current, Control)
            On Error Resume Next
            If myControl.Name <> A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(744) _
            And myControl.Name <> A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(769) _
            And myControl.Name <> A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(786) Then
                If myControl.HasChildren Then
                    ' Depth first: a container's children are finished before the caller's
                    ' iteration colours the container itself.
                    ColorearControles(myControl, nivel + 1)
                End If
            End If
            If myControl.Tag.ToString.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(805)) = False Then
                If TypeOf myControl Is System.Windows.Forms.Panel Or TypeOf myControl Is System.Windows.Forms.GroupBox Then
                    If InStr(LCase(myControl.Name), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(808)) > 0 Then
                        color_texto = Split(colorBarras, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    Else
                        color_texto = Split(form_else, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    End If
                ElseIf TypeOf myControl Is System.Windows.Forms.TextBox Or _
                TypeOf myControl Is System.Windows.Forms.ComboBox Or _
                TypeOf myControl Is System.Windows.Forms.ProgressBar Or _
                TypeOf myControl Is System.Windows.Forms.MaskedTextBox Or _
                TypeOf myControl Is System.Windows.Forms.NumericUpDown Then
                    color_texto = Split(colorTextBox, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                ElseIf TypeOf myControl Is System.Windows.Forms.ListBox Then
                    color_texto = Split(colorTextBox, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                ElseIf TypeOf myControl Is System.Windows.Forms.Label Or _
                TypeOf myControl Is System.Windows.Forms.CheckBox Or _
                TypeOf myControl Is System.Windows.Forms.RadioButton Or _
                TypeOf myControl Is System.Windows.Forms.TrackBar Then
                    color_texto = Split(colorLetra, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                ElseIf TypeOf myControl Is System.Windows.Forms.Button Then
                    If myControl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(835) Then
                        color_texto = Split(colorZoom1, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    ElseIf myControl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(852) Then
                        color_texto = Split(colorZoom2, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    ElseIf myControl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(869) Then
                        color_texto = Split(colorZoom3, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    ElseIf myControl.Name = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(886) Then
                        color_texto = Split(colorZoom4, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    Else
                        color_texto = Split(colorFondoBoton, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    End If
                    myControl.Enabled = True
                End If
                If TypeOf myControl Is System.Windows.Forms.DateTimePicker Then
                End If
                If TypeOf myControl Is System.Windows.Forms.Label Then
                    ' Compares with the container's BackColor, which the caller has not yet
                    ' recoloured in this pass when this line runs.
                    If myControl.BackColor = contenedor.BackColor Then
                        myControl.ForeColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                    Else
                        myControl.ForeColor = Color.Black
                    End If
                ElseIf TypeOf myControl Is System.Windows.Forms.CheckBox Or TypeOf myControl Is System.Windows.Forms.RadioButton Or TypeOf myControl Is System.Windows.Forms.TrackBar Then
                    myControl.BackColor = Color.Transparent
                    myControl.ForeColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                ElseIf TypeOf myControl Is System.Windows.Forms.DataGridView Then
                    Dim myControl1 As DataGridView
                    myControl1 = CType(myControl, DataGridView)
                    color_texto = Split(colorTextBox, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    myControl1.BackgroundColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                    color_texto = Split(colorZoom4, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    myControl1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                    color_texto = Split(colorNieto, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    myControl1.DefaultCellStyle.SelectionBackColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                    myControl1.DefaultCellStyle.SelectionForeColor = Color.Black
                ElseIf TypeOf myControl Is System.Windows.Forms.MonthCalendar Then
                    Dim myControl1 As MonthCalendar
                    myControl1 = CType(myControl, MonthCalendar)
                    color_texto = Split(colorTextBox, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    myControl1.BackColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                    color_texto = Split(colorBarras, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    myControl1.TitleBackColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                ElseIf TypeOf myControl Is System.Windows.Forms.TreeView Then
                    Dim myControl1 As TreeView
                    myControl1 = CType(myControl, TreeView)
                    color_texto = Split(colorTextBox, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(739))
                    myControl1.BackColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                ElseIf TypeOf myControl Is System.Windows.Forms.PictureBox Then
                    myControl.BackColor = Color.Transparent
                Else
                    ' Same fall-through as in ColorearFormulario: an unmatched type takes the last
                    ' value color_texto received in this container's loop.
                    myControl.BackColor = Color.FromArgb(color_texto(0), color_texto(1), color_texto(2))
                    If TypeOf myControl Is System.Windows.Forms.Button Then
                        Dim myControl1 As Button
                        myControl1 = CType(myControl, Button)
                        myControl1.FlatAppearance.BorderColor = Color.FromArgb(borde(0), borde(1), borde(2))
                    End If
                End If
            End If
            ' Captured texts from every depth go into the same list that GrabarTextosPendientes
            ' later writes.
            If capturarTextos Then
                CapturarTextoControl(myControl)
            End If

            On Error GoTo 0
        Loop
        If TypeOf contControl Is IDisposable Then
            TryCast(contControl, IDisposable).Dispose()
        End If


    End Sub
    'Graba las descripciones no alfanumericas en la tabla que las guarda para futuras traducciones
    Private Sub GrabarTextosPendientes()

        ' Every failing statement is skipped, so a failed lookup or insert affects only that step.
        ' The loop goes on, and capture is still switched off at the end.
        On Error Resume Next
        Dim _ultimo As Long = 1
        Dim bd As New ConexionBD.ConexionBD(cnConexion)
        Dim _i As String
        Dim rs_Clientes As DataTableReader = bd.ConsultaBD_DataTableReader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1320))
        If rs_Clientes.Read Then
            ' The next number is the returned column plus one. A null gives 1, and with no row
            ' _ultimo stays 1; a returned 41 gives 42 for the first new text.
            _ultimo = IIf(IsDBNull(rs_Clientes.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1427))) = True, 0, rs_Clientes.Item(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1427))) + 1
        End If
        rs_Clientes.Close()
        For Each _i In textosCapturados
            ' One-character texts are skipped again, and longer ones are cut to 255 characters
            ' before both the lookup and the insert.
            If _i.Length > 1 Then
                If _i.Length > 255 Then
                    _i = _i.Substring(0, 255)
                End If
                ' A fixed substring is swapped for another before the text is used in either
                ' query.
                If _i.Contains(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1440)) Then
                    _i = _i.Replace(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1440), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1445))
                End If
                rs_Clientes = bd.ConsultaBD_DataTableReader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1448) & Replace(_i, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(288), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1537)) & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(288))
                ' Only texts not already found are inserted, and only they use up a number. With
                ' _ultimo at 42, a found text leaves it at 42 and the next new text gets 42.
                If Not rs_Clientes.Read Then
                    rs_Clientes.Close()
                    bd.GrabacionBD(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1542) & CStr(_ultimo) & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1657) & Replace(_i, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(288), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1537)) & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1662))
                    _ultimo = _ultimo + 1
                End If
                rs_Clientes.Close()
            End If
        Next
        ' Turning capture off here makes collecting and storing texts a one-time step for each
        ' instance.
        capturarTextos = False
        On Error GoTo 0
    End Sub
    'Graba el texto pendiente de traducción si aún no está registrado
    Private Function GrabarTextoPendiente() As Boolean
        ' True means the text was not found and an insert was attempted; False means a matching
        ' row already exists.
        Dim _resp As Boolean = True

        Dim bd As New ConexionBD.ConexionBD(cnConexion)
        ' Reads textoPendiente with the same replacement used by the other queries. Unlike
        ' GrabarTextosPendientes, there is no length limit and no numbering, and errors are not
        ' caught here.
        Dim rs_Clientes As DataTableReader = bd.ConsultaBD_DataTableReader(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1667) & Replace(textoPendiente, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(288), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1537)) & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(288))
        If rs_Clientes.Read Then
            _resp = False
        Else
            Dim resp As Integer

            resp = bd.GrabacionBD(A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1823) & Replace(textoPendiente, A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(288), A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1537)) & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(1662))
        End If
        rs_Clientes.Close()
        Return _resp
    End Function

End Class
