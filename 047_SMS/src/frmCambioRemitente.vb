' A single-instance form that shows the sender row stored in the local Remitente table and saves a
' new display name and numeric phone to it. Building the form colours it, scales it to the
' caller's size, places it and translates it when needed. Loading fills the current values, and
' Accept writes the new ones. Both Accept and Exit clear the shared instance before closing.
Imports Utilidades
Imports System.Data.OleDb
Imports AppGlobals

Public Class frmCambioRemitente

    Dim tamanyo_formulario, tamanyo_letraO As Double
    Dim ConexionBD As New Utilidades.ConexionBD(Connection)


#Region "Single instance"
    Private Shared frmInstance As frmCambioRemitente

    Public Shared ReadOnly Property Instance(ByVal posicion As Drawing.Point, ByVal tamaño As Drawing.Size) As frmCambioRemitente
        Get
            ' A new form is built only when none exists or the old one was disposed; otherwise the
            ' open one is activated and the position and size passed in are ignored.
            If frmInstance Is Nothing OrElse frmInstance.IsDisposed Then
                frmInstance = New frmCambioRemitente(posicion, tamaño)
            Else
                frmInstance.Activate()
            End If
            Return frmInstance
        End Get
    End Property

#End Region

    Public Sub New(ByVal posicion As Drawing.Point, ByVal tamaño As Drawing.Size)
        lanzarPrincipal(posicion, tamaño)
    End Sub

    Public Sub lanzarPrincipal(ByVal posicion As Drawing.Point, ByVal tamaño As Drawing.Size)
        InitializeComponent()

        Colorizer = New Utilidades.Colorear(Connection, MailHost, MailUser, (System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString))
        Colorizer.ColorearFormulario(Me)

        ' Scales the controls from the designer size to the requested size, and only then moves
        ' the form to the requested point.
        Resizer.CambiarTamaño(Me, Width, Height, tamaño.Width, tamaño.Height, iResolucion)
        Me.Top = posicion.Y
        Me.Left = posicion.X

        Info_Idioma()

        SecondaryColor = Colorizer.Obtenercolorletra
        PrimaryColor = cmd_Salir.FlatAppearance.BorderColor

    End Sub

    Private Sub Info_Idioma()
        ' Translation runs only when this global differs from "español".
        If MailSender <> "español" Then
            Language = New Idiomas
            Language.TraducirFormulario(Connection, Me)
        End If
    End Sub

    ''' <summary>
    ''' One late-bound handler serves all three text boxes, so any control wired here needs a
    ''' BackColor property.
    ''' </summary>
    Private Sub txtNuevoRemitente_GotFocus(sender As Object, e As EventArgs) Handles txtNuevoRemitente.GotFocus, txtTelefono.GotFocus, txtRemitente.GotFocus
        sender.BackColor = Colorizer.ObtenerColor_Foco
    End Sub

    Private Sub txtTelefono_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTelefono.KeyPress
        Dim ComprobacionesLocal As New Comprobaciones()

        ' Each typed character is replaced by whatever the filter returns, which keeps the phone
        ' box numeric.
        e.KeyChar = ComprobacionesLocal.textoSoloNumeros(e.KeyChar)
    End Sub

    Private Sub txtNuevoRemitente_LostFocus(sender As Object, e As EventArgs) Handles txtNuevoRemitente.LostFocus, txtTelefono.LostFocus, txtRemitente.LostFocus
        sender.BackColor = Colorizer.ObtenercolorTextBox
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        ' Clearing the shared reference makes the next Instance call build a fresh form.
        frmInstance = Nothing
        Me.Close()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim Sql As String = ""

        ' Quotes are doubled for the SQL literal, and with no WHERE clause every Remitente row is
        ' updated. Lon stores the phone's length, so "600123456" gives '9'.
        Sql = "Update Remitente Set Display='" & txtNuevoRemitente.Text.Replace("'", "''") & "'"
        Sql += ",Lon='" & CStr(txtTelefono.Text.Length) & "'"
        Sql += ",Address='" & txtTelefono.Text.Replace("'", "''") & "'"
        ConexionBD.Update_BD_Local("Remitente", Sql, "", True, "", True, "", "", "", iResolucion)
        frmInstance = Nothing
        Me.Close()
    End Sub

    Private Sub Remitente()
        ' Only the first row is read, and null columns show as empty text.
        Dim dr As DataTableReader = ConexionBD.ConsultaBD_DataTableReader("SELECT * FROM Remitente")
        If dr.Read Then
            Me.txtRemitente.Text = IIf(IsDBNull(dr.Item("Nombre")), "", dr.Item("Nombre"))
            Me.txtTelefono.Text = IIf(IsDBNull(dr.Item("Address")), "", dr.Item("Address"))
        End If
    End Sub

    Private Sub frmCambioRemitente_Load(sender As Object, e As EventArgs) Handles Me.Load
        Remitente()
    End Sub
End Class
