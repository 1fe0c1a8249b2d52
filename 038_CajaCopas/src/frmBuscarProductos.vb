' Product search dialog: the caller gives a position and size, the form is built, coloured,
' resized and placed there, and the user then filters the articulos table by name from the
' physical keyboard or on-screen keys. Buscar builds the query and binds the rows to the grid.
' Clicking a data row stores its Codigo in Valor and closes with OK, while Salir closes with
' Cancel, so the caller reads Valor after the dialog closes. The on-screen keys write into
' oTextoFoco, the text box that last got focus, which only txtNombre's GotFocus handler sets.
Imports UtilidadesNet
Imports App
Public Class frmBuscarProductos

    Dim NumericTextHelper As New ComprobacionesNet

#Region "CONSTRUCTOR DE LA CLASE"
    ''' <summary>
    ''' Stays -1 unless a row is clicked, so a caller can tell that no product was chosen.
    ''' </summary>
    Private _Valor As Long = -1

    Private ColorSettings As ColorearNet = New ColorearNet(CashDeskHelpers.Connection, CashDeskHelpers.BranchCode, CashDeskHelpers.LicenseSerial, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + "A" + Me.GetType().ToString())
    ''' <summary>
    ''' Nothing until txtNombre first gets focus; until then every on-screen key except Buscar is
    ''' ignored.
    ''' </summary>
    Private oTextoFoco As TextBox

    ''' <summary>
    ''' The controls exist only after lanzarPrincipal calls InitializeComponent, so nothing may
    ''' touch them before that call.
    ''' </summary>
    Public Sub New(posicion As Point, tamaño As Size)

        ' INICIALIZAR LOS COLORES
        Me.lanzarPrincipal(tamaño, posicion)

    End Sub

    ''' <summary>
    ''' Each activation refocuses the name box, whose GotFocus handler sets oTextoFoco and selects
    ''' the text.
    ''' </summary>
    Private Sub frmBuscarProductos_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Me.txtNombre.Focus()
    End Sub
#End Region

    Public Property Valor As Long
        Get
            Return _Valor
        End Get
        Set(value As Long)
            _Valor = value
        End Set
    End Property

    Private Sub formateaGrid()


    End Sub

    Public Sub lanzarPrincipal(tamaño As Size, posicion As Point)

        Me.InitializeComponent()
        ColorSettings.ColorearFormulario(Me)
        ' The form is scaled from its designer size to the requested size before it is moved to
        ' the requested corner.
        CashDeskHelpers.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X

    End Sub

    Public Sub Buscar()
        Dim SQL As String
        ' "1=1" lets the optional name condition always start with "and".
        SQL = "SELECT * FROM articulos where 1=1 "
        If txtNombre.Text <> "" Then
            ' Doubling single quotes keeps the text inside the literal, e.g. O'Neil becomes
            ' '%O''Neil%'; an empty box returns every article.
            SQL = SQL & " and nombre like '%" & Replace(txtNombre.Text, "'", "''") & "%'"
        End If
        SQL = SQL & " Order by nombre"
        ' Only the designer's columns: the other columns of articulos would squeeze the name out of sight.
        grid_Productos.AutoGenerateColumns = False
        grid_Productos.DataSource = CashDeskHelpers.Connection2.ConsultaBD_DataTable(SQL)
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Buscar()
    End Sub

    Private Sub grid_Productos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Productos.CellClick
        ' A header click gives RowIndex -1 and is ignored.
        If e.RowIndex > -1 Then
            Me.Valor = grid_Productos.Rows(e.RowIndex).Cells("Codigo").Value
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#Region "CONTROL DEL TECLADO VIRTUAL"

    ''' <summary>
    ''' CONTROLAMOS QUE BOTÓN DE NUESTRO TECLADO VIRTUAL SE ESTA PULSANDO
    ''' </summary>
    ''' <param name="tecla">EL VALOR NATURAL DE LA TECLA</param>
    ''' <remarks></remarks>
    Public Sub EscribirTeclado(ByVal tecla As Object)
        Dim entero As Integer
        Dim boton As Button = CType(tecla, Button)

        If boton.Text = "Buscar" Then
            Buscar()
        Else
            If oTextoFoco IsNot Nothing Then

                ' When all the text is selected, as after GotFocus, the first key replaces it
                ' instead of appending.
                If oTextoFoco.SelectionLength = oTextoFoco.Text.Length Then oTextoFoco.Text = ""
                oTextoFoco.SelectionStart = oTextoFoco.Text.Length
                ' A tag of "SPACE" yields code 8, which deletes the last character below, and "F"
                ' yields 32, which appends a space.
                If boton.Tag.Length > 1 Then
                    'si es una tecla especial...
                    If boton.Tag = "SPACE" Then
                        entero = 8
                    ElseIf boton.Tag = "F" Then
                        entero = 32
                    End If
                Else
                    'si no, si es un caracter
                    Dim c As Char = CType(boton.Tag, Char)
                    ' A one-character tag gives its code, e.g. "A" gives 65, which is appended.
                    entero = Asc(c)
                End If
                ' Errors in the edit below are ignored until On Error GoTo 0 restores normal
                ' handling.
                On Error Resume Next
                'compruba si el campo de texto es solo de lectura
                If Not oTextoFoco.ReadOnly Then
                    ' Code 8 on empty text changes nothing, and code 13 is never appended.
                    If (entero = 8) And Len(oTextoFoco.Text) > 0 Then
                        oTextoFoco.Text = oTextoFoco.Text.Substring(0, Len(oTextoFoco.Text) - 1)
                    ElseIf (entero <> 8) And (entero <> 13) Then
                        oTextoFoco.Text = oTextoFoco.Text & Chr(entero)
                    End If
                End If
                On Error GoTo 0
            End If
        End If
    End Sub

    Private Sub Button_Click(sender As Object, e As EventArgs) Handles DigitKey0.Click, DigitKey1.Click, DigitKey2.Click, DigitKey3.Click, DigitKey4.Click, DigitKey5.Click, DigitKey6.Click, DigitKey7.Click, DigitKey8.Click, DigitKey9.Click, Button2.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click, Button18.Click, Button19.Click, Button20.Click, Button21.Click, Button22.Click, Button23.Click, Button24.Click, Button25.Click, Button26.Click, Button27.Click, Button28.Click, Button29.Click, Button30.Click, Button31.Click, Button32.Click, Button33.Click, Button34.Click, Button35.Click, Button36.Click, ClearEntryKey.Click
        EscribirTeclado(sender)
    End Sub

    Private Sub txtNombre_GotFocus(sender As Object, e As EventArgs) Handles txtNombre.GotFocus
        oTextoFoco = CType(sender, TextBox)
        sender.BackColor = ColorSettings.ObtenerColor_Foco
        sender.selectAll()

    End Sub

    Private Sub txtNombre_LostFocus(sender As Object, e As EventArgs) Handles txtNombre.LostFocus
        sender.BackColor = ColorSettings.ObtenercolorTextBox
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        ' Enter in the name box runs the search.
        If e.KeyChar = Convert.ToChar(13) Then
            Buscar()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Only the filter is cleared; the grid keeps its rows until the next search.
    ''' </summary>
    Private Sub btnLimpiar_Click(sender As Object, e As EventArgs) Handles btnLimpiar.Click
        txtNombre.Text = ""
    End Sub


End Class
