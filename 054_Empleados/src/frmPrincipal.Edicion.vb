' Manages editing of employee records on frmPrincipal. It works out the next free employee code,
' deletes the selected employee after a licence check, switches the form into modify mode, and
' saves the record with an INSERT or UPDATE built from the form's controls. Choices made during an
' edit live in control Tags: bt_color_empleado.Tag holds an ARGB colour number and pic_foto.Tag
' the chosen image path, and accept writes each only when it is non-empty. The form fields accion,
' idempleado and modonuevoonosearching_paciente link the handlers. The modify button sets accion
' and the mode, the keypress filters read the mode, and accept reads accion and idempleado to
' choose the statement and the target row.
Imports Avisos

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the code for a new employee from one row of the counter query, or 1 when the query
    ''' gives no row, a null or non-positive n_ultimoCodigo, or a null n_codigoEmpleado.
    ''' </summary>
    Public Function ObtenerCodigoEmpleados() As Long
        Dim codigo As Long = 1

        Dim dr As DataTableReader = cnNet.ConsultaBD_DataTableReader(M_Nornetia.comando_contador_Empleados)

        'Si no hay empleados entonces 'codigo' es 1 entonces tendremos que añadir 1
        If dr.Read Then
            ' A null counter is read as 0, so code falls back to 1. Only a positive counter makes
            ' the result depend on n_codigoEmpleado.
            Dim dosica As Long = IIf(IsDBNull(dr.Item(M_Nornetia.n_ultimoCodigo)), 0, dr.Item(M_Nornetia.n_ultimoCodigo))
            If dosica > 0 Then
                ' Example: n_ultimoCodigo = 3 and n_codigoEmpleado = 7 give 8.
                codigo = IIf(IsDBNull(dr.Item(M_Nornetia.n_codigoEmpleado)), 1, dr.Item(M_Nornetia.n_codigoEmpleado) + 1)
            End If
        End If

        ' The reader is closed before returning so each call releases it. The save path calls this
        ' once per insert.
        dr.Close()

        Return codigo
    End Function

    ''' <summary>
    ''' Only txt_nombre is required. An empty name returns False, and the accept handler then exits
    ''' without saving or showing a message.
    ''' </summary>
    Private Function ComprobarDatosObligatorios() As Boolean
        Dim res As Boolean = False

        If txt_nombre.Text.Length > 0 Then
            res = True
        Else

        End If

        Return res

    End Function




    Private Sub Bt_lic_Eliminar_Paciente_Click(sender As Object, e As EventArgs) Handles cmdeliminar.Click

        ' An expired licence type opens frmModCaducado as a modal dialog instead of deleting. Any
        ' other value goes straight to EliminarEmpleado.
        Dim valido As String = utilidades.ObtenerTipoLic()

        If valido = V.Dato_caducada Then

            Dim f As New frmModCaducado(cn, Disco, InstallDir, marcasRedimensionar, idiomaTraduccion)
            f.ShowDialog()
        Else
            EliminarEmpleado()
        End If

    End Sub

    ''' <summary>La baja del empleado elegido, tras la comprobación de la licencia.</summary>
    Public Sub EliminarEmpleado()

            Dim mensa As String = ""
            Dim cod As String = ""

            ' An idempleado of 1 is handled as "nothing selected" and only shows the message
            ' below.
            If idempleado <> 1 Then

                vallanarcellchanged = CStr(True)


                ' Builds a single field/value assignment with the value 1 from the M_Nornetia
                ' parameter markers. It is passed to Update_BD_Local as its second argument, with
                ' the row filter formed by concatenating id_empleado and idempleado.
                mensa = mensa + M_Nornetia.parametro_campo + CStr(1) + M_Nornetia.parametro_valor


                ' The MsgBoxResult is stored as text. OK is 1, so the comparison below holds only
                ' when the user pressed OK, and Cancel skips the update.
                Dim mensaje As String = MsgBox(cr + "Desea eliminar al Empleado:  " + nombreempleado + "?", vbOKCancel)

                If mensaje = 1 Then

                    'Eliminar trabajadores

                    Dim eliminar1 As Integer = cnNet.Update_BD_Local(M_Nornetia.tabla_empleado, mensa, "", False, M_Nornetia.id_empleado + idempleado, False, "", "", "", -1)

                End If


                ' Runs whether the user confirmed or cancelled, returning the form to its starting
                ' layout.
                PantallaInicial()
            Else
                MsgBox("No se ha seleccionado ningún Empleado", MsgBoxStyle.OkOnly)
            End If

    End Sub



    'Modificar

    Private Sub Bt_lic_Modificar_Cliente_Click(sender As Object, e As EventArgs) Handles cmdmodificar.Click

        ' Enables the data fields, then swaps the new/delete/modify buttons for accept and cancel.
        habilitardatos()

        bt_aceptar.Visible = True
        bt_cancelar.Visible = True
        cmdnuevo.Visible = False
        cmdeliminar.Visible = False
        cmdmodificar.Visible = False

        ' Accept takes the place of bt_salir and cancel the place of cmdeliminar, so the pair
        ' occupies the slots of buttons already on screen.
        bt_aceptar.Top = bt_salir.Top
        bt_cancelar.Top = cmdeliminar.Top

        bt_cancelar.Left = cmdeliminar.Left
        bt_aceptar.Left = bt_salir.Left

        ' Setting is_nuevo here also turns on the digit-only filter in the movil, ss and mail
        ' keypress handlers.
        modonuevoonosearching_paciente = M_Nornetia.is_nuevo
        ' Not the new-entry text of cmdnuevo, so accept updates the selected employee.
        accion = "modificar"


        colorcajatexto()
        txt_nombre.Focus()

        chek_repartidor.ForeColor = Color.Black

    End Sub



    Private Sub Bt_lic_Cancelar_dato_cliente_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Guarda la ficha: tras cmdnuevo se inserta un empleado con el código siguiente; tras modificar se
    ''' actualiza el seleccionado. El color y la foto sólo se escriben si se han elegido en esta edición; la foto
    ''' se copia a f_empleados y se guarda su nombre.
    ''' </summary>
    Private Sub Bt_lic_Aceptar_dato_cliente_Click(sender As Object, e As EventArgs) Handles bt_aceptar.Click
        ' Nothing is written, and the form stays in edit mode, when the name is empty.
        If Not ComprobarDatosObligatorios() Then Exit Sub
        ' campos and valores are parallel lists. OleDb binds "?" placeholders by position, so the
        ' Nth value must stay at the same index as the Nth column name.
        Dim campos As New List(Of String) From {"nombre_empleado", "apellido_empleado", "nif", "direccion", "poblacion", "provincia", "cod_postal", "telefono", "movil", "mail", "ss", "observaciones", "banco", "cuenta", "repartidor", "control_horario", "acceso_total"}
        ' Check boxes are stored as 1 or 0.
        Dim valores As New List(Of Object) From {txt_nombre.Text, txt_apellido.Text, txt_nif.Text, txt_direccion.Text, txt_poblacion.Text, txt_provincia.Text, txt_cp.Text, txt_telefono.Text, txt_movil.Text, txt_mail.Text, txt_ss.Text, txt_observaciones.Text, txt_banco.Text, txt_cuenta.Text,
            If(chek_repartidor.Checked, 1, 0), If(chkControlHorario.Checked, 1, 0), If(chkNivelAcceso.Checked, 1, 0)}
        ' The Tag is empty until a colour is picked in this edit. Otherwise it holds the ARGB
        ' integer as text, which CInt turns back into a number.
        If CStr(bt_color_empleado.Tag) <> "" Then campos.Add("color_boton_fondo") : valores.Add(CInt(bt_color_empleado.Tag))
        ' The full source path is kept in the Tag. The image is copied into f_empleados under its
        ' own file name, overwriting any file of that name, and only the file name goes to
        ' archivo_foto.
        If CStr(pic_foto.Tag) <> "" Then
            Dim carpeta = IO.Path.Combine(Application.StartupPath, "f_empleados")
            ' CreateDirectory does nothing when the folder already exists, so this is needed only
            ' for the first copy.
            IO.Directory.CreateDirectory(carpeta)
            IO.File.Copy(CStr(pic_foto.Tag), IO.Path.Combine(carpeta, IO.Path.GetFileName(CStr(pic_foto.Tag))), True)
            campos.Add("archivo_foto") : valores.Add(IO.Path.GetFileName(CStr(pic_foto.Tag)))
        End If
        Dim orden As New OleDb.OleDbCommand("", cn)
        ' Insert is chosen only when accion equals the localized new-entry text; any other value,
        ' including "modificar", takes the UPDATE branch.
        If accion = rm.GetString("TXT0112") Then
            ' The code is computed just before the insert. Example: with all options set, the
            ' column list is 17 fields + colour + photo + cod_empleado + datadeleted = 21
            ' placeholders.
            campos.Add("cod_empleado") : valores.Add(ObtenerCodigoEmpleados())
            campos.Add("datadeleted") : valores.Add(0)
            orden.CommandText = "INSERT INTO empleados (" & String.Join(", ", campos) & ") VALUES (" & String.Join(", ", campos.Select(Function(c) "?")) & ")"
        Else
            ' Example: 17 fields plus a chosen colour give 18 "col = ?" pairs, and the WHERE adds
            ' the 19th placeholder.
            orden.CommandText = "UPDATE empleados SET " & String.Join(", ", campos.Select(Function(c) c & " = ?")) & " WHERE cod_empleado = ?"
            ' Appended last so it binds to the trailing WHERE placeholder.
            valores.Add(idempleado)
        End If
        For Each valor In valores
            ' The "?" name is ignored by OleDb; only the order of addition matters.
            orden.Parameters.AddWithValue("?", valor)
        Next
        orden.ExecuteNonQuery()
        ' Resets the form after a successful save; an exception from the copy or the command skips
        ' it.
        PantallaInicial()
    End Sub


    Private Sub Bt_licencia_salir_dato_cliente_MouseEnter(sender As Object, e As MouseEventArgs)


        ' Flat buttons show MouseOverBackColor on hover, so this sets the hover colour to
        ' color_resalto.
        bt_salir.FlatAppearance.MouseOverBackColor = color_resalto

    End Sub

    Private Sub bt_cancel_dato_cliente_MouseEnter(sender As Object, e As MouseEventArgs)

        bt_cancelar.FlatAppearance.MouseOverBackColor = color_resalto
    End Sub

    Private Sub bt_lic_acpt_dato_cliente_MouseEnter(sender As Object, e As MouseEventArgs)


        bt_aceptar.FlatAppearance.MouseOverBackColor = color_resalto
    End Sub

    Private Sub Bt_eliminar_pac_MouseEnter(sender As Object, e As MouseEventArgs)

        cmdeliminar.FlatAppearance.MouseOverBackColor = color_resalto
    End Sub

    Private Sub Bt_modificar_pac_MouseEnter(sender As Object, e As MouseEventArgs)
        cmdmodificar.FlatAppearance.MouseOverBackColor = color_resalto
    End Sub

    Private Sub Bt_licencia_cancelar_dato_cliente_MouseEnter(sender As Object, e As MouseEventArgs)
        cmdmodificar.FlatAppearance.MouseOverBackColor = color_resalto

    End Sub

    Private Sub Bt_pac_lic_MouseEnter(sender As Object, e As MouseEventArgs)
        ' Besides the hover colour, moves focus to txt_nombre and highlights it.
        cmdnuevo.FlatAppearance.MouseOverBackColor = color_resalto
        txt_nombre.Focus()
        txt_nombre.BackColor = color_resalto


    End Sub

    Private Sub Txt_lic_Nombre_KeyPress(sender As Object, e As KeyPressEventArgs)

        ' Enter (13) or Tab (9) moves focus to the next box. colorcajatexto runs before the
        ' BackColor assignment so color_foco is set last on the newly focused box.
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_apellido.Focus()
            colorcajatexto()
            txt_apellido.BackColor = color_foco
        End If

    End Sub

    Private Sub Txt_lic_Nombre_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_lic_Nif_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_nif.Focus()

            colorcajatexto()
            txt_nif.BackColor = color_foco

        End If

    End Sub

    Private Sub Lbl_Lic_Nif_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub txt_codigo_Cliente_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_Lic_Direccion_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_direccion.Focus()
            colorcajatexto()
            txt_direccion.BackColor = color_foco
        End If

    End Sub

    Private Sub Txt_Lic_Poblacion_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_poblacion.Focus()
            colorcajatexto()
            txt_poblacion.BackColor = color_foco
        End If

    End Sub

    Private Sub Txt_lic_poblacion_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_Lic_Direccion_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_Lic_Provincia_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_provincia.Focus()
            colorcajatexto()
            txt_provincia.BackColor = color_foco
        End If

    End Sub

    Private Sub Txt_lic_cp_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_telefono.Focus()
            colorcajatexto()
            txt_telefono.BackColor = color_foco
        End If

    End Sub

    Private Sub Txt_Lic_Provincia_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_Lic_cp_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_lic_telefono_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_cp.Focus()
            colorcajatexto()
            txt_cp.BackColor = color_foco
        End If

    End Sub

    Private Sub Txt_lic_movil_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_movil.Focus()
            colorcajatexto()
            txt_movil.BackColor = color_foco
        End If

        ' Only in the send_limpio or is_nuevo modes, digits and control keys such as backspace
        ' pass, and any other key is suppressed by setting Handled.
        If modonuevoonosearching_paciente = M_Nornetia.send_limpio Or modonuevoonosearching_paciente = M_Nornetia.is_nuevo Then

            If Char.IsDigit(e.KeyChar) Then
                e.Handled = False


            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False


            Else
                e.Handled = True

            End If
        End If

    End Sub

    Private Sub Txt_lic_telefono_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_lic_movil_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_lic_ss_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_ss.Focus()
            colorcajatexto()
            txt_ss.BackColor = color_foco
        End If

        ' Same digit-only rule as the movil box, applied to txt_ss.
        If modonuevoonosearching_paciente = M_Nornetia.send_limpio Or modonuevoonosearching_paciente = M_Nornetia.is_nuevo Then

            If Char.IsDigit(e.KeyChar) Then
                e.Handled = False


            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False


            Else
                e.Handled = True

            End If
        End If

    End Sub

    Private Sub Txt_lic_ss_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_lic_mail_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_mail.Focus()
            colorcajatexto()
            txt_mail.BackColor = color_foco
        End If

        ' Same digit-only rule, applied while typing in the mail box.
        If modonuevoonosearching_paciente = M_Nornetia.send_limpio Or modonuevoonosearching_paciente = M_Nornetia.is_nuevo Then

            If Char.IsDigit(e.KeyChar) Then
                e.Handled = False


            ElseIf Char.IsControl(e.KeyChar) Then
                e.Handled = False


            Else
                e.Handled = True

            End If
        End If


    End Sub

    Private Sub Txt_lic_mail_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_lic_banco_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_banco.Focus()
            colorcajatexto()
            txt_banco.BackColor = color_foco
        End If

    End Sub

    Private Sub Txt_lic_cuenta_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_cuenta.Focus()
            colorcajatexto()
            txt_cuenta.BackColor = color_foco
        End If

    End Sub

    Private Sub Txt_lic_cuenta_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_lic_banco_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_lic_observaciones_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            txt_observaciones.Focus()
            colorcajatexto()
            txt_observaciones.BackColor = color_foco
        End If

    End Sub

    Private Sub Txt_lic_observaciones_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Txt_lic_observaciones_Leave(sender As Object, e As KeyPressEventArgs)

        ' Enter or Tab moves focus to accept and paints it with color_resalto.
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 9 Then
            bt_aceptar.Focus()
            bt_aceptar.BackColor = color_resalto
            colorcajatexto()

        End If


    End Sub

    ''' <summary>
    ''' Stores the chosen colour in the button's Tag and shows it as the button background.
    ''' Cancelling the dialog leaves the Tag and border unchanged.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles bt_color_empleado.Click

        Dim dd As New ColorDialog
        Dim resultado As DialogResult = dd.ShowDialog()

        If resultado = Windows.Forms.DialogResult.OK Then
            ' ToArgb packs alpha and RGB into one signed integer; for example, opaque red becomes
            ' "-65536".
            Dim c As String = dd.Color.ToArgb.ToString

            If c.Length > 0 Then

                sender.Tag = c
                sender.BackColor = dd.Color


            End If


            ' The button's Tag holds the chosen colour as an ARGB number; accept saves it.
            parametrocajalistatag = CStr(bt_color_empleado.Tag)

            ' After a pick the border takes color_marcoboton with zero width, so no frame is
            ' drawn.
            bt_color_empleado.FlatAppearance.BorderColor = color_marcoboton
            bt_color_empleado.FlatAppearance.BorderSize = 0

        End If

    End Sub

    ''' <summary>
    ''' Clicking the picture opens a JPG picker. A file under the size limit becomes the Tag and the
    ''' displayed image, and a larger one only shows a message and keeps the previous choice.
    ''' </summary>
    Private Sub Bt_examinar_Click(sender As Object, e As EventArgs) Handles pic_foto.Click
        Dim ah As New OpenFileDialog
        ah.Title = "Imagen del Empleado: " + cr + txt_nombre.Text
        ' Starts in the Imagenes folder under the program directory; RestoreDirectory puts the
        ' process's current folder back after the dialog closes.
        ah.InitialDirectory = (Application.StartupPath & "\Imagenes")
        ah.Filter = "Solo imagenes JPG (*.jpg)| *.jpg"
        ah.FilterIndex = 1
        ah.RestoreDirectory = True


        If ah.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Dim c As String = ah.FileName


            If c.Length > 0 Then
                If Comprobar_Tamaño(c) Then
                    sender.Tag = c
                    sender.ImageLocation = c
                Else
                    Dim respues As MsgBoxResult = MsgBox("El Logo tiene un tamaño mayor a los 75 kb, el máximo permitido", vbInformation, Msg_solo_ok)
                End If

            End If

        End If


    End Sub


    ''' <summary>
    ''' FileLen gives the size in bytes. Example: 75000 bytes passes and 75001 fails; the limit is
    ''' in decimal bytes, not 76800.
    ''' </summary>
    Private Function Comprobar_Tamaño(ByVal Archivo As String) As Boolean
        Dim Tamaño As Long = FileLen(Archivo)
        If Tamaño > 75000 Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Clicking a box clears the highlight through colorcajatexto, then marks the clicked box with
    ''' color_foco. The handlers below follow the same pattern.
    ''' </summary>
    Private Sub txt_apellido_Click(sender As Object, e As EventArgs) Handles txt_apellido.Click
        colorcajatexto()
        txt_apellido.BackColor = color_foco
    End Sub

    Private Sub txt_nif_Click(sender As Object, e As EventArgs) Handles txt_nif.Click
        colorcajatexto()
        txt_nif.BackColor = color_foco
    End Sub

    Private Sub txt_direccion_Click(sender As Object, e As EventArgs) Handles txt_direccion.Click
        colorcajatexto()
        txt_direccion.BackColor = color_foco
    End Sub

    Private Sub txt_poblacion_Click(sender As Object, e As EventArgs) Handles txt_poblacion.Click
        colorcajatexto()
        txt_poblacion.BackColor = color_foco
    End Sub

    Private Sub txt_provincia_Click(sender As Object, e As EventArgs) Handles txt_provincia.Click
        colorcajatexto()
        txt_provincia.BackColor = color_foco
    End Sub

    Private Sub Txt_cp_Click(sender As Object, e As EventArgs) Handles txt_cp.Click
        colorcajatexto()
        txt_cp.BackColor = color_foco
    End Sub

    Private Sub txt_telefono_Click(sender As Object, e As EventArgs) Handles txt_telefono.Click
        colorcajatexto()
        txt_telefono.BackColor = color_foco
    End Sub

    Private Sub txt_movil_Click(sender As Object, e As EventArgs) Handles txt_movil.Click
        colorcajatexto()
        txt_movil.BackColor = color_foco
    End Sub

    Private Sub txt_ss_Click(sender As Object, e As EventArgs) Handles txt_ss.Click
        colorcajatexto()
        txt_ss.BackColor = color_foco
    End Sub



End Class
