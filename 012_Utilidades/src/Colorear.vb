' Loads one colour scheme from a Tconfig row and applies it to a Windows Forms form by walking its
' control tree, painting each control according to its type and nesting depth. ObtenerIndicecol
' chooses the scheme id, checkcolor copies that row's "R_G_B" strings into the private fields, and
' ColorearFormulario paints the top level while Colorear_Controles recurses into containers. Both
' painting methods share those fields, the non-editable list and the caption list. During the
' walk, buttons and date pickers named in TConfig_colores are disabled, and control captions are
' gathered for Grabar_Items to store in TMCarpetas. ColorearFormulario must run before the Obtener
' getters can return scheme values instead of their fallbacks, and AumentarIndicecol only changes
' the stored id that the next ColorearFormulario call reads.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
''' <summary>
''' Holds one colour scheme read from a Tconfig row. Each colour is kept as an "R_G_B" string;
''' Chr(95) is the underscore separator. The class paints a form and its nested controls,
''' disables controls listed as not editable, and records captions in TMCarpetas at most once
''' per caller id.
''' </summary>
Public Class Colorear

    ''' <summary>
    ''' Every colour field stays Nothing until checkcolor loads a row, so before the first
    ''' ColorearFormulario call each getter returns its fallback colour. A NULL column is stored as
    ''' the text "0", and that also ends in the fallback.
    ''' </summary>
    Private c_ColorPadre As String
    Private c_colorHijo As String
    Private c_colorNieto As String
    Private c_colorBisnieto As String
    Private c_colorTextBox As String
    Private c_colorFondoBoton As String
    Private c_colorLetra As String
    Private c_colorZoom1 As String
    Private c_colorZoom2 As String
    Private c_colorZoom3 As String
    Private c_colorZoom4 As String
    ''' <summary>
    ''' Barras, Resalto and MarcoBoton are read only through their getters in this class; the
    ''' painting code never reads them.
    ''' </summary>
    Private c_Color_Barras As String
    Private c_Color_Foco As String
    Private c_Color_Resalto As String
    Private c_Color_MarcoBoton As String
    Private c_Color_Letra_Boton As String
    Private c_Color_Fondo_Grid As String
    Private c_Color_Fondo_Lista As String
    Private c_Color_Cabecera_Grid As String
    Private c_Color_Color_Letra_Boton_Panel As String
    Private c_Color_Color_Foco_Grid As String
    Private c_Color_Campo3 As String
    Private c_Color_Campo4 As String
    '
    Private Lista_Items As New List(Of String)
    '
    Private Conex As OleDbConnection
    ''' <summary>
    ''' disc followed by proc forms the program prefix used for Tconfig and TConfig_colores, and
    ''' disc alone prefixes the arch_empresa tables.
    ''' </summary>
    Private disc As String
    Private proc As String
    ''' <summary>
    ''' Caller id. It keys TEstadoMCarpetas, its part before the first "-" is the form name for
    ''' TConfig_colores, and containing "sincolor" switches the restriction lookups to that
    ''' component.
    ''' </summary>
    Private llam As String
    '
    Private c_GrabarItems As Boolean = True
    Private indice As Long
    ''' <summary>
    ''' Filled by ColorearFormulario before any painting. Colorear_Controles reads it without
    ''' checking, so it relies on being reached only through ColorearFormulario.
    ''' </summary>
    Private Lista_ControlesNoEditables As List(Of String)
    '
    Public Sub New(ByVal Conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal llamador As String)
        ' The fields are assigned before verificarexistencia runs because that query uses llam and
        ' Conex.
        llam = llamador
        Conex = Conexion
        disc = disco
        Me.proc = proc
        '
        c_GrabarItems = verificarexistencia()
    End Sub
    '
    ReadOnly Property ObtenerColorPadre As System.Drawing.Color
        Get
            Try
                ' Split replaces this array, so the declared size has no effect. For example,
                ' "200_150_100" gives FromArgb(200, 150, 100). Fewer than three parts, a
                ' non-numeric part, or a component outside 0 to 255 throws, and the getter
                ' returns WhiteSmoke. Every other getter below follows the same pattern with
                ' its own fallback.
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_ColorPadre, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                ' The fallbacks differ from getter to getter, so an unreadable value gives the
                ' parent colour WhiteSmoke here but Gray for the child colour.
                Return System.Drawing.Color.WhiteSmoke
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenercolorHijo As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_colorHijo, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.Gray
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenercolorNieto As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_colorNieto, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.DarkGray
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenercolorBisNieto As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_colorBisnieto, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.WhiteSmoke
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenercolorTextBox As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_colorTextBox, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.White
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenercolorFondoBoton As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_colorFondoBoton, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.White
            End Try
        End Get
    End Property
    '
    ReadOnly Property Obtenercolorletra As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_colorLetra, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.Black
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenercolorZoom1 As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_colorZoom1, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.Gray
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenercolorZoom2 As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_colorZoom2, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.Gray
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenercolorZoom3 As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_colorZoom3, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.Gray
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenercolorZoom4 As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_colorZoom4, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.Gray
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenerColor_Barras As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_Color_Barras, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.Gray
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenerColor_Foco As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_Color_Foco, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.Yellow
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenerColor_Resalto As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_Color_Resalto, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.Yellow
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenerColor_MarcoBoton As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_Color_MarcoBoton, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.Silver
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenerColor_Letra_Boton As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_Color_Letra_Boton, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.Black
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenerColor_Cabecera_Grid As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_Color_Cabecera_Grid, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.Black
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenerColor_Fondo_Grid As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_Color_Fondo_Grid, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                ' An unreadable grid background falls back to Black, while an unreadable list
                ' background falls back to White.
                Return System.Drawing.Color.Black
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenerColor_Fondo_Lista As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_Color_Fondo_Lista, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.White
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenerColor_Color_Letra_Boton_Panel As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_Color_Color_Letra_Boton_Panel, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.Black
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenerColor_Color_Foco_Grid As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_Color_Color_Foco_Grid, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.White
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenerColor_Campo3 As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_Color_Campo3, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.White
            End Try
        End Get
    End Property
    '
    ReadOnly Property ObtenerColor_Campo4 As System.Drawing.Color
        Get
            Try
                Dim nc(3) As String
                'nuevo 16 jul 2008
                nc = Split(c_Color_Campo4, Chr(95))
                Return System.Drawing.Color.FromArgb(CInt(nc(0)), CInt(nc(1)), CInt(nc(2)))
            Catch ex As Exception
                Return System.Drawing.Color.White
            End Try
        End Get
    End Property
    '
    Function ObtenerIndicecol() As Integer
        ' Returns the scheme id: a guess taken from the connection's data source, replaced by the
        ' stored id_config when one can be read.
        Dim sSql As String
        Dim Rs As DataTableReader = Nothing
        '
        Dim indPrg As Integer = 1
        '
        If Conex.DataSource.Contains("arch_ofimatica") Then
            indPrg = 3
        End If
        '
        If Conex.DataSource.Contains("arch_conta") Then
            indPrg = 1
        End If
        '
        If Conex.DataSource.Contains("arch_persona") Then
            indPrg = 2
        End If
        '
        If Conex.DataSource.Contains("arch_cooptenis") Then
            indPrg = 4
        End If
        '
        If Conex.DataSource.Contains("arch_psl") Then
            indPrg = 4
        End If
        '
        If Conex.DataSource.Contains("arch_produccion") Then
            indPrg = 3
        End If
        '
        If Conex.DataSource.Contains("arch_cafe") Then
            indPrg = 5
        End If
        '
        If Conex.DataSource.Contains("arch_proteccion") Then
            indPrg = 3
        End If
        '
        If Conex.DataSource.Contains("arch_carniceria") Then
            indPrg = 2
        End If
        '
        If Conex.DataSource.Contains("arch_partescongelado") Then
            indPrg = 1
        End If
        '
        If Conex.DataSource.Contains("arch_pollitos") Then
            indPrg = 2
        End If
        '
        If Conex.DataSource.Contains("_arch_ED") Then
            indPrg = 4
        End If
        '
        Try
            ' A stored id_config overrides the guess from the data source. A failed query, no
            ' row, or a NULL value, which cannot be assigned to Integer, keeps the guess.
            sSql = "select id_config from  " + disc + proc + ".Tconfig "
            ' Fill opens a closed connection itself and closes it again afterwards.
            Dim Rsa As New OleDb.OleDbDataAdapter(sSql, Conex)
            Dim dt As New DataTable
            Rsa.Fill(dt)
            Rs = dt.CreateDataReader()
            '
            If Rs.Read Then
                ' The query has no WHERE clause, so with several Tconfig rows the first row
                ' returned decides. The value is converted implicitly to Integer.
                indPrg = Rs.GetValue(0)
            End If
        Catch ex As Exception
        End Try
        '
        If Not IsNothing(Rs) Then Rs.Close()
        '
        Return indPrg
    End Function
    '
    Private Sub checkcolor(ByVal ii As Integer)
        ' Loads the scheme row with id_config equal to ii into the colour fields, one column per
        ' field.
        Dim sSql As String
        Dim cmd As New OleDbCommand

        Dim Rs As DataTableReader = Nothing

        Try
            ' Unlike ObtenerIndicecol, this reads Tconfig without the disc and proc prefix.
            ' Only the first returned row is used.
            sSql = "select * from Tconfig where id_config = " & ii
            ' ii is an Integer, so the concatenated text is a plain number, for example "... where
            ' id_config = 3".
            Dim Rsa As New OleDb.OleDbDataAdapter(sSql, Conex)
            Dim dt As New DataTable
            Dim n As Integer = Rsa.Fill(dt)
            Rs = dt.CreateDataReader()
            '
            If Rs.Read Then
                ' The selector is the constant 0, so this branch always runs.
                Select Case 0
                    Case 0
                        'cambio 12/04/2011
                        c_ColorPadre = IIf(IsDBNull(Rs("Color_Padre")), 0, Rs("Color_Padre"))
                        c_colorHijo = IIf(IsDBNull(Rs("Color_Hijo")), 0, Rs("Color_Hijo"))
                        c_colorNieto = IIf(IsDBNull(Rs("Color_Nieto")), 0, Rs("Color_Nieto"))
                        c_colorBisnieto = IIf(IsDBNull(Rs("Color_Bisnieto")), 0, Rs("Color_Bisnieto"))
                        '
                        c_colorTextBox = IIf(IsDBNull(Rs("Color_Textbox")), 0, Rs("Color_Textbox"))
                        c_colorLetra = IIf(IsDBNull(Rs("Color_Letra")), 0, Rs("Color_Letra"))
                        c_colorFondoBoton = IIf(IsDBNull(Rs("Color_FondoBoton")), 0, Rs("Color_FondoBoton"))
                        c_colorZoom1 = IIf(IsDBNull(Rs("Color_Zoom1")), 0, Rs("Color_Zoom1"))
                        c_colorZoom2 = IIf(IsDBNull(Rs("Color_Zoom2")), 0, Rs("Color_Zoom2"))
                        c_colorZoom3 = IIf(IsDBNull(Rs("Color_Zoom3")), 0, Rs("Color_Zoom3"))
                        c_colorZoom4 = IIf(IsDBNull(Rs("Color_Zoom4")), 0, Rs("Color_Zoom4"))
                        'cambio 12/04/2011
                        c_Color_Barras = IIf(IsDBNull(Rs("Color_Barras")), 0, Rs("Color_Barras"))
                        c_Color_Foco = IIf(IsDBNull(Rs("Color_Foco")), 0, Rs("Color_Foco"))
                        c_Color_Resalto = IIf(IsDBNull(Rs("Color_Resalto")), 0, Rs("Color_Resalto"))
                        c_Color_MarcoBoton = IIf(IsDBNull(Rs("Color_MarcoBoton")), 0, Rs("Color_MarcoBoton"))
                        c_Color_Letra_Boton = IIf(IsDBNull(Rs("Color_Letra_Boton")), 0, Rs("Color_Letra_Boton"))
                        c_Color_Fondo_Grid = IIf(IsDBNull(Rs("Color_Fondo_Grid")), 0, Rs("Color_Fondo_Grid"))
                        c_Color_Cabecera_Grid = IIf(IsDBNull(Rs("Color_Cabecera_Grid")), 0, Rs("Color_Cabecera_Grid"))
                        c_Color_Color_Letra_Boton_Panel = IIf(IsDBNull(Rs("Color_Letra_Boton_Panel")), 0, Rs("Color_Letra_Boton_Panel"))
                        c_Color_Color_Foco_Grid = IIf(IsDBNull(Rs("Color_Foco_Grid")), 0, Rs("Color_Foco_Grid"))
                        ' The field names do not match the column names: Campo3 holds
                        ' Color_Cabecera and Campo4 holds Color_NRegistros.
                        c_Color_Campo3 = IIf(IsDBNull(Rs("Color_Cabecera")), 0, Rs("Color_Cabecera"))
                        c_Color_Campo4 = IIf(IsDBNull(Rs("Color_NRegistros")), 0, Rs("Color_NRegistros"))
                End Select
            End If
            ' On success the reader is closed here. The check after the Try also covers the path
            ' where an exception skipped this line.
            Rs.Close()
        Catch ex As Exception
        End Try
        '
        If Not cmd Is Nothing Then cmd.Dispose()
        If Not Rs Is Nothing Then Rs.Close()
        '
    End Sub
    '
    Public Function ObtenerRestriccionModificar(formulario As String) As Boolean
        ' True means modification is allowed. Any matching TConfig_colores row makes it False.
        Dim devolver As Boolean = True
        '
        Dim nombreForm As String = llam
        '
        If LCase(llam).Contains(LCase("sincolor")) Then
            ' Whatever component the caller asked about, a caller id containing "sincolor" in any
            ' letter case checks the "sincolor" row instead.
            formulario = "sincolor"
        End If
        '
        If llam.Contains("-") Then
            ' Only the part before the first "-" is the form name. For example, "FrmAlta-2"
            ' looks up "FrmAlta".
            nombreForm = llam.Split("-")(0)
        End If
        '
        Dim sSql As String = "SELECT Formulario from TConfig_colores where Formulario='" + nombreForm + "' and Componente='" & formulario & "' and Programa in ('" + disc + proc + "')"
        '
        Dim ConBD As New ConexionBD(Conex)
        ' ConexionBD runs the query on the shared connection and returns a reader. Only whether a
        ' first row exists matters here.
        Dim Rs As DataTableReader = ConBD.ConsultaBD_DataTableReader(sSql)
        '
        If Rs.Read Then
            devolver = False
        End If
        '
        Rs.Close()
        '
        Return devolver
    End Function
    '
    Private Function ObtenerNoEditables(strFormulario As String) As List(Of String)
        ' Uses the same form name and program filter as ObtenerRestriccionModificar. With no
        ' matching row the list is empty and nothing is disabled.
        Dim resultado As New List(Of String)
        '
        Dim nombreForm As String = llam
        '
        If llam.Contains("-") Then
            nombreForm = llam.Split("-")(0)
        End If
        '
        Dim sSql As String = "SELECT Componente from TConfig_colores where Formulario='" + nombreForm + "' and Componente='" & strFormulario & "' and Programa in ('" + disc + proc + "')"
        '
        Dim ConBD As New ConexionBD(Conex)
        Dim Rs As DataTableReader = ConBD.ConsultaBD_DataTableReader(sSql)
        '
        Do While Rs.Read
            ' Each matching row adds its Componente value. Repeated rows give repeated entries,
            ' which makes no difference to the Contains checks.
            resultado.Add(Rs("Componente"))
        Loop
        '
        Rs.Close()
        '
        Return resultado
    End Function
    '
    Sub ColorearFormulario(ByRef form As Form)
        ' Entry point for painting. It loads the restriction list and the scheme, paints the
        ' direct children of the form, and then saves any collected captions.
        Dim strFormulario As String = form.Name
        '
        If LCase(llam).Contains(LCase("sincolor")) Then
            strFormulario = "sincolor"
        End If
        '
        Lista_ControlesNoEditables = ObtenerNoEditables(strFormulario)
        '
        checkcolor(ObtenerIndicecol())
        '
        Dim matrizColor(3) As String
        ' The button text colour is split once, and each button border in this pass reuses it.
        Dim matrizColorLetraBoton(3) As String
        '
        matrizColorLetraBoton = Split(c_Color_Letra_Boton, Chr(95))
        'ESTE PROCESO DEBE HACER DESDE EL PRIMERO

        '
        For Each obj As Control In form.Controls
            'para buscar los objetos dentro de un panel,etc...
            On Error Resume Next
            'modificacion validar que no tenga padre
            If obj.Name <> "ColorearToolStripMenuItem" And obj.Name <> "ContextMenuStrip1" And obj.Name <> "ToolStripTextBoxBuscar" Then
                ' Recursion runs before the Tag check, so children of a container tagged
                ' "sincolor" are still painted; only the container itself is left alone.
                If obj.HasChildren Then
                    Colorear_Controles(obj, 2)
                End If
            End If

            ' Any control whose Tag contains "sincolor" keeps its colours and enabled state.
            ' It is still passed to AñadirItemMenu below.
            If Convert.ToString(obj.Tag).Contains("sincolor") Then
            Else
                ' "actividad" is matched in any letter case anywhere in the name, so
                ' "PanelActividades" takes the panel button text colour as its background.
                If TypeOf (obj) Is Panel Or TypeOf (obj) Is GroupBox Then
                    If InStr(LCase(obj.Name), "actividad") > 0 Then
                        matrizColor = Split(c_Color_Color_Letra_Boton_Panel, Chr(95))
                    Else
                        matrizColor = Split(c_ColorPadre, Chr(95))
                    End If
                Else
                    ' Input-style controls all take the text box colour as their background.
                    If TypeOf (obj) Is TextBox Or TypeOf (obj) Is ComboBox Or TypeOf (obj) Is ProgressBar Or TypeOf (obj) Is MaskedTextBox _
                        Or TypeOf (obj) Is NumericUpDown Or TypeOf (obj) Is TreeView Then
                        matrizColor = Split(c_colorTextBox, Chr(95))
                    Else
                        If TypeOf (obj) Is ListBox Then
                            matrizColor = Split(c_Color_Fondo_Lista, Chr(95))
                        Else
                            ' For these types the chosen colour is the text colour. Below, it
                            ' becomes the ForeColor, and the background becomes transparent for
                            ' every type in this group except Label.
                            If TypeOf (obj) Is Label Or TypeOf (obj) Is CheckBox Or TypeOf (obj) Is RadioButton Or TypeOf (obj) Is TrackBar Then
                                matrizColor = Split(c_colorLetra, Chr(95))
                            Else
                                If TypeOf (obj) Is Button Then
                                    If obj.Name = "cmdbarra" Then
                                        ' Four buttons identified by exact name take the four zoom
                                        ' colours. Every other button takes the button background
                                        ' colour.
                                        matrizColor = Split(c_colorZoom1, Chr(95))
                                    Else
                                        If obj.Name = "cmdnaveg1" Then
                                            matrizColor = Split(c_colorZoom2, Chr(95))
                                        Else
                                            If obj.Name = "cmdnaveg2" Then
                                                matrizColor = Split(c_colorZoom3, Chr(95))
                                            Else
                                                If obj.Name = "cmdnaveg3" Then
                                                    matrizColor = Split(c_colorZoom4, Chr(95))
                                                Else
                                                    'cambio
                                                    matrizColor = Split(c_colorFondoBoton, Chr(95))
                                                End If
                                            End If
                                        End If
                                    End If

                                    ' Buttons are re-enabled on every colouring pass before
                                    ' the restriction list is checked. A button disabled
                                    ' elsewhere becomes enabled again unless its name is in
                                    ' Lista_ControlesNoEditables.
                                    obj.Enabled = True
                                    If Lista_ControlesNoEditables.Contains(obj.Name) Then
                                        obj.Enabled = False
                                    End If
                                    '
                                End If
                            End If
                        End If
                    End If
                End If
                '
                If TypeOf (obj) Is DateTimePicker Then
                    ' DateTimePickers are only ever disabled here, never re-enabled, unlike
                    ' buttons.
                    If Lista_ControlesNoEditables.Contains(obj.Name) Then
                        obj.Enabled = False
                    End If
                End If

                '########## PINTAMOS ################
                If TypeOf (obj) Is Label Then
                    ' FromArgb receives String elements and relies on implicit conversion to
                    ' Integer. A value outside 0 to 255 throws here.
                    obj.ForeColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))
                Else
                    If TypeOf (obj) Is CheckBox Or TypeOf (obj) Is RadioButton Or TypeOf (obj) Is TrackBar Then
                        ' A transparent background lets the container's colour show behind the
                        ' control's text.
                        obj.BackColor = Color.Transparent
                        obj.ForeColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))
                    Else
                        If TypeOf (obj) Is DataGridView Then
                            ' The grid ignores any colour chosen above and takes its background,
                            ' header and selection colours from three separate scheme fields.
                            Dim d As DataGridView = obj
                            '
                            matrizColor = Split(c_Color_Fondo_Grid, Chr(95))
                            d.BackgroundColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))
                            '
                            matrizColor = Split(c_Color_Cabecera_Grid, Chr(95))
                            d.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))

                            matrizColor = Split(c_Color_Color_Foco_Grid, Chr(95))
                            d.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))
                            ' The selection text is fixed to black, whatever the scheme says.
                            d.DefaultCellStyle.SelectionForeColor = Color.Black
                        Else
                            If TypeOf (obj) Is MonthCalendar Then
                                ' A MonthCalendar borrows the grid background and grid header
                                ' colours for its body and title.
                                Dim d As MonthCalendar = obj
                                '
                                matrizColor = Split(c_Color_Fondo_Grid, Chr(95))
                                d.BackColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))
                                '
                                matrizColor = Split(c_Color_Cabecera_Grid, Chr(95))
                                d.TitleBackColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))

                            Else
                                If TypeOf (obj) Is PictureBox Then
                                    ' A PictureBox gets only a transparent background. The Imagen
                                    ' reload is handled further down.
                                    obj.BackColor = Color.Transparent
                                Else
                                    ' Control types not matched above, such as a TabControl,
                                    ' reach this line with matrizColor still holding the last
                                    ' colour assigned earlier in this loop, or the empty
                                    ' initial array on the first pass.
                                    obj.BackColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))

                                    ' A button's background has already been set on the line above
                                    ' from its name-based colour. Here only its border and text
                                    ' colours are set.
                                    If TypeOf (obj) Is Button Then
                                        Dim d As Button = obj
                                        ' The border takes the button text colour, not
                                        ' c_Color_MarcoBoton. In Windows Forms,
                                        ' FlatAppearance.BorderColor only shows when FlatStyle
                                        ' is Flat.
                                        d.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(matrizColorLetraBoton(0), matrizColorLetraBoton(1), matrizColorLetraBoton(2))
                                        '
                                        matrizColor = Split(c_Color_Letra_Boton, Chr(95))
                                        ' For example, a Color_Letra_Boton of "0_0_128" gives navy
                                        ' text, and the same value gives the border colour set
                                        ' above.
                                        d.ForeColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))

                                    Else
                                        If TypeOf (obj) Is PictureBox Then
                                            obj.BackColor = Color.Transparent
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
                '###################################
                '
                If TypeOf (obj) Is PictureBox Then
                    ' Only a PictureBox named exactly "Imagen" is reloaded. It is cleared
                    ' first, so if the file named in the first arch_empresa TConfig row is
                    ' missing from IMAGENES_CONFIG under the startup folder, the box stays
                    ' empty. The query runs once for each such control.
                    If obj.Name = "Imagen" Then
                        Dim PC As PictureBox = obj
                        Dim obj_conBD As New ConexionBD(Conex)
                        PC.Image = Nothing
                        ' Only the first TConfig row of the arch_empresa table under the disc
                        ' prefix is read, so the file named in that row is used for every form.
                        Dim Rs_PC As DataTableReader = obj_conBD.ConsultaBD_DataTableReader("select * from [" & disc & "arch_empresa].TConfig")
                        If Rs_PC.Read Then
                            If System.IO.File.Exists(Application.StartupPath & "\IMAGENES_CONFIG\" & Rs_PC("Imagen")) Then
                                ' The stored file name is appended directly to the startup folder
                                ' path, so a value that contains subfolders is followed as
                                ' written.
                                PC.Load(Application.StartupPath & "\IMAGENES_CONFIG\" & Rs_PC("Imagen"))
                            End If
                        End If
                    End If
                End If

            End If
            '
            If c_GrabarItems Then Me.AñadirItemMenu(obj)
            '
            On Error GoTo 0
        Next
        '
        If c_GrabarItems Then Me.Grabar_Items()
    End Sub
    '
    Private Sub Colorear_Controles(ByRef cont As Control, numColor As Integer)
        ' Paints the children of cont the same way ColorearFormulario paints the form's children.
        ' The only difference is that Panel and GroupBox backgrounds depend on numColor, the
        ' nesting depth.
        Dim obj As Control
        Dim matrizColor(3) As String
        Dim matrizColorLetraBoton(3) As String
        ' This is split again on each recursive call, and each level uses its own copy for its
        ' button borders.
        matrizColorLetraBoton = Split(c_Color_Letra_Boton, Chr(95))

        Dim strCadena As String
        ' Case 1 is only reached if a caller passes 1; ColorearFormulario always starts at 2.
        ' strCadena affects only Panel and GroupBox backgrounds; every other control type uses
        ' its own scheme field.
        Select Case numColor
            Case 1
                strCadena = c_ColorPadre
            Case 2
                strCadena = c_colorHijo
            Case 3
                strCadena = c_colorNieto
            Case 4
                strCadena = c_colorBisnieto
            Case Else
                strCadena = c_colorBisnieto
        End Select
        '
        For Each obj In cont.Controls
            'para buscar los objetos dentro de un panel,etc...
            On Error Resume Next
            'modificacion validar que no tenga padre
            If obj.Name <> "ColorearToolStripMenuItem" And obj.Name <> "ContextMenuStrip1" And obj.Name <> "ToolStripTextBoxBuscar" Then
                If obj.HasChildren Then
                    ' Each nesting adds one level: 2 uses c_colorHijo, 3 uses c_colorNieto,
                    ' and 4 or more uses c_colorBisnieto. For example, Form > Panel > GroupBox
                    ' > Panel gives c_ColorPadre, c_colorHijo and c_colorNieto in that order.
                    Colorear_Controles(obj, numColor + 1)
                End If
            End If


            ' As at the top level, the recursion above has already painted the children of a
            ' container tagged "sincolor".
            If Convert.ToString(obj.Tag).Contains("sincolor") Then
            Else
                If TypeOf (obj) Is Panel Or TypeOf (obj) Is GroupBox Then
                    If InStr(LCase(obj.Name), "actividad") > 0 Then
                        matrizColor = Split(c_Color_Color_Letra_Boton_Panel, Chr(95))
                    Else
                        ' For example, a Panel inside a Panel on the form arrives here with
                        ' numColor 2 and gets c_colorHijo as its background.
                        matrizColor = Split(strCadena, Chr(95))
                    End If
                Else
                    If TypeOf (obj) Is TextBox Or TypeOf (obj) Is ComboBox Or TypeOf (obj) Is ProgressBar Or TypeOf (obj) Is MaskedTextBox _
                        Or TypeOf (obj) Is NumericUpDown Or TypeOf (obj) Is TreeView Then
                        matrizColor = Split(c_colorTextBox, Chr(95))
                    Else
                        If TypeOf (obj) Is ListBox Then
                            matrizColor = Split(c_Color_Fondo_Lista, Chr(95))
                        Else
                            If TypeOf (obj) Is Label Or TypeOf (obj) Is CheckBox Or TypeOf (obj) Is RadioButton Or TypeOf (obj) Is TrackBar Then
                                matrizColor = Split(c_colorLetra, Chr(95))
                            Else
                                If TypeOf (obj) Is Button Then
                                    If obj.Name = "cmdbarra" Then
                                        matrizColor = Split(c_colorZoom1, Chr(95))
                                    Else
                                        If obj.Name = "cmdnaveg1" Then
                                            matrizColor = Split(c_colorZoom2, Chr(95))
                                        Else
                                            If obj.Name = "cmdnaveg2" Then
                                                matrizColor = Split(c_colorZoom3, Chr(95))
                                            Else
                                                If obj.Name = "cmdnaveg3" Then
                                                    matrizColor = Split(c_colorZoom4, Chr(95))
                                                Else
                                                    'cambio
                                                    matrizColor = Split(c_colorFondoBoton, Chr(95))
                                                End If
                                            End If
                                        End If
                                    End If

                                    ' This follows the same rule as the top level: the button is
                                    ' enabled first and then disabled if its name is listed.
                                    obj.Enabled = True
                                    If Lista_ControlesNoEditables.Contains(obj.Name) Then
                                        obj.Enabled = False
                                    End If
                                    '
                                End If
                            End If
                        End If
                    End If
                End If
                '
                If TypeOf (obj) Is DateTimePicker Then
                    If Lista_ControlesNoEditables.Contains(obj.Name) Then
                        obj.Enabled = False
                    End If
                End If

                '########## PINTAMOS ################
                If TypeOf (obj) Is Label Then
                    obj.ForeColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))
                Else
                    If TypeOf (obj) Is CheckBox Or TypeOf (obj) Is RadioButton Or TypeOf (obj) Is TrackBar Then
                        obj.BackColor = Color.Transparent
                        obj.ForeColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))
                    Else
                        If TypeOf (obj) Is DataGridView Then
                            Dim d As DataGridView = obj
                            '
                            matrizColor = Split(c_Color_Fondo_Grid, Chr(95))
                            d.BackgroundColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))
                            '
                            matrizColor = Split(c_Color_Cabecera_Grid, Chr(95))
                            d.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))

                            matrizColor = Split(c_Color_Color_Foco_Grid, Chr(95))
                            d.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))
                            d.DefaultCellStyle.SelectionForeColor = Color.Black
                        Else
                            If TypeOf (obj) Is MonthCalendar Then
                                Dim d As MonthCalendar = obj
                                '
                                matrizColor = Split(c_Color_Fondo_Grid, Chr(95))
                                d.BackColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))
                                '
                                matrizColor = Split(c_Color_Cabecera_Grid, Chr(95))
                                d.TitleBackColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))

                            Else
                                If TypeOf (obj) Is PictureBox Then
                                    obj.BackColor = Color.Transparent
                                Else
                                    ' Types without a branch of their own reuse whatever
                                    ' matrizColor already holds from an earlier iteration of this
                                    ' call's loop.
                                    obj.BackColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))

                                    If TypeOf (obj) Is Button Then
                                        Dim d As Button = obj
                                        ' The border takes the button text colour, so every button
                                        ' in the scheme gets a border and text of one colour.
                                        d.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(matrizColorLetraBoton(0), matrizColorLetraBoton(1), matrizColorLetraBoton(2))
                                        '
                                        matrizColor = Split(c_Color_Letra_Boton, Chr(95))
                                        d.ForeColor = System.Drawing.Color.FromArgb(matrizColor(0), matrizColor(1), matrizColor(2))

                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
                '###################################
                '
                If TypeOf (obj) Is PictureBox Then
                    If obj.Name = "Imagen" Then
                        Dim PC As PictureBox = obj
                        Dim obj_conBD As New ConexionBD(Conex)
                        PC.Image = Nothing
                        ' For each PictureBox named "Imagen" the query runs again. When the file
                        ' is missing, the box stays cleared.
                        Dim Rs_PC As DataTableReader = obj_conBD.ConsultaBD_DataTableReader("select * from [" & disc & "arch_empresa].TConfig")
                        If Rs_PC.Read Then
                            If System.IO.File.Exists(Application.StartupPath & "\IMAGENES_CONFIG\" & Rs_PC("Imagen")) Then
                                PC.Load(Application.StartupPath & "\IMAGENES_CONFIG\" & Rs_PC("Imagen"))
                            End If
                        End If
                    End If
                End If
            End If
            '
            If c_GrabarItems Then Me.AñadirItemMenu(obj)
            '
            On Error GoTo 0
        Next

    End Sub
    '
    Public Sub AumentarIndicecol()
        ' Advances the stored scheme id by one and wraps at Num_Max. With Num_Max 5, an id of
        ' 2 becomes 3 and an id of 5 becomes 1. The form is not repainted; the new scheme
        ' applies on the next ColorearFormulario call.
        Dim sSql As String
        ' A command is created before the Try so the cleanup below can dispose it whether or not
        ' the update ran.
        Dim cmd As New OleDbCommand

        Dim Rs As DataTableReader = Nothing

        Dim indPrg As Integer = 1

        ' This may be the guess taken from the data source rather than a stored value, if Tconfig
        ' has no readable id_config.
        Dim indNuevo As Integer = ObtenerIndicecol()

        Try
            '
            sSql = "select Num_Max from Tconfig"
            Dim Rsa As New OleDb.OleDbDataAdapter(sSql, Conex)
            Dim dt As New DataTable
            Dim n As Integer = Rsa.Fill(dt)
            Rs = dt.CreateDataReader()
            '
            If Rs.Read Then
                Select Case 0
                    Case 0
                        indPrg = Rs.GetValue(0)
                End Select
            End If
            '
            If indNuevo >= indPrg Then
                indNuevo = 0
            End If
            '
            sSql = "update Tconfig set id_config = " & (indNuevo + 1) & " where Programa='" + disc + proc + "'"
            cmd = New OleDbCommand(sSql, Conex)
            ' This needs an open connection. A failure is swallowed by the Catch, and the stored
            ' id stays as it was.
            cmd.ExecuteNonQuery()

        Catch ex As Exception
        End Try
        '
        If Not cmd Is Nothing Then cmd.Dispose()
        ' Rs may be Nothing if the Num_Max query failed before the reader was created.
        If Not Rs Is Nothing Then Rs.Close()
    End Sub
    '
    Private Sub AñadirItemMenu(ByVal cnt As Control)
        ' Sends text from a control to Validar_Item_Menu: each non-empty column heading for a
        ' grid, and the Text for any other control.
        Dim dg As DataGridView
        Dim col As DataGridViewColumn
        ' These grids, matched by exact name, contribute neither their column headers nor
        ' their Text.
        If cnt.Name = "DataGridView1" Or cnt.Name = "dgFinancia" Or cnt.Name = "dgApuntes" Or cnt.Name = "dgAcumulado" _
                 Or cnt.Name = "dgSumas" Or cnt.Name = "dgPrevisto" Or cnt.Name = "dgPoryCual" Or cnt.Name = "dgConciliacion" Or _
                 cnt.Name = "dgCierre" Or cnt.Name = "dgBalance" Then
            'NO ASIGNAMOS LAS ETIQUETAS DE ESTOS DATAGRID
        Else
            'cambio 
            If TypeOf (cnt) Is DataGridView Then
                'añadimos las etiquetas
                dg = New DataGridView
                dg = cnt
                '
                For Each col In dg.Columns
                    ' For other grids only the column headings are collected, never the grid's
                    ' own Text.
                    If col.HeaderText.Length > 0 Then
                        ' Headings of empty length are skipped here. Headings of one character are
                        ' later dropped by Validar_Item_Menu.
                        Validar_Item_Menu(col.HeaderText)
                    End If
                Next
                '
            Else
                ' For input controls Text is their current content, so whatever a TextBox holds at
                ' colouring time is collected as well.
                If cnt.Text.Length > 0 Then
                    Validar_Item_Menu(cnt.Text)
                End If
            End If
        End If
        '
    End Sub
    '
    Private Sub Validar_Item_Menu(strCadena As String)
        ' Keeps text of at least two characters containing one letter, digit or underscore.
        ' "OK" is kept, while "--" and "A" are dropped. Duplicates stay in the list;
        ' Grabar_Items skips names that are already stored.
        If strCadena.Length > 1 Then
            Dim reg As New Regex("\w")
            Dim Matriz As MatchCollection = reg.Matches(LCase(strCadena))
            If Matriz.Count() > 0 Then
                ' The original text is stored, not the lower-cased copy used for the regular
                ' expression test.
                Lista_Items.Add(strCadena)
            End If
        End If
    End Sub
    '
    Private Sub Grabar_Items()
        ' With Resume Next, a failing lookup or insert is skipped and the loop goes on with the
        ' next statement. The code counter is still incremented after a failed insert.
        On Error Resume Next
        ' The counter starts at 1 and has the current maximum added to it. For example, a maximum
        ' cod_mcbm of 40 makes the first new row 41, and an empty table gives 1.
        Dim nadaador As Long = 1
        Dim ConBD As ConexionBD = New ConexionBD(Conex)
        ' New codes continue after the current maximum cod_mcbm and grow by one for each
        ' inserted row only.
        Dim Rs As DataTableReader = ConBD.ConsultaBD_DataTableReader("select max(cod_mcbm) from [" & disc & "arch_empresa].TMCarpetas")
        If Rs.Read Then
            ' A NULL maximum, which an empty table returns, counts as 0.
            nadaador += IIf(IsDBNull(Rs("cod_mcbm")), 0, Rs("cod_mcbm"))
        End If
        Rs.Close()
        '
        Dim op As String
        For Each op In Lista_Items
            ' Validar_Item_Menu has already dropped shorter texts, so this test repeats that rule.
            If op.Length > 1 Then
                ' Names are cut to 255 characters before lookup and insert, so two long
                ' captions sharing their first 255 characters are stored once.
                If op.Length > 255 Then
                    op = op.Substring(0, 255)
                End If
                If op.Contains("'") Then
                    ' Apostrophes become an acute accent, so "Cliente's" is stored and looked
                    ' up as "Cliente´s".
                    op = op.Replace("'", "´")
                End If
                '
                Rs = ConBD.ConsultaBD_DataTableReader("select * from [" & disc & "arch_empresa].TMCarpetas where NombreCarpeta='" & Replace(op, "'", "''") & "'")
                ' The lookup sees rows inserted earlier in this loop, so a caption collected
                ' twice is inserted only once.
                If Not Rs.Read Then
                    ' The reader is closed before the insert, and the next iteration assigns Rs a
                    ' new reader.
                    Rs.Close()
                    ' New rows get Orden 0 and Visible true. Only cod_mcbm changes from row to
                    ' row.
                    ConBD.GrabacionBD("insert into [" & disc & "arch_empresa].TMCarpetas (cod_mcbm,NombreCarpeta,Orden,Visible) values (" & nadaador & ",'" & Replace(op, "'", "''") & "',0,true)")
                    '
                    nadaador += 1
                End If
            End If
        Next
        '
        c_GrabarItems = False
        '
        On Error GoTo 0
    End Sub
    '
    Private Function verificarexistencia() As Boolean
        ' True only the first time a caller id is seen. That first call inserts the id, so
        ' later instances with the same llam, even in later runs, never record captions.
        Dim resultado As Boolean = True
        '
        Dim ConBD As New ConexionBD(Conex)
        ' Unlike Grabar_Items, this query puts no disc prefix before arch_empresa. The id is
        ' quoted as given.
        Dim Rs As DataTableReader = ConBD.ConsultaBD_DataTableReader("select * From [arch_empresa].TEstadoMCarpetas where idform='" & llam & "'")
        If Rs.Read Then
            resultado = False
        Else
            ' The id is recorded while the object is being constructed, so it counts as seen even
            ' if ColorearFormulario is never called on this instance.
            ConBD.GrabacionBD("insert into [arch_empresa].TEstadoMCarpetas (idform) values ('" & llam & "')")
        End If
        ' The reader is closed after the insert in both branches.
        Rs.Close()
        '
        Return resultado
    End Function
End Class
