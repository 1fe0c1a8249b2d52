' Lets the user name a table by typing on an on-screen keyboard or by picking from stored names.
' The constructor styles, sizes, places and translates the form and keeps the employee and table
' records, and Load copies the table's current name into the text box. Every text change searches
' Nombres_Mesas for names containing the text and shows any matches in listNombres. Accepting
' saves a name not yet in that list, writes it against the table's code, exposes it through
' nomMesa and closes with OK.
Imports UtilidadesNet
Imports App.CashDeskHelpers

Public Class frmNombreMesa
    Dim empleadoActivo As ItemDetails
    Dim objDiseno As ColorearNet
    Dim comp As New ComprobacionesNet
    Dim txtSender As System.Windows.Forms.TextBox
    Public Property nomMesa As String = ""
    Dim objmesa As LinkRecord

    ''' <summary>
    ''' Procedimiento para inicializar el formulario de nombre de mesa para venta rapida
    ''' </summary>
    ''' <param name="posicion">Posicion en la que aparecera el formulario</param>
    ''' <param name="tamaño">Tamaño que tendra el formulario</param>
    Sub New(ByVal posicion As System.Drawing.Point, tamaño As Drawing.Size, ByVal emp As Object, ByVal _objMesa As Object)

        ' The colour profile key is the assembly name, the letter "A" and the form's type name.
        objDiseno = New ColorearNet(Connection, BranchCode, LicenseSerial, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "A" & Me.GetType.ToString)
        ' Must run before TraducirControles, because it calls InitializeComponent and the controls
        ' must exist before they can be translated.
        lanzarPrincipal(tamaño, posicion)

        TraducirControles()

        empleadoActivo = emp
        objmesa = _objMesa

    End Sub


    Public Sub lanzarPrincipal(ByVal tamaño As Drawing.Size, ByVal posicion As System.Drawing.Point)
        InitializeComponent()

        objDiseno.ColorearFormulario(Me)
        ' Scales the form and its controls from their designed size to the requested size, then
        ' moves the form to the requested point.
        Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X

        angulo = objDiseno.ObtenerColor_Foco
    End Sub

    Private Sub TraducirControles()

        'OBTENER EL IDIOMA 
        If cfgIdiomaPrograma <> "es-ES" Then

            ' Translation happens only when the program language is not es-ES; otherwise the
            ' controls keep the text they already have.
            traducirIdioma = New IdiomasNet
            traducirIdioma.TraducirFormulario(Connection, Me)

        End If

    End Sub


    ''' <summary>
    ''' Turns an on-screen key's Tag into an edit of the text box that last had focus. A
    ''' one-character Tag is appended, "GUION" acts as backspace and "ESPACIO" adds a space. If the
    ''' whole text is selected, it is cleared first, so with "Mesa 4" fully selected, pressing "7"
    ''' leaves "7".
    ''' </summary>
    Public Sub EscribirTeclado(ByVal tecla As Object)

        Dim letra As System.Char
        Dim valorTecla As Integer

        If txtSender IsNot Nothing Then
            If txtSender.SelectionLength = txtSender.Text.Length Then
                txtSender.Text = ""
            End If
            txtSender.SelectionStart = txtSender.Text.Length

            If CType(tecla, System.Windows.Forms.Button).Tag.Length > 1 Then
                If CType(tecla, System.Windows.Forms.Button).Tag = "GUION" Then
                    valorTecla = System.Windows.Forms.Keys.Back
                Else
                    If CType(tecla, System.Windows.Forms.Button).Tag = "ESPACIO" Then
                        valorTecla = System.Windows.Forms.Keys.Space
                    End If
                End If
            Else
                letra = CType(tecla, System.Windows.Forms.Button).Tag.ToString
                ' Only text boxes with these names pass the typed character through
                ' comp.textoNumerico, using RoundingDigits.
                Select Case txtSender.Name
                    Case "txtImporteValeCredito", "txtVecesValeCredito", "txtImporteEntregadoCredito"
                        letra = comp.textoNumerico(CType(tecla, System.Windows.Forms.Button).Tag.ToString, txtSender, RoundingDigits)
                End Select
                valorTecla = Asc(letra)
            End If
            On Error Resume Next
            If txtSender.ReadOnly = False Then
                ' Key code 8 deletes the last character and 13 is ignored. Backspace on an empty
                ' box changes nothing, because code 8 is never appended.
                If valorTecla = 8 And Len(txtSender.Text) > 0 Then 'Borrar
                    txtSender.Text = txtSender.Text.Substring(0, Len(txtSender.Text) - 1)
                Else
                    If valorTecla <> 8 And valorTecla <> 13 Then
                        txtSender.Text = txtSender.Text & Chr(valorTecla)
                    End If
                End If
            End If
            On Error GoTo 0
        End If
    End Sub
    ''' <summary>
    ''' Every keyboard key, including bt_ce, is routed to EscribirTeclado.
    ''' </summary>
    Private Sub bt_ce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_0.Click, bt_9.Click, bt_8.Click, bt_7.Click, bt_6.Click, bt_5.Click, bt_4.Click, bt_3.Click, bt_2.Click, bt_1.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button2.Click, Button35.Click, Button34.Click, Button33.Click, Button32.Click, Button31.Click, Button30.Click, Button29.Click, Button36.Click, Button27.Click, Button28.Click, Button23.Click, Button26.Click, Button25.Click, Button24.Click, Button11.Click, Button10.Click, Button22.Click, Button21.Click, Button17.Click, Button18.Click, Button19.Click, Button20.Click, Button16.Click, Button15.Click, Button14.Click, Button13.Click, Button12.Click, bt_ce.Click
        EscribirTeclado(sender)
    End Sub

    Private Sub btnAceptar_Click(sender As System.Object, e As System.EventArgs) Handles btnAceptar.Click

        ' With an empty name, focus returns to the box and the form stays open.
        If txtNombreMesa.Text.Length > 0 Then

            ' ExisteNombre checks only the names now in listNombres. That list holds the matches
            ' for the current text, so an exact match would be in it. The insert is skipped when
            ' any entry equals the text, ignoring case.
            If Not ExisteNombre(txtNombreMesa.Text, listNombres) Then
                Connection2.GrabacionBD("insert into Nombres_Mesas ([NOMBRE]) VALUES ('" & Replace(txtNombreMesa.Text, "'", "''") & "')")
            End If

            UpdateLocalValue(objmesa.Code, txtNombreMesa.Text)
            nomMesa = txtNombreMesa.Text

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

        Else
            txtNombreMesa.Focus()
        End If

    End Sub

    Private Sub txtNombreMesa_GotFocus(sender As Object, e As System.EventArgs) Handles txtNombreMesa.GotFocus
        txtSender = sender
        txtNombreMesa.BackColor = objDiseno.ObtenerColor_Foco
    End Sub

    Private Sub txtNombreMesa_LostFocus(sender As Object, e As System.EventArgs) Handles txtNombreMesa.LostFocus
        txtNombreMesa.BackColor = objDiseno.ObtenercolorTextBox
    End Sub

    Private Sub frmNombreMesa_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Label1.BackColor = objDiseno.ObtenerColor_Resalto
        ' Setting the text raises TextChanged, so the list loads with matches for the table's
        ' current name.
        txtNombreMesa.Text = objmesa.Name

        txtNombreMesa.Focus()
    End Sub

    Private Sub bt_salir_caja_Click(sender As System.Object, e As System.EventArgs) Handles bt_salir_caja.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub frmNombreMesa_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Dim foco As Boolean
        ' Focus is put back on the name box each time the form is activated.
        foco = txtNombreMesa.Focus()
    End Sub

    Private Sub txtNombreMesa_TextChanged(sender As Object, e As System.EventArgs) Handles txtNombreMesa.TextChanged
        CargarNombres(listNombres, txtNombreMesa.Text)
    End Sub


    ''' <summary>
    ''' Fills the list with stored names containing cadena, so "raz" finds "Terraza", and hides the
    ''' list when nothing matches. An empty cadena leaves the list and its visibility untouched.
    ''' </summary>
    Public Sub CargarNombres(ByVal lista As ListBox, ByVal cadena As String)
        If cadena <> "" Then
            Dim tabla As System.Data.DataTableReader
            tabla = Connection2.ConsultaBD_DataTableReader("Select * from Nombres_Mesas where NOMBRE like '%" & Replace(cadena, "'", "''") & "%'")


            lista.Items.Clear()
            While tabla.Read
                lista.Items.Add(tabla("NOMBRE"))
            End While
            tabla.Close()

            If lista.Items.Count > 0 Then
                lista.Visible = True
            Else
                lista.Items.Clear()
                lista.Visible = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' Funcion qu e comprueba si existe ya un nombre en la lista de Nombres_Mesas
    ''' </summary>
    Public Function ExisteNombre(ByVal nombre As String, ByVal lista As ListBox) As Boolean
        Dim encontrado As Boolean = False
        Dim i As Integer = 0
        ' Stops at the first match, comparing upper-cased values, so "terraza" matches the entry
        ' "Terraza".
        While Not encontrado And i < lista.Items.Count
            If UCase(lista.Items(i)) = UCase(nombre) Then
                encontrado = True
            End If
            i += 1
        End While

        Return encontrado
    End Function

    Private Sub listNombres_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles listNombres.SelectedIndexChanged
        If listNombres.SelectedIndex > -1 Then
            txtNombreMesa.Text = listNombres.SelectedItem.ToString
            ' Picking a suggestion copies it into the box and accepts at once, so it is saved and
            ' the form closes with OK.
            btnAceptar_Click(btnAceptar, Nothing)
        End If
    End Sub

End Class
