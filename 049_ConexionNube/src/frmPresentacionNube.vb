' Runs a login-and-registration dialog that opens a Jet/Access database whose file path is read
' from ConexionNube.ini next to the executable. On load every panel is stacked over the same area,
' so visibility alone decides which step shows: login, the two registration panels or the error
' panel. Registration fields unlock one after another as each earlier field passes its check. A
' successful login fills the public conexion and idCliente properties and sets DialogResult.OK.
' Any failure swaps the login panel for the error panel, where the user can retry or delete the
' ini file and close.
Imports System.IO
Imports System.Data.OleDb

Public Class frmPresentacionNube
    Private DialogBox As String = "Nube"
    ''' <summary>
    ''' Set only by the second constructor; it feeds both the caption in Label14 and the Database
    ''' Password part of the connection string.
    ''' </summary>
    Dim sNombrePrograma As String  'Aplicación de Reparación o Expedición/Devolución

    ''' <summary>
    ''' Name of the cloud picture now showing; tmrNubes treats it as a three-state cycle that starts
    ''' at picImgNube1.
    ''' </summary>
    Private sAplicacion As String
    Public Property idCliente As Long = -1 'Este es el identificador del usuario y puede venir informado desde fuera
    Public Property tienda As Integer = -1 'Id identificativo de la tienda de donde viene el ususario, desde fuera
    ''' <summary>
    ''' ConexionNubeCrear fills this before it tries to open the connection, so it can hold a string
    ''' even when login failed; only DialogResult.OK shows that it opened.
    ''' </summary>
    Public Property conexion As String = "" 'Seguir la conexión que viene de fuera
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub
    Public Sub New(ByVal nombrePrograma As String)
        sNombrePrograma = nombrePrograma
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Copying frPanel0's size and origin onto every panel makes them overlap exactly, and frError
    ''' is first moved into Panel1 so it shares that container. The three cloud pictures share one
    ''' position so the timer's visibility swaps animate in place.
    ''' </summary>
    Private Sub frmPresentacionNube_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sAplicacion = "picImgNube1"
        frPanel0.Size = Panel1.Size
        frPanel0.Location = New Point(0, 0)
        frPanel1.Size = frPanel0.Size
        frPanel1.Location = frPanel0.Location
        frPanel2.Size = frPanel0.Size
        frPanel2.Location = frPanel0.Location
        frPanelUsuarioNuevo.Size = frPanel0.Size
        frPanelUsuarioNuevo.Location = frPanel0.Location
        Panel1.Controls.Add(frError)
        frError.Size = frPanel0.Size
        frError.Location = frPanel0.Location
        picImgNube2.Location = picImgNube1.Location
        picImgNube3.Location = picImgNube1.Location
        Label14.Text = AplicacionExpedicionDevolucion()
        txtEMail.Focus()
    End Sub
    ''' <summary>
    ''' Maps the two known program names to full captions, e.g. "Reparaciones" gives "Aplicación de
    ''' Reparaciones "; any other value, Nothing included, is returned as it came.
    ''' </summary>
    Friend Function AplicacionExpedicionDevolucion() As String
        AplicacionExpedicionDevolucion = sNombrePrograma
        Select Case sNombrePrograma
            Case "Reparaciones"
                AplicacionExpedicionDevolucion = "Aplicación de Reparaciones "
            Case "Expedición/Devolución"
                AplicacionExpedicionDevolucion = "Aplicación de Expediciones y Devoluciones "
        End Select
    End Function
    Private Sub frConfInicial_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles frConfInicial.Paint
        Dim startY As Integer = 0
        Dim startX As Integer = 0
        Dim Widy As Integer = CInt(sender.Width)
        Dim Heighty As Integer = CInt(sender.Height)
        ' Vertical gradient from Panel1's back colour at the top to white at the bottom, filling
        ' the whole sender.
        Using myBrush As New Drawing2D.LinearGradientBrush(New Point(startX, startY), New Point(startX, startY + Heighty), Panel1.BackColor, Color.White)
            e.Graphics.FillRectangle(myBrush, startX, startY, Widy, Heighty)
        End Using
        startY += Heighty + 10
    End Sub
    ''' <summary>
    ''' Reset on every paint so the listed controls let the panel gradients behind them show
    ''' through; sender is late-bound, so the property is resolved at run time.
    ''' </summary>
    Private Sub Label3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Label2.Paint, Label10.Paint, Label12.Paint, PictureBox1.Paint, Label14.Paint, GroupBox1.Paint, GroupBox3.Paint, GroupBox2.Paint, Label8.Paint, Label31.Paint
        sender.BackColor = Color.Transparent
    End Sub
    Private Sub frPanel0_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles frPanel2.Paint, frPanel0.Paint, frError.Paint
        Dim startY As Integer = 0
        Dim startX As Integer = 0
        Dim Widy As Integer = CInt(sender.Width)
        Dim Heighty As Integer = CInt(sender.Height)
        ' Reverse of the frConfInicial gradient, white at the top to frPanel0's colour at the
        ' bottom, shared by frPanel2, frPanel0 and frError.
        Using myBrush As New Drawing2D.LinearGradientBrush(New Point(startX, startY), New Point(startX, startY + Heighty), Color.White, frPanel0.BackColor)
            e.Graphics.FillRectangle(myBrush, startX, startY, Widy, Heighty)
        End Using
        startY += Heighty + 10
    End Sub

    ''' <summary>
    ''' Each tick hides all three pictures and then shows the next one in the order 1, 2, 3, 1; e.g.
    ''' with picImgNube3 current, picImgNube1 becomes visible and current.
    ''' </summary>
    Private Sub tmrNubes_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrNubes.Tick
        picImgNube1.Visible = False
        picImgNube2.Visible = False
        picImgNube3.Visible = False
        If sAplicacion = "picImgNube1" Then
            picImgNube2.Visible = True
            sAplicacion = "picImgNube2"
        ElseIf sAplicacion = "picImgNube2" Then
            picImgNube3.Visible = True
            sAplicacion = "picImgNube3"
        ElseIf sAplicacion = "picImgNube3" Then
            picImgNube1.Visible = True
            sAplicacion = "picImgNube1"
        End If
    End Sub
    ''' <summary>
    ''' Leaves login for the first registration panel and starts the cloud animation; Button3 moves
    ''' on to the second panel and stops it.
    ''' </summary>
    Private Sub cmdRegistro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegistro.Click
        frPanel0.Visible = False
        frPanel1.Visible = True
        tmrNubes.Enabled = True
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        frPanel1.Visible = False
        frPanel2.Visible = True
        tmrNubes.Enabled = False
    End Sub
    ''' <summary>
    ''' The same control list is wired to LostFocus below, so each highlighted field is reset to
    ''' white when it loses focus.
    ''' </summary>
    Private Sub txtEMail_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEMail.GotFocus, txtPassword.GotFocus, txt_Email.GotFocus, txt_Contraseña.GotFocus, txt_Contraseña2.GotFocus, txt_email2.GotFocus, txtServer.GotFocus
        sender.BackColor = Color.Yellow
    End Sub
    Private Sub txtEMail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEMail.KeyPress
        ' Enter (character 13) moves on to the password; Enter there runs the login.
        If e.KeyChar = Convert.ToChar(13) Then txtPassword.Focus()
    End Sub
    Private Sub txtEMail_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEMail.LostFocus, txtPassword.LostFocus, txt_Email.LostFocus, txt_Contraseña.LostFocus, txt_Contraseña2.LostFocus, txt_email2.LostFocus, txtServer.LostFocus
        sender.BackColor = Color.White
    End Sub
    Private Sub txt_Email_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Email.TextChanged
        ' txt_email2 unlocks only once the first address passes sComprobarEMail; clearing the
        ' first field locks it again and hides the warning.
        If txt_Email.Text.Length > 0 Then
            If sComprobarEMail(txt_Email.Text) Then
                txt_email2.ReadOnly = False
                lblEmail1.Visible = False
            Else
                lblEmail1.Visible = True
            End If
        Else
            txt_email2.ReadOnly = True
            lblEmail1.Visible = False
        End If
    End Sub
    Private Function sComprobarEMail(ByVal sEMail As String) As Boolean
        sComprobarEMail = False
        'Para que el e-mail sea válido se debe cumplir que contenga un @ y que tras él exista un punto ('.')
        If sEMail.Contains("@") And sEMail.Contains(".") Then
            If sEMail.IndexOf(".", sEMail.IndexOf("@")) > 0 Then
                sComprobarEMail = True
            End If
        End If
    End Function
    Private Sub txt_email2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_email2.TextChanged
        ' Exact, case-sensitive match of both addresses is needed before the password field opens.
        If txt_Email.Text = txt_email2.Text Then
            lblEmail2.Visible = False
            txt_Contraseña.ReadOnly = False
        Else
            lblEmail2.Visible = True
            txt_Contraseña.ReadOnly = True
        End If
    End Sub
    Private Sub txt_Contraseña_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Contraseña.TextChanged
        ' At least four characters unlock the confirmation field; "abc" keeps it read-only.
        If txt_Contraseña.Text.Length >= 4 Then
            txt_Contraseña2.ReadOnly = False
        Else
            txt_Contraseña2.ReadOnly = True
        End If
    End Sub
    Private Sub txt_Contraseña2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Contraseña2.TextChanged
        ' cmdAlta is shown when both passwords match.
        If txt_Contraseña.Text = txt_Contraseña2.Text Then
            lblcontraseña2.Visible = False
            cmdAlta.Visible = True
        Else
            lblcontraseña2.Visible = True
        End If
    End Sub
    Private Sub cmdAlta_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlta.Click

    End Sub
    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        ' Both fields must hold text; the txtServer value passed along is replaced inside
        ' ConexionNubeCrear by the ini file contents.
        If txtEMail.Text.Length > 0 And txtPassword.Text.Length > 0 Then
            If ConexionNubeCrear(txtServer.Text, txtEMail.Text, txtPassword.Text) Then
                ' Setting DialogResult on a modally shown form closes it and returns OK to the
                ' caller.
                DialogResult = DialogResult.OK
            End If
        End If
    End Sub
    Private Function blnConexionOk(ByVal sInfo As String, ByVal sEMail As String) As Boolean
        blnConexionOk = False
    End Function
    ''' <summary>
    ''' Reads the database path, builds conexion, opens and closes a test connection, and returns
    ''' True only if it reached the Open state; a missing ini file and any exception both lead to
    ''' the error panel.
    ''' </summary>
    Private Function ConexionNubeCrear(ByVal MyPath As String, ByVal sEMail As String, ByVal sPassword As String) As Boolean
        ConexionNubeCrear = False
        Try
            If File.Exists(Application.StartupPath & "\ConexionNube.ini") Then
                ' The whole ini text is used as the Data Source, with nothing trimmed.
                MyPath = File.ReadAllText(Application.StartupPath & "\ConexionNube.ini")
                idCliente = 1
                ' The workgroup file System.mdw is named with the typed address and password as
                ' user and password, and the program name as the database password.
                conexion = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & MyPath & ";Jet OLEDB:Database Password=" & sNombrePrograma & ";Jet OLEDB:System Database=System.mdw;User ID=" & sEMail & ";Password=" & sPassword & ";"
                Using cn As New OleDbConnection(conexion)
                cn.Open()
                If cn.State = ConnectionState.Open Then
                    ConexionNubeCrear = True
                    cn.Close()
                Else
                    ' A connection that is not open is sent to the Catch so it ends in the same
                    ' error panel.
                    Throw New Exception
                End If
                End Using
            Else
                frPanel0.Visible = False
                frError.Visible = True
            End If
        Catch ex As Exception
            frPanel0.Visible = False
            frError.Visible = True
        End Try
    End Function
    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        If e.KeyChar = Convert.ToChar(13) Then cmdLogin_Click(cmdLogin, Nothing)
    End Sub
    Private Sub frmPresentacionNube_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Shown runs after Load, so this focus request comes later than the one made in Load.
        txt_Email.Focus()
    End Sub
    Private Sub txtEMail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEMail.TextChanged
    End Sub
    Private Sub cmdVolverAIntentar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVolverAIntentar.Click
        ' Back from the error panel to the login panel for another try.
        frError.Visible = False
        frPanel0.Visible = True
    End Sub
    Private Sub cmdVolverAAccess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVolverAAccess.Click
        Dim sMensaje As String = "Si hace click en SI se escribira el Srv servidor01.example en un archivo del disco duro, " &
        " la aplicación se cerrara y podrá volver a probar en servidor01.example." &
        "Tenga en cuenta que este proceso no se cambiará hasta que vuelva a instalar una versión de este Servidor." &
        vbCrLf & vbCrLf &
        "Si hace Click en No: Se saldra de esta aplicación y se ejecutara la versión Access."
        Dim result As MsgBoxResult = MsgBox(sMensaje, MsgBoxStyle.YesNo, "¿Esta usted seguro que quiere elegir la Versión Access?")
        ' Only Yes acts: it deletes ConexionNube.ini if it exists and closes the form without
        ' DialogResult.OK; any other answer leaves the form open as it is.
        If result = MsgBoxResult.Yes Then
            If File.Exists(Application.StartupPath & "\ConexionNube.ini") Then
                File.Delete(Application.StartupPath & "\ConexionNube.ini")
            End If
            Me.Close()
        End If
    End Sub
End Class
