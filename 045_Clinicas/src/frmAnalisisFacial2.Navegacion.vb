' Steps through the rows of the history table held in zTablaHistoria and shows each row's stored
' codes as checked radio buttons and checkboxes. CargarRadios draws the row at zRegistroActual,
' and the next and previous handlers move that index before calling it. Stepping past the last row
' clears every control, hides navigation, sets zActualizarTabla and calls ModoModificacion
' instead. zEsPrimeraVez is held True while the code itself changes the controls, and
' ModoModificacion does nothing while it is True.
Imports Clinicas.Utilidades

Partial Public Class frmAnalisisFacial2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while controls are being set by code; ModoModificacion acts only when this is
    ''' False.
    ''' </summary>
    Private zEsPrimeraVez As Boolean
    ''' <summary>
    ''' Must be filled before any navigation, and it must hold a row at zRegistroActual whenever
    ''' CargarRadios runs.
    ''' </summary>
    Private zTablaHistoria As DataTable
    ''' <summary>
    ''' Zero-based row index; it can equal Rows.Count after the user steps past the last row.
    ''' </summary>
    Private zRegistroActual As Integer
    ''' <summary>
    ''' Set False when an existing row is shown and True once the index moves past the last row.
    ''' </summary>
    Private zActualizarTabla As Boolean

    Friend WithEvents Label35 As Label
    Friend WithEvents chNariz As CheckBox
    Friend WithEvents chCejas As CheckBox
    Friend WithEvents chAtras As CheckBox
    Friend WithEvents lblContadorHistorias As Label
    Friend WithEvents btSgtef As Button
    Friend WithEvents btAntef As Button
    Friend WithEvents lblNumeroUsuario As Label
    Friend WithEvents bt2Derechaaa As Button
    Friend WithEvents ImagenEditar As Button
    Friend WithEvents rbAbiertos As RadioButton
    Friend WithEvents rbcerrados As RadioButton
    Friend WithEvents Ojoderecho As RadioButton
    Friend WithEvents Ojoizq As RadioButton
    Friend WithEvents Rimarleft As RadioButton
    Friend WithEvents ojorapido As RadioButton
    Friend WithEvents ojolento As RadioButton
    Friend WithEvents chNormal333 As CheckBox
    Friend WithEvents ch95 As CheckBox
    Friend WithEvents chPequeño As CheckBox
    Friend WithEvents chBolsas As CheckBox
    Friend WithEvents chDeformidad As CheckBox
    Friend WithEvents chPiel As CheckBox
    Friend WithEvents chProbucido As CheckBox
    Friend WithEvents chFlexibles As CheckBox
    Friend WithEvents rbOvoide As RadioButton
    Friend WithEvents rbTromboide As RadioButton
    Friend WithEvents rbCuadrado As RadioButton
    Friend WithEvents rbTPuntiagudo As RadioButton
    Friend WithEvents rbLosange As RadioButton
    Friend WithEvents rbRenc As RadioButton
    Friend WithEvents rbCuneoco As RadioButton
    Friend WithEvents rbTrian As RadioButton
    Friend WithEvents chOvoide As CheckBox
    Friend WithEvents chRedondo As CheckBox
    Friend WithEvents chBoca As CheckBox
    Friend WithEvents chPlana As CheckBox
    Friend WithEvents chGrande As CheckBox
    Friend WithEvents chMediano As CheckBox
    Friend WithEvents chsuperior As CheckBox
    Friend WithEvents chBase As CheckBox
    Friend WithEvents chLadoRaro As CheckBox
    Friend WithEvents chLabios As CheckBox
    Friend WithEvents chAnchos As CheckBox
    Friend WithEvents rbMediano As RadioButton
    Friend WithEvents rbPequeño As RadioButton
    Friend WithEvents rbGrande As RadioButton
    Friend WithEvents rbMediano4 As RadioButton
    Friend WithEvents rbVejez4 As RadioButton
    Friend WithEvents rbJuventud4 As RadioButton
    Friend WithEvents btGuardararMi As Button

    ''' <summary>
    ''' Clears every control first, so a group whose code matches no branch stays fully unchecked.
    ''' For example, FRostro1 = 3 checks rbLosange, while a value of 8 leaves all eight face radios
    ''' unchecked.
    ''' </summary>
    Private Sub CargarRadios()
        zEsPrimeraVez = True
        zActualizarTabla = False
        LimpiarRadios()
        Dim Fila As DataRow = zTablaHistoria.Rows(zRegistroActual)
        ' Each coded group compares the column against exact values, so only 0, 1 and 2 select an
        ' option here.
        If Fila.Item("Jjuventud4") = 0 Then
            rbJuventud4.Checked = True
        ElseIf Fila.Item("Jjuventud4") = 1 Then
            rbVejez4.Checked = True
        ElseIf Fila.Item("Jjuventud4") = 2 Then
            rbMediano4.Checked = True
        End If

        ' Unlike the other groups, any value other than 0 checks ojorapido.
        If Fila.Item("Jojos4") = 0 Then
            ojolento.Checked = True
        Else
            ojorapido.Checked = True
        End If

        If Fila.Item("JojosLeftv4") = 0 Then
            Rimarleft.Checked = True
        ElseIf Fila.Item("JojosLeftv4") = 1 Then
            Ojoizq.Checked = True
        ElseIf Fila.Item("JojosLeftv4") = 2 Then
            Ojoderecho.Checked = True
        End If

        If Fila.Item("JojosAbreCierra4") = 0 Then
            rbcerrados.Checked = True
        ElseIf Fila.Item("JojosAbreCierra4") = 1 Then
            rbAbiertos.Checked = True
        End If
        ' These columns are assigned straight to Checked, so each stored value is converted to
        ' Boolean.
        chNariz.Checked = Fila.Item("Jnnariz5")
        chAtras.Checked = Fila.Item("Jnnariz552")
        chCejas.Checked = Fila.Item("Jnnariz554")

        If Fila.Item("JMucos21") = 0 Then
            rbGrande.Checked = True
        ElseIf Fila.Item("JMucos21") = 1 Then
            rbPequeño.Checked = True
        ElseIf Fila.Item("JMucos21") = 2 Then
            rbMediano.Checked = True
        End If

        chOvoide.Checked = Fila.Item("Jnnariz55554")
        chBoca.Checked = Fila.Item("Jnnariz555")
        chRedondo.Checked = Fila.Item("Jnnariz555543")
        chLadoRaro.Checked = Fila.Item("Jnnariz54")
        chAnchos.Checked = Fila.Item("Jnnariz52")
        chLabios.Checked = Fila.Item("Jnnariz53")
        chBase.Checked = Fila.Item("Jnnariz55")
        chsuperior.Checked = Fila.Item("Jnnariz5542")
        chMediano.Checked = Fila.Item("Jnnariz5541")
        chGrande.Checked = Fila.Item("Jnnariz551")
        chPlana.Checked = Fila.Item("Jnnariz553")
        chFlexibles.Checked = Fila.Item("Ojosbolsas4")
        chBolsas.Checked = Fila.Item("Ojostriste4")
        chProbucido.Checked = Fila.Item("Ojosbolsas42")
        chPequeño.Checked = Fila.Item("JojosArriba2")
        chPiel.Checked = Fila.Item("OjosPiel4")
        ch95.Checked = Fila.Item("OjosAbajo4")
        chDeformidad.Checked = Fila.Item("Ojossubirbajar4")
        chNormal333.Checked = Fila.Item("Ojospromedio4")

        If Fila.Item("FRostro1") = 0 Then
            rbTrian.Checked = True
        ElseIf Fila.Item("FRostro1") = 1 Then
            rbCuneoco.Checked = True
        ElseIf Fila.Item("FRostro1") = 2 Then
            rbRenc.Checked = True
        ElseIf Fila.Item("FRostro1") = 3 Then
            rbLosange.Checked = True
        ElseIf Fila.Item("FRostro1") = 4 Then
            rbTromboide.Checked = True
        ElseIf Fila.Item("FRostro1") = 5 Then
            rbTPuntiagudo.Checked = True
        ElseIf Fila.Item("FRostro1") = 6 Then
            rbCuadrado.Checked = True
        ElseIf Fila.Item("FRostro1") = 7 Then
            rbOvoide.Checked = True
        End If


        ' Shows the row's own history ID, which is separate from its position in the table.
        lblNumeroUsuario.Text = CStr("Historia Nº " & Fila.Item("IDHistoriaClinica"))

        ' With two or more rows the label shows the one-based position; for example, index 1 of 3
        ' rows gives "2 de 3". A single row shows "Ultima historia" instead, and btSgtef is not
        ' hidden in that branch.
        If zTablaHistoria.Rows.Count > 1 Then
            btSgtef.Visible = True
            lblContadorHistorias.Text = CStr(zRegistroActual + 1) + " de " + CStr(zTablaHistoria.Rows.Count)
        Else
            lblContadorHistorias.Text = "Ultima historia"
        End If
        ' Label5 repeats the same one-based position on its own.
        Label5.Text = CStr(zRegistroActual + 1)

        lblContadorHistorias.Visible = True
        Label5.Visible = True
        bt2Derechaaa.Visible = True
        ' Cleared only after every control is set, so that later changes by the user can reach
        ' ModoModificacion.
        zEsPrimeraVez = False
    End Sub
    ''' <summary>
    ''' Moves forward one row. While the new index is below Rows.Count, the row is simply loaded.
    ''' For example, with 3 rows at index 2 a click makes it 3, which fails the test and switches
    ''' the form to a blank entry state.
    ''' </summary>
    Private Sub btSgtef_Click(sender As Object, e As EventArgs) Handles btSgtef.Click, btnAvanzar.Click
        btAntef.Visible = True
        zRegistroActual = zRegistroActual + 1
        If zRegistroActual < zTablaHistoria.Rows.Count Then
            CargarRadios()
        Else
            ' Gives text such as "4 de 3", but the label is hidden on the next line.
            lblContadorHistorias.Text = CStr(zRegistroActual + 1) + " de " + CStr(zTablaHistoria.Rows.Count)
            lblContadorHistorias.Visible = False
            Label5.Visible = False
            lblNumeroUsuario.Text = "Ultima historia"
            ' The flag wraps only the clearing step and is reset before ModoModificacion, so that
            ' call is not skipped.
            zEsPrimeraVez = True
            LimpiarRadios()
            zEsPrimeraVez = False
            bt2Derechaaa.Visible = False
            btSgtef.Visible = False
            ' Marks that the user has moved past all existing rows.
            zActualizarTabla = True
            ModoModificacion()
        End If
    End Sub
    ''' <summary>
    ''' Moves back one row with no lower-bound check; hiding btAntef at index 0 stops that button
    ''' from going below zero. From the past-the-end state, one step back reloads the last row.
    ''' </summary>
    Private Sub btAntef_Click(sender As Object, e As EventArgs) Handles btAntef.Click, btnRetroceder.Click
        btSgtef.Visible = True
        zRegistroActual = zRegistroActual - 1
        CargarRadios()
        If zRegistroActual = 0 Then
            btAntef.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Unchecks every option control that CargarRadios sets, so values from the previous row never
    ''' carry over.
    ''' </summary>
    Private Sub LimpiarRadios()
        rbJuventud4.Checked = False
        rbVejez4.Checked = False
        rbMediano4.Checked = False

        ojolento.Checked = False
        ojorapido.Checked = False

        Rimarleft.Checked = False
        Ojoizq.Checked = False
        Ojoderecho.Checked = False

        rbcerrados.Checked = False
        rbAbiertos.Checked = False

        chNariz.Checked = False
        chAtras.Checked = False
        chCejas.Checked = False

        rbGrande.Checked = False
        rbPequeño.Checked = False
        rbMediano.Checked = False

        chOvoide.Checked = False
        chBoca.Checked = False
        chRedondo.Checked = False
        chLadoRaro.Checked = False
        chAnchos.Checked = False
        chLabios.Checked = False
        chBase.Checked = False
        chsuperior.Checked = False
        chMediano.Checked = False
        chGrande.Checked = False
        chPlana.Checked = False

        chFlexibles.Checked = False
        chBolsas.Checked = False
        chProbucido.Checked = False
        chPequeño.Checked = False
        chPiel.Checked = False
        ch95.Checked = False
        chDeformidad.Checked = False
        chNormal333.Checked = False

        rbTrian.Checked = False
        rbCuneoco.Checked = False
        rbRenc.Checked = False

        rbLosange.Checked = False
        rbTromboide.Checked = False
        rbTPuntiagudo.Checked = False

        rbCuadrado.Checked = False
        rbOvoide.Checked = False

    End Sub
    ''' <summary>
    ''' Does nothing while controls are being loaded. When UsuarioActual.ID is above -1 it shows
    ''' Panel1 at Panel2's position; the Visible check makes this happen only once. Otherwise it
    ''' calls FiltrarUsuario with ImagenEditar as the sender.
    ''' </summary>
    Public Sub ModoModificacion()
        If Not zEsPrimeraVez Then
            If UsuarioActual.ID > -1 Then
                If Not Panel1.Visible Then
                    Label35.Visible = False
                    Panel1.Visible = True
                    Panel1.Location = Panel2.Location
                End If
            Else
                FiltrarUsuario(ImagenEditar, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by the search and cancel buttons: it hides Panel1, shows the save button again and
    ''' calls CargarDatos.
    ''' </summary>
    Private Sub BuscarUsuarioss_Click(sender As Object, e As EventArgs) Handles BuscarUsuarioss.Click, btnCancelarModificacion.Click
        Panel1.Visible = False
        btGuardararMi.Visible = True
        CargarDatos()
    End Sub
End Class
