' Event handlers for the new-room form: hover colors for the action buttons, color and image
' pickers, a room-type switch, and an on-screen keyboard. Images must pass a byte-size check
' before they are loaded. The picked path and color code are written to the clicked control's Tag.
' GotFocus records the last focused text box in ultimaCajaFoco, and every on-screen key routes its
' click through one handler to EscribirTeclado.
Imports UtilidadesNet
Imports System.IO
Partial Public Class frmNuevoSalon
    Inherits System.Windows.Forms.Form
    Dim cd2965f9587991264464a2c52eaa7cb7d As ColorearNet
    ''' <summary>
    ''' Set only by TextBox_GotFocus and never cleared on LostFocus, so it still names the last text
    ''' box after focus moves to a keyboard button.
    ''' </summary>
    Dim ultimaCajaFoco As TextBox

#Region "Mouse Cualquier Componente"

#Region "Botones "

    Private Sub bt_cancelar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt_cancelar.MouseEnter
        bt_cancelar.FlatAppearance.MouseOverBackColor = color_resalto
    End Sub

    Private Sub bt_aceptar_MouseEnter(sender As Object, e As EventArgs) Handles bt_aceptar.MouseEnter
        bt_aceptar.FlatAppearance.MouseOverBackColor = color_resalto
    End Sub

    Private Sub bt_eliminar_MouseEnter(sender As Object, e As EventArgs) Handles bt_eliminar.MouseEnter
        bt_eliminar.FlatAppearance.MouseOverBackColor = color_resalto
    End Sub

    Private Sub bt_modificar_MouseEnter(sender As Object, e As EventArgs) Handles bt_modificar.MouseEnter
        bt_modificar.FlatAppearance.MouseOverBackColor = color_resalto
    End Sub

    Private Sub bt_modificar_MouseLeave(sender As Object, e As EventArgs) Handles bt_modificar.MouseLeave
        bt_modificar.FlatAppearance.MouseOverBackColor = color_resalto
    End Sub

    Private Sub bt_nuevo_MouseEnter(sender As Object, e As EventArgs) Handles bt_nuevo.MouseEnter
        bt_nuevo.FlatAppearance.MouseOverBackColor = color_resalto
        txt_nombre.Focus()
        ' Focus() raises GotFocus first, and that applies the focus color. This line runs after
        ' it, so the name box ends up in the highlight color.
        txt_nombre.BackColor = color_resalto
    End Sub

#End Region



#End Region

#Region "Botones "
    Dim colorElegido As String
    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click
        Dim dialogD As New ColorDialog

        ' On Cancel, nothing changes, and colorElegido keeps its previous value.
        If dialogD.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' ToArgb gives an Integer that is implicitly turned into text, for example opaque red
            ' becomes "-65536". Such text is never empty, so the length test always passes.
            Dim str As String = dialogD.Color.ToArgb
            If (str.Length > 0) Then
                sender.Tag = str
                sender.BackColor = dialogD.Color
            End If

            ' This reads btnColor's Tag, not sender's. It matches the color just picked only
            ' because this handler is wired to btnColor alone.
            colorElegido = btnColor.Tag

        End If
    End Sub


    Private Sub pic_foto_mesa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_foto_mesa.Click
        Dim openFileDialog As New OpenFileDialog
        openFileDialog.Title = "Selecciones una imagen de producto"
        openFileDialog.InitialDirectory = Application.StartupPath
        openFileDialog.Filter = "png files (*.png)|*.png|jpg files (*.jpg)|*.jpg"
        ' FilterIndex is 1-based, so the dialog opens showing the png filter.
        openFileDialog.FilterIndex = 1
        openFileDialog.RestoreDirectory = True
        If openFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim str As String = openFileDialog.FileName
            If str.Length > 0 Then
                ' Files over the limit are not loaded. The picture box keeps its previous image
                ' and Tag, and only a message is shown.
                If TamanoImagenValido(str) Then
                    ' The picture box's Tag keeps the full path of the chosen file, next to the
                    ' loaded image.
                    sender.Tag = str
                    sender.Image = Image.FromFile(str)
                Else
                    Dim res = MsgBox("El tamaño de la imagen supera los 75 kb, reduciendo su tamaño" + vbCrLf + "o tomando el recorte de esta este mensaje  desaparecera", MsgBoxStyle.Information, "Advertencia")
                End If
            End If
        End If
    End Sub
    Private Function TamanoImagenValido(ByVal ruta As String) As Boolean
        'VERIFICA QUE LE TAMAÑO DE LA IMAGEN SEA MENOR A 75kb 
        Dim tamanoString As Long = FileLen(ruta)
        If tamanoString > 75000 Then 'The file's length.
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Same flow as pic_foto_mesa_Click, with only a different dialog title. It expects the sender
    ''' to expose Tag and Image.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Dim openFileDialog As New OpenFileDialog
        openFileDialog.Title = "Selecciones una imagen de la mesa"
        openFileDialog.InitialDirectory = Application.StartupPath
        openFileDialog.Filter = "png files (*.png)|*.png|jpg files (*.jpg)|*.jpg"
        openFileDialog.FilterIndex = 1
        openFileDialog.RestoreDirectory = True
        If openFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim str As String = openFileDialog.FileName
            If str.Length > 0 Then
                If TamanoImagenValido(str) Then
                    sender.Tag = str
                    sender.Image = Image.FromFile(str)
                Else
                    Dim res = MsgBox("El tamaño de la imagen supera los 75 kb, reduciendo su tamaño" + vbCrLf + "o tomando el recorte de esta este mensaje  desaparecera", MsgBoxStyle.Information, "Advertencia")
                End If
            End If
        End If
    End Sub
    Private Sub pic_foto_mesa_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Private Sub txt_nombre_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub selNroMesas_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub txt_buscar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadioBarra_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBarra.CheckedChanged

        ' This runs on both check and uncheck. Checking forces the table count to 0 and locks the
        ' count and the table photo. Unchecking unlocks them but leaves the count at 0.
        If RadioBarra.Checked Then
            selNroMesas.Value = 0
            selNroMesas.Enabled = False
            pic_foto_mesa.Enabled = False
        Else
            selNroMesas.Enabled = True
            pic_foto_mesa.Enabled = True

        End If

    End Sub
#End Region
#Region "Teclado tactil"

    ''' <summary>
    ''' One handler serves every on-screen key. The clicked button itself is passed on, so there are
    ''' no per-key handlers.
    ''' </summary>
    Private Sub btn_teclado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_8.Click, Button24.Click, bt_9.Click, Button25.Click, bt_6.Click, Button26.Click, bt_5.Click, Button27.Click, bt_4.Click, Button28.Click, bt_1.Click, bt_2.Click, bt_3.Click, bt_7.Click, Button32.Click, bt_0.Click, Button33.Click, bt_ce.Click, Button11.Click, Button13.Click, Button10.Click, Button14.Click, Button9.Click, Button15.Click, Button16.Click, Button17.Click, Button5.Click, Button2.Click, Button21.Click, Button22.Click, Button34.Click, Button35.Click, Button36.Click, Button23.Click, Button29.Click, Button30.Click, Button31.Click, Button12.Click, Button8.Click, Button7.Click, Button6.Click, Button18.Click, Button19.Click, Button20.Click
        EscribirTeclado(sender)
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_nombre.GotFocus, txtNombreRecargo.GotFocus
        ultimaCajaFoco = CType(sender, TextBox)
        ' BackColor is set through late binding on sender. This works because the handler is wired
        ' only to text boxes.
        sender.BackColor = ColorNet.ObtenerColor_Foco

    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_nombre.LostFocus, txtNombreRecargo.LostFocus
        sender.BackColor = ColorNet.ObtenercolorTextBox
    End Sub
#End Region

End Class
