' Applies a color scheme read from the database to a Windows Forms form and, when the active
' language isn't "ES", collects the form's visible texts for translation. The constructor reads
' the active language. ColorearFormulario then picks a palette index with ObtenerIndicecol and
' loads that palette's comma-separated RGB strings into the cad_ fields through ConsultaColor. It
' walks the form's controls, recursing into containers through ColorearControlesRecursivos with a
' depth that chooses the container shade. During the walk SeleccionarIdioma and InclurTextoLista
' fill _listaLabels; afterwards CrearVariosIdiomas stores unseen texts in idioma_sistema and
' Idiomas translates the form. The public Color properties parse the same cad_ strings and return
' fixed fallback colors when a string can't be parsed.
Imports Npgsql

Namespace CodPromociones_PG
''' <summary>
''' Each instance does at most one text collection and translation pass. After the first
''' ColorearFormulario call _generarIdiomas is False, so later calls on the same instance only
''' recolor.
''' </summary>
Public Class Colorear

    Public Const color_Azul As String = "AZUL"
    Public Const color_Gris As String = "GRIS"
    Public Const color_Verde As String = "VERDE"
    Public Const color_Amarillo As String = "AMARILLO"


    ''' <summary>
    ''' Each cad_ field holds a color as "R,G,B" text read by ConsultaColor, e.g. "30,144,255", or
    ''' "0" for a NULL column. The fields stay Nothing until a row is loaded, and they keep their
    ''' old values when a later load finds no row.
    ''' </summary>
    Private cad_ObtenerColorPadre As String
    Private cad_ObtenercolorHijo As String
    Private cad_ObtenercolorNieto As String
    Private cad_ObtenercolorBisNieto As String
    Private cad_ObtenercolorTextBox As String
    Private cad_ObtenercolorFondoBoton As String
    Private cad_Obtenercolorletra As String  'Color letra de los botones de la barra de herramientas y letra label
    Private cad_ObtenercolorZoom1 As String
    Private cad_ObtenercolorZoom2 As String
    Private cad_ObtenercolorZoom3 As String
    Private cad_ObtenercolorZoom4 As String
    Private cad_ObtenerColor_Barras As String
    Private cad_ObtenerColor_Foco As String
    Private cad_ObtenerColor_Resalto As String
    Private cad_ObtenerColor_MarcoBoton As String
    Private cad_ObtenerColor_Letra_Boton As String
    Private cad_ObtenerColor_Cabecera_Grid As String
    Private cad_ObtenerColor_Fondo_Grid As String
    Private cad_ObtenerColor_Fondo_Lista As String

    ''' <summary>
    ''' Commands run on this connection directly and through ConexionBD. The class never opens or
    ''' closes it.
    ''' </summary>
    Private _conexion As NpgsqlConnection
    ''' <summary>
    ''' _disco and _proceso are joined, with nothing between them, to form the table name that
    ''' ObtenerIndicecol reads.
    ''' </summary>
    Private _disco As String
    Private _proceso As String
    ''' <summary>
    ''' Texts queued during the walk for CrearVariosIdiomas. The list may hold duplicates, which are
    ''' filtered against the database when stored, and it is never cleared.
    ''' </summary>
    Private _listaLabels As New List(Of String)
    ''' <summary>
    ''' Controls both text collection during the walk and the storing and translation step after it.
    ''' It is set from the language in the constructor and switched off by CrearVariosIdiomas.
    ''' </summary>
    Private _generarIdiomas As Boolean = True
    ''' <summary>
    ''' Text looked up and stored by ExisteIdioma.
    ''' </summary>
    Private _codUsuario As String
    Private _idiomaActivo As String

    ''' <summary>
    ''' El constructor me solicita los parametros de acceso a la base de datos.
    ''' </summary>
    Sub New(ByVal Conexion As Npgsql.NpgsqlConnection, ByVal disco As String, ByVal proc As String)
        Me._conexion = Conexion
        Me._disco = disco
        Me._proceso = proc
        ' BuscarIdioma queries the database while the object is still being built, so the language
        ' is fixed for the lifetime of the instance.
        Me._idiomaActivo = BuscarIdioma()

        If (Me._idiomaActivo = "ES") Then   ' Si es el idioma español no hay que hacer ningún cambio.
            Me._generarIdiomas = False
        Else
            Me._generarIdiomas = True
        End If

    End Sub

    ''' <summary>
    ''' Funcion que sirve para buscar el numero de color que se tiene que utilizar para buscar los datos, si hay un indice de color general cogera este, sino
    ''' busca si hay alguno particular para el programa o para el usuario.
    ''' </summary>
    Public Function ObtenerIndicecol() As Integer
        Dim Consulta As String
        Dim cmd As New NpgsqlCommand
        Dim dr As NpgsqlDataReader = Nothing
        ' res starts at 1, which is the result when the data source name matches none of the names
        ' below and no row is read.
        Dim res As Integer = 1
        ' The default index depends on the data source name. The checks run in order and the last
        ' match wins, so a name containing both "SYRIRO" and "PELMEVEL" yields 3. A row returned
        ' by the query below overrides this default.
        If Me._conexion.DataSource.Contains("SYRIRO") Then
            res = 2
        End If
        If Me._conexion.DataSource.Contains("COMESTIBLES") Then
            res = 4
        End If
        If Me._conexion.DataSource.Contains("CYLARO") Then
            res = 1
        End If
        If Me._conexion.DataSource.Contains("PELMEVEL") Then
            res = 3
        End If

        Try
            ' esto es para seleccionar el indice de color en base al disco
            Consulta = "select indcol from " + Me._disco + Me._proceso
            cmd = New NpgsqlCommand(Consulta, Me._conexion)
            dr = cmd.ExecuteReader()
            If dr.Read Then
                ' CInt throws on a NULL or non-numeric value. The empty Catch swallows that error,
                ' so res keeps the data-source default.
                res = CInt(dr.GetValue(0))
            End If

        Catch ex As Exception

        End Try
        ' This cleanup runs after the Try whether or not the query failed. dr is closed only if
        ' ExecuteReader returned a reader.
        If Not cmd Is Nothing Then
            cmd.Dispose()
        End If
        If Not dr Is Nothing Then
            dr.Close()
        End If
        Return res
    End Function


    ''' <summary>
    ''' Carga los colores de la consulta general del color.
    ''' </summary>
    Private Sub ConsultaColor(ByVal ie As Integer)
        ' Loads the palette row whose cod equals ie. With no matching row or a query error, the
        ' fields keep their previous values. A NULL column becomes the text "0", which has no
        ' second or third part, so its property getter returns the fallback and the FromArgb calls
        ' in the walk raise errors that leave the control's color unchanged.
        Dim Consulta As String
        Dim cmd As New NpgsqlCommand
        Dim dr As NpgsqlDataReader = Nothing
        Try
            ' ie is an Integer, so CStr produces only digits and possibly a minus sign.
            Consulta = "select * from colores where cod = " + CStr(ie)
            cmd = New NpgsqlCommand(Consulta, Me._conexion)
            dr = cmd.ExecuteReader()
            If dr.Read Then
                ' IIf evaluates both branches, so the column is read even when it is NULL. The 0
                ' is stored in the String field as the text "0".
                Me.cad_ObtenerColorPadre = IIf(IsDBNull(dr("color1")), 0, dr("color1"))
                Me.cad_ObtenercolorHijo = IIf(IsDBNull(dr("color2")), 0, dr("color2"))
                Me.cad_ObtenercolorNieto = IIf(IsDBNull(dr("color3")), 0, dr("color3"))
                Me.cad_ObtenercolorBisNieto = IIf(IsDBNull(dr("color4")), 0, dr("color4"))
                Me.cad_ObtenercolorTextBox = IIf(IsDBNull(dr("texbox")), 0, dr("texbox"))
                Me.cad_Obtenercolorletra = IIf(IsDBNull(dr("letras")), 0, dr("letras"))
                Me.cad_ObtenercolorFondoBoton = IIf(IsDBNull(dr("botones")), 0, dr("botones"))
                Me.cad_ObtenercolorZoom1 = IIf(IsDBNull(dr("zoom1")), 0, dr("zoom1"))
                Me.cad_ObtenercolorZoom2 = IIf(IsDBNull(dr("zoom2")), 0, dr("zoom2"))
                Me.cad_ObtenercolorZoom3 = IIf(IsDBNull(dr("zoom3")), 0, dr("zoom3"))
                Me.cad_ObtenercolorZoom4 = IIf(IsDBNull(dr("zoom4")), 0, dr("zoom4"))
                Me.cad_ObtenerColor_Barras = IIf(IsDBNull(dr("color_barras")), 0, dr("color_barras"))
                Me.cad_ObtenerColor_Foco = IIf(IsDBNull(dr("colorfoco")), 0, dr("colorfoco"))
                Me.cad_ObtenerColor_Resalto = IIf(IsDBNull(dr("colorresaltrowgrid")), 0, dr("colorresaltrowgrid"))
                Me.cad_ObtenerColor_MarcoBoton = IIf(IsDBNull(dr("marcobotones")), 0, dr("marcobotones"))
            End If
        Catch ex As Exception

        End Try
        If Not cmd Is Nothing Then
            cmd.Dispose()
        End If
        If Not dr Is Nothing Then
            dr.Close()
        End If
    End Sub

    ''' <summary>
    ''' Each getter splits its cad_ string on commas and passes the first three parts to
    ''' Color.FromArgb, which converts them to integers, so "30,144,255" gives RGB(30,144,255). A
    ''' fourth part is ignored. Nothing, "0", a non-numeric part or a value outside 0 to 255 raises
    ''' an error, and the getter returns its fixed fallback, here WhiteSmoke.
    ''' </summary>
    Public ReadOnly Property ObtenerColorPadre As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenerColorPadre, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.WhiteSmoke
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenercolorHijo As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenercolorHijo, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenercolorNieto As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenercolorNieto, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.DarkGray
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenercolorBisNieto As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenercolorBisNieto, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.WhiteSmoke
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenercolorTextBox As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenercolorTextBox, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.White
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenercolorFondoBoton As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenercolorFondoBoton, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.White
            End Try
        End Get
    End Property

    Public ReadOnly Property Obtenercolorletra As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_Obtenercolorletra, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.Black
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The four zoom colors use the same parsing and all fall back to Gray. In the walk they color
    ''' the buttons named Cambios, camposdesactivos, Validar and eddt, and Zoom4 also colors grid
    ''' column headers.
    ''' </summary>
    Public ReadOnly Property ObtenercolorZoom1 As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenercolorZoom1, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenercolorZoom2 As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenercolorZoom2, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenercolorZoom3 As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenercolorZoom3, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenercolorZoom4 As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenercolorZoom4, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenerColor_Barras As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenerColor_Barras, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.Gray
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenerColor_Foco As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenerColor_Foco, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.Yellow
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenerColor_Resalto As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenerColor_Resalto, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.Yellow
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenerColor_MarcoBoton As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenerColor_MarcoBoton, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.Silver
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenerColor_Letra_Boton As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenerColor_Letra_Boton, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.Black
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenerColor_Cabecera_Grid As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenerColor_Cabecera_Grid, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.Black
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenerColor_Fondo_Grid As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenerColor_Fondo_Grid, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.Black
            End Try
        End Get
    End Property

    Public ReadOnly Property ObtenerColor_Fondo_Lista As Color
        Get
            Try
                Dim ListaColores(3) As String
                ListaColores = Split(Me.cad_ObtenerColor_Fondo_Lista, ",")
                Return Color.FromArgb(ListaColores(0), ListaColores(1), ListaColores(2))
            Catch ex As Exception
                Return Color.White
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Reloads the palette on every call, then colors each direct child of the form by its type,
    ''' handling the children of containers before the container itself. Controls whose Tag contains
    ''' "NC" keep their colors but still have their texts collected. After the walk, if collection
    ''' was on, the queued texts are stored and the form is translated.
    ''' </summary>
    Public Sub ColorearFormulario(ByRef form As Form)
        Dim fm_nombre As String = form.Name
        Me.ConsultaColor(ObtenerIndicecol)
        Dim Listaclr(3) As String
        Dim ListaclrBorde(3) As String
        ' The button border color is split once for the whole walk, not per control.
        ListaclrBorde = Split(Me.cad_ObtenerColor_MarcoBoton, ",")
        ' The form background changes only when the bar string is non-empty. A NULL column stored
        ' as "0" passes this check, and ObtenerColor_Barras then returns Gray.
        If Not IsNothing(Me.cad_ObtenerColor_Barras) Then
            If Me.cad_ObtenerColor_Barras.Length > 0 Then
                form.BackColor = Me.ObtenerColor_Barras
            End If
        End If
        Dim ctrl As System.Windows.Forms.Control
        For Each ctrl In form.Controls
            ' With Resume Next, a failing statement in the loop body, such as a bad color
            ' conversion or a Tag that is Nothing, continues with the following statement. On
            ' Error GoTo 0 at the end of each pass switches this off, and the next pass switches
            ' it on again.
            On Error Resume Next
            ' Children of these three controls are neither colored nor scanned for texts. The
            ' three controls themselves are still colored and scanned below.
            If ctrl.Name <> "MenuPrincipal" And ctrl.Name <> "TreeView1" And ctrl.Name <> "WBE_menuprincipal" Then
                If ctrl.HasChildren Then
                    ' Nesting depth picks the container shade. A panel on the form gets Padre,
                    ' panels inside it get Hijo, the next level Nieto, and every deeper level
                    ' BisNieto.
                    ColorearControlesRecursivos(ctrl, 2)
                End If
            End If

            ' Listaclr is not reset per control. A control matched by none of the type branches
            ' below keeps the value chosen for the previous control, and the final Else paints its
            ' background with that value.
            If Not ctrl.Tag.ToString.Contains("NC") Then
                If TypeOf (ctrl) Is Panel Or TypeOf (ctrl) Is GroupBox Then
                    ' A Panel or GroupBox whose name contains "_fondo_grid", in any letter case,
                    ' takes the bar color instead of the level shade.
                    If InStr(LCase(ctrl.Name), "_fondo_grid") > 0 Then
                        Listaclr = Split(Me.cad_ObtenerColor_Barras, ",")
                    Else
                        Listaclr = Split(Me.cad_ObtenerColorPadre, ",")
                    End If

                ElseIf TypeOf (ctrl) Is TextBox Or TypeOf (ctrl) Is ComboBox Or TypeOf (ctrl) Is ProgressBar Or TypeOf (ctrl) Is MaskedTextBox Or TypeOf (ctrl) Is NumericUpDown Then
                    ' Text inputs, progress bars, numeric boxes and list boxes all share the
                    ' text-box color.
                    Listaclr = Split(Me.cad_ObtenercolorTextBox, ",")
                ElseIf TypeOf (ctrl) Is ListBox Then
                    Listaclr = Split(Me.cad_ObtenercolorTextBox, ",")
                ElseIf TypeOf (ctrl) Is Label Or TypeOf (ctrl) Is CheckBox Or TypeOf (ctrl) Is RadioButton Or TypeOf (ctrl) Is TrackBar Then
                    Listaclr = Split(Me.cad_Obtenercolorletra, ",")
                ElseIf TypeOf (ctrl) Is Button Then
                    If ctrl.Name = "Cambios" Then
                        Listaclr = Split(Me.cad_ObtenercolorZoom1, ",")
                    ElseIf ctrl.Name = "camposdesactivos" Then
                        Listaclr = Split(Me.cad_ObtenercolorZoom2, ",")
                    ElseIf ctrl.Name = "Validar" Then
                        Listaclr = Split(Me.cad_ObtenercolorZoom3, ",")
                    ElseIf ctrl.Name = "eddt" Then
                        Listaclr = Split(Me.cad_ObtenercolorZoom4, ",")
                    Else
                        Listaclr = Split(Me.cad_ObtenercolorFondoBoton, ",")
                    End If
                    ' Every button that is colored is also enabled, whatever its earlier state.
                    ctrl.Enabled = True
                End If

                If TypeOf (ctrl) Is DateTimePicker Then
                End If

                ' Labels only change ForeColor. They get the letter color when their BackColor
                ' equals the form's, which was already set to the bar color above, and black
                ' otherwise.
                If TypeOf (ctrl) Is Label Then
                    If ctrl.BackColor = form.BackColor Then
                        ctrl.ForeColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                    Else
                        ctrl.ForeColor = Color.Black
                    End If
                ElseIf TypeOf (ctrl) Is CheckBox Or TypeOf (ctrl) Is RadioButton Or TypeOf (ctrl) Is TrackBar Then
                    ' CheckBoxes, RadioButtons and TrackBars become transparent so the container
                    ' shows through, with the letter color as text.
                    ctrl.BackColor = Color.Transparent
                    ctrl.ForeColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                ElseIf TypeOf (ctrl) Is DataGridView Then
                    ' Grids take their background from the text-box color, their column headers
                    ' from Zoom4, and their selected cells from Nieto with black text.
                    Dim dgv As DataGridView = ctrl
                    Listaclr = Split(Me.cad_ObtenercolorTextBox, ",")
                    dgv.BackgroundColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                    Listaclr = Split(Me.cad_ObtenercolorZoom4, ",")
                    dgv.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                    Listaclr = Split(Me.cad_ObtenercolorNieto, ",")
                    dgv.DefaultCellStyle.SelectionBackColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                    dgv.DefaultCellStyle.SelectionForeColor = Color.Black
                ElseIf TypeOf (ctrl) Is MonthCalendar Then
                    Dim mc As MonthCalendar = ctrl
                    Listaclr = Split(Me.cad_ObtenercolorTextBox, ",")
                    ' The calendar body uses the text-box color and its title the bar color.
                    mc.BackColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                    Listaclr = Split(Me.cad_ObtenerColor_Barras, ",")
                    mc.TitleBackColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                ElseIf TypeOf (ctrl) Is TreeView Then
                    Dim tv As TreeView = ctrl
                    Listaclr = Split(Me.cad_ObtenercolorTextBox, ",")
                    tv.BackColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                ElseIf TypeOf (ctrl) Is PictureBox Then
                    ctrl.BackColor = Color.Transparent
                Else
                    ' Panels, GroupBoxes, text inputs, list boxes and buttons arrive here and take
                    ' the color chosen above as background. Buttons also get the frame color as
                    ' their border.
                    ctrl.BackColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                    If TypeOf (ctrl) Is Button Then
                        Dim btn As Button = ctrl
                        btn.FlatAppearance.BorderColor = Color.FromArgb(ListaclrBorde(0), ListaclrBorde(1), ListaclrBorde(2))
                    Else
                        If TypeOf (ctrl) Is PictureBox Then
                            ctrl.BackColor = Color.Transparent
                        End If
                    End If
                End If
            End If

            ' Texts are collected even from controls tagged "NC".
            If Me._generarIdiomas Then
                SeleccionarIdioma(ctrl)
            End If
            On Error GoTo 0
        Next

        If Me._generarIdiomas Then

            ' CrearVariosIdiomas switches _generarIdiomas off, but TraducirFormulario still runs
            ' because this block has already been entered. Later calls on this instance skip both
            ' collection and translation.
            CrearVariosIdiomas()
            TraducirFormulario(form)
        End If
    End Sub

    ''' <summary>
    ''' Skips the listed grids and any control without a name. For any other grid it queues each
    ''' non-empty column header; for every other control it queues its Text.
    ''' </summary>
    Private Sub SeleccionarIdioma(ctrl As Control)
        If ctrl.Name = "ED_1" Or ctrl.Name = "DGV_1" Or ctrl.Name = "gridconsulta" Or ctrl.Name = "gridbase" Or ctrl.Name = "gridconsultadatos" Or ctrl.Name = "gridconsultadatos1" Or ctrl.Name = "gridconsulta1" Or ctrl.Name = "gridconsultadatos2" Or ctrl.Name = "gridconsulta2" Or ctrl.Name = "gridconsultadato" Or ctrl.Name = "" Then
            ' Seleccionamos estos controles para que no sean traducidos ya que no son reales y hacen que no se cargue nada.
        Else
            If TypeOf (ctrl) Is DataGridView Then
                Dim dgv As New DataGridView
                dgv = ctrl
                For Each col As DataGridViewColumn In dgv.Columns
                    If col.HeaderText.Length > 0 Then
                        InclurTextoLista(col.HeaderText)
                    End If
                Next
            Else
                If ctrl.Text.Length() > 0 Then
                    InclurTextoLista(ctrl.Text)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Queues texts of two or more characters made up only of the letters a to z, digits and
    ''' whitespace. The pattern is anchored at both ends, so "Guardar datos" is queued, while
    ''' "Total:" and "Año" are not.
    ''' </summary>
    Private Sub InclurTextoLista(ByVal texto As String)
        If texto.Length > 1 Then
            Dim regEx As New System.Text.RegularExpressions.Regex("(?i)^[a-z0-9\s]+$")
            Dim mc As System.Text.RegularExpressions.MatchCollection = regEx.Matches(LCase(texto))
            If mc.Count > 0 Then
                Me._listaLabels.Add(texto)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults to "ES". A returned row replaces it only with a value that is neither NULL nor
    ''' empty, and any other language turns on collection and translation in the constructor.
    ''' </summary>
    Private Function BuscarIdioma() As String
        Dim idioma As String = "ES"
        Dim idiomas As New ConexionBD(Me._conexion, -1L, -1)
        Dim dr As NpgsqlDataReader = idiomas.ConsultaBD("")
        If dr.Read Then
            idioma = IIf(IsDBNull(dr("")), "ES", dr(""))
            If idioma.Length = 0 Then
                idioma = "ES"
            End If
        End If
        dr.Close()
        Return idioma
    End Function

    ''' <summary>
    ''' Hands translation of the whole form to Idiomas, using the same connection. When the language
    ''' is "ES" nothing happens.
    ''' </summary>
    Private Sub TraducirFormulario(ByRef formulario As Form)
        If Me._idiomaActivo <> "ES" Then
            Dim traductor As New Idiomas
            traductor.TraducirFormulario(Me._conexion, formulario)
        End If
    End Sub

    ''' <summary>
    ''' Funcion que nos sirve para controlar dentro de los objetos contenedores que tipo de objeto es y establecer los colores, es una funcion recursiva.
    ''' </summary>
    Private Sub ColorearControlesRecursivos(ByRef contenedor As Control, ByVal nivel As Integer)
        Dim ctrl As Control
        Dim Listaclr(3) As String
        Dim ListaclrBorde(3) As String
        ListaclrBorde = Split(Me.cad_ObtenerColor_MarcoBoton, ",")
        Dim cad As String
        ' Maps nesting level to shade: 1 Padre, 2 Hijo, 3 Nieto, 4 and above BisNieto.
        Select Case nivel
            Case 1
                cad = Me.cad_ObtenerColorPadre
            Case 2
                cad = Me.cad_ObtenercolorHijo
            Case 3
                cad = Me.cad_ObtenercolorNieto
            Case 4
                cad = Me.cad_ObtenercolorBisNieto
            Case Else
                cad = Me.cad_ObtenercolorBisNieto
        End Select
        For Each ctrl In contenedor.Controls
            On Error Resume Next
            If ctrl.Name <> "MenuPrincipal" And ctrl.Name <> "TreeView1" And ctrl.Name <> "WBE_menuprincipal" Then
                If ctrl.HasChildren Then
                    ColorearControlesRecursivos(ctrl, nivel + 1)
                End If
            End If


            If Not ctrl.Tag.ToString.Contains("NC") Then
                If TypeOf (ctrl) Is Panel Or TypeOf (ctrl) Is GroupBox Then
                    If InStr(LCase(ctrl.Name), "_fondo_grid") > 0 Then
                        Listaclr = Split(Me.cad_ObtenerColor_Barras, ",")
                    Else
                        Listaclr = Split(cad, ",")
                    End If

                ElseIf TypeOf (ctrl) Is TextBox Or TypeOf (ctrl) Is ComboBox Or TypeOf (ctrl) Is ProgressBar Or TypeOf (ctrl) Is MaskedTextBox Or TypeOf (ctrl) Is NumericUpDown Then
                    Listaclr = Split(Me.cad_ObtenercolorTextBox, ",")
                ElseIf TypeOf (ctrl) Is ListBox Then
                    Listaclr = Split(Me.cad_ObtenercolorTextBox, ",")
                ElseIf TypeOf (ctrl) Is Label Or TypeOf (ctrl) Is CheckBox Or TypeOf (ctrl) Is RadioButton Or TypeOf (ctrl) Is TrackBar Then
                    Listaclr = Split(Me.cad_Obtenercolorletra, ",")
                ElseIf TypeOf (ctrl) Is Button Then
                    If ctrl.Name = "Cambios" Then
                        Listaclr = Split(Me.cad_ObtenercolorZoom1, ",")
                    ElseIf ctrl.Name = "camposdesactivos" Then
                        Listaclr = Split(Me.cad_ObtenercolorZoom2, ",")
                    ElseIf ctrl.Name = "Validar" Then
                        Listaclr = Split(Me.cad_ObtenercolorZoom3, ",")
                    ElseIf ctrl.Name = "eddt" Then
                        Listaclr = Split(Me.cad_ObtenercolorZoom4, ",")
                    Else
                        Listaclr = Split(Me.cad_ObtenercolorFondoBoton, ",")
                    End If
                    ctrl.Enabled = True
                End If

                If TypeOf (ctrl) Is DateTimePicker Then
                End If

                If TypeOf (ctrl) Is Label Then
                    ' The caller colors contenedor only after this call returns. This comparison
                    ' therefore uses the container's BackColor from before this walk colored it.
                    If ctrl.BackColor = contenedor.BackColor Then
                        ctrl.ForeColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                    Else
                        ctrl.ForeColor = Color.Black
                    End If
                ElseIf TypeOf (ctrl) Is CheckBox Or TypeOf (ctrl) Is RadioButton Or TypeOf (ctrl) Is TrackBar Then
                    ctrl.BackColor = Color.Transparent
                    ctrl.ForeColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                ElseIf TypeOf (ctrl) Is DataGridView Then
                    Dim dgv As DataGridView = ctrl
                    Listaclr = Split(Me.cad_ObtenercolorTextBox, ",")
                    dgv.BackgroundColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                    Listaclr = Split(Me.cad_ObtenercolorZoom4, ",")
                    dgv.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                    Listaclr = Split(Me.cad_ObtenercolorNieto, ",")
                    dgv.DefaultCellStyle.SelectionBackColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                    dgv.DefaultCellStyle.SelectionForeColor = Color.Black
                ElseIf TypeOf (ctrl) Is MonthCalendar Then
                    Dim mc As MonthCalendar = ctrl
                    Listaclr = Split(Me.cad_ObtenercolorTextBox, ",")
                    mc.BackColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                    Listaclr = Split(Me.cad_ObtenerColor_Barras, ",")
                    mc.TitleBackColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                ElseIf TypeOf (ctrl) Is TreeView Then
                    Dim tv As TreeView = ctrl
                    Listaclr = Split(Me.cad_ObtenercolorTextBox, ",")
                    tv.BackColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                ElseIf TypeOf (ctrl) Is PictureBox Then
                    ctrl.BackColor = Color.Transparent
                Else
                    ' The background comes from Listaclr, and buttons also get the frame color as
                    ' their border.
                    ctrl.BackColor = Color.FromArgb(Listaclr(0), Listaclr(1), Listaclr(2))
                    If TypeOf (ctrl) Is Button Then
                        Dim btn As Button = ctrl
                        btn.FlatAppearance.BorderColor = Color.FromArgb(ListaclrBorde(0), ListaclrBorde(1), ListaclrBorde(2))
                    End If
                End If
            End If

            If Me._generarIdiomas Then
                SeleccionarIdioma(ctrl)
            End If
            On Error GoTo 0
        Next

    End Sub

    ''' <summary>
    ''' Stores each queued text not yet in idioma_sistema under consecutive new ids starting at
    ''' MAX(id)+1. With a maximum of 41 the first new text gets 42 and the next 43; with an empty
    ''' table MAX is NULL, so ids start at 1. Resume Next covers the whole routine, so a failing
    ''' lookup or insert is skipped and the loop goes on, and if the MAX query fails Total stays 1.
    ''' </summary>
    Private Sub CrearVariosIdiomas()
        On Error Resume Next
        Dim Total As Long
        Dim dr As NpgsqlDataReader
        Total = 1

        ' Obtenemos el numero del último idioma.
        Dim idiomas As New ConexionBD(Me._conexion, -1L, -1) '--obtener el identificador del Idioma
        dr = idiomas.ConsultaBD("select MAX(id) from idioma_sistema")
        If dr.Read Then
            Total = IIf(IsDBNull(dr("max")), 0, dr("max")) + 1
        End If
        dr.Close()

        ' Recorremos la lista con todas las labels capturadas, comprobamos que no este repetido y si no lo esta lo grabamos.
        For Each str As String In Me._listaLabels
            If str.Length > 1 Then
                ' Only the first 255 characters are looked up and stored, so two long texts that
                ' share those characters count as one.
                If str.Length > 255 Then
                    str = str.Substring(0, 255)
                End If
                If str.Contains("'") Then
                    str = str.Replace("'", "''")
                End If
                ' Each quote, already doubled, is then replaced by a space, so one quote becomes
                ' two spaces. The insert applies the same replacement, so the stored text matches
                ' what this lookup searches for.
                dr = idiomas.ConsultaBD("select * from idioma_sistema where codigo_ingles = '" + Replace$(str, Chr(39), " ") + "'")
                ' A row is inserted only when the lookup found no match.
                If Not dr.Read Then

                    dr.Close()
                    ' Stored lower-cased, as the lookup above is (ConsultaBD lower-cases its SQL).
                    Dim alta As New NpgsqlCommand("insert into idioma_sistema (id, codigo_ingles) values (@id, @texto)", Me._conexion)
                    alta.Parameters.AddWithValue("id", Total)
                    alta.Parameters.AddWithValue("texto", LCase(Replace$(str, Chr(39), " ")))
                    alta.ExecuteNonQuery()
                    alta.Dispose()
                    ' Total advances once per insert attempt, which keeps the new ids consecutive.
                    Total = Total + 1
                End If
                dr.Close()
            End If
        Next
        ' Switching this off stops this instance from collecting or storing texts again.
        Me._generarIdiomas = False
        On Error GoTo 0
    End Sub

    Private Function ExisteIdioma() As Boolean
        ' Esta función busca si existe ese texto en idioma_sistema;
        ' si no existe lo graba y devuelve True, y si existe devuelve False

        Dim Resp As Boolean = True
        Dim idiomas As New ConexionBD(Me._conexion, -1L, -1)
        Dim drI As NpgsqlDataReader
        ' Single quotes in _codUsuario are doubled so they stay inside the SQL string literal. The
        ' insert below uses the same escaped text.
        drI = idiomas.ConsultaBD("SELECT * FROM idioma_sistema WHERE codigo_ingles = '" + Replace(Me._codUsuario, "'", "''") + "'")
        If drI.Read Then
            Resp = False ' ya existe la etiqueta
        Else
            Dim r As Integer = idiomas.GrabacionBD("Insert INTO idioma_sistema (codigo_ingles) VALUES('" + Replace(Me._codUsuario, "'", "''") + "') ")
        End If
        drI.Close()
        Return Resp

    End Function
End Class
End Namespace
