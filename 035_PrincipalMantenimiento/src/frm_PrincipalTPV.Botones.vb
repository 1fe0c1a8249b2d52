' Sets which action buttons of the main point-of-sale form are shown, and where some of them sit,
' according to the database mode held in _nombreBD. It also opens the Tallas main window from the
' help button. The Load handler applies the button layout once, before the form is first shown. A
' later change to _nombreBD therefore has no effect until UpdateButtonVisibility is called again.
' Closing the form clears the shared _savedInstance field.
Imports System.Data.OleDb
Imports Utilidades
Partial Public Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compares _nombreBD with strings read by Support.StringBlobReader. For the matching mode, it
    ''' sets Visible on a subset of buttons from 32-bit values read by Support.ByteBlobReader. Each
    ''' Integer becomes a Boolean by implicit conversion: zero hides the button and any other value
    ''' shows it. Buttons a branch does not touch keep the state they already had, so the result
    ''' also depends on designer defaults or on earlier calls.
    ''' </summary>
    Private Sub UpdateButtonVisibility()
        ' Only the first Case whose list holds _nombreBD runs. A value listed in two branches,
        ' as ReadString(3265) is, is always handled by the earlier one. A mode in no list changes
        ' nothing.
        Select Case _nombreBD
            ' For example, if _nombreBD equals ReadString(2670), only Print, Edit, Search and
            ' Refresh are set, from offsets 3400, 3404, 3408 and 3412, each read 4 bytes past the
            ' previous one. Delete, Exit and the other buttons are left as they were.
            Case Support.StringBlobReader.ReadString(2670), Support.StringBlobReader.ReadString(3611), Support.StringBlobReader.ReadString(3545), Support.StringBlobReader.ReadString(4393), Support.StringBlobReader.ReadString(4129), Support.StringBlobReader.ReadString(3265)
                '1. Configurar como bar-restaurant
                'Mostrar todos los botones
                ButtonPrint.Visible = Support.ByteBlobReader.ReadInt32(3400)
                ButtonEdit.Visible = Support.ByteBlobReader.ReadInt32(3404)
                ButtonSearch.Visible = Support.ByteBlobReader.ReadInt32(3408)
                ButtonRefresh.Visible = Support.ByteBlobReader.ReadInt32(3412)
            ' Sets five buttons, Delete among them. Exit, Help, Backup, Support and Logout are
            ' left untouched.
            Case Support.StringBlobReader.ReadString(3025), Support.StringBlobReader.ReadString(3901)
                '2. Configurar como furgoteria
                'Mostrar todos los botones
                ButtonPrint.Visible = Support.ByteBlobReader.ReadInt32(3432)
                ButtonEdit.Visible = Support.ByteBlobReader.ReadInt32(3436)
                ButtonSearch.Visible = Support.ByteBlobReader.ReadInt32(3440)
                ButtonDelete.Visible = Support.ByteBlobReader.ReadInt32(3444)
                ButtonRefresh.Visible = Support.ByteBlobReader.ReadInt32(3448)
            ' Sets Visible on seven buttons plus Refresh. Print and Edit get no Visible value in
            ' this branch, only new positions.
            Case Support.StringBlobReader.ReadString(3181), Support.StringBlobReader.ReadString(4049)
                '3. Configurar como peluqueria/centro medico
                '1 boton crear cita
                'Mostrar 1 boton
                ButtonSearch.Visible = Support.ByteBlobReader.ReadInt32(3468)
                ButtonExit.Visible = Support.ByteBlobReader.ReadInt32(3472)
                ButtonHelp.Visible = Support.ByteBlobReader.ReadInt32(3476)
                ButtonBackup.Visible = Support.ByteBlobReader.ReadInt32(3480)
                ButtonSupport.Visible = Support.ByteBlobReader.ReadInt32(3484)
                ButtonLogout.Visible = Support.ByteBlobReader.ReadInt32(3488)
                ButtonDelete.Visible = Support.ByteBlobReader.ReadInt32(3492)
                ' Location is a Point structure, so Print takes a copy of Help's current position.
                ' Moving Help afterwards does not move Print.
                ButtonPrint.Location = ButtonHelp.Location
                ButtonEdit.Location = ButtonSupport.Location
                ButtonRefresh.Visible = Support.ByteBlobReader.ReadInt32(3496)
            ' Like the branch above, but only Print is moved. Edit is given a Visible value and
            ' keeps its own position.
            Case Support.StringBlobReader.ReadString(2797), Support.StringBlobReader.ReadString(3697)
                '4. Configurar como floristeria
                '1 boton crear recogida/entrega
                'Mostrar 1 boton
                ButtonEdit.Visible = Support.ByteBlobReader.ReadInt32(3516)
                ButtonSearch.Visible = Support.ByteBlobReader.ReadInt32(3520)
                ButtonExit.Visible = Support.ByteBlobReader.ReadInt32(3524)
                ButtonHelp.Visible = Support.ByteBlobReader.ReadInt32(3528)
                ButtonBackup.Visible = Support.ByteBlobReader.ReadInt32(3532)
                ButtonSupport.Visible = Support.ByteBlobReader.ReadInt32(3536)
                ButtonLogout.Visible = Support.ByteBlobReader.ReadInt32(3540)
                ButtonDelete.Visible = Support.ByteBlobReader.ReadInt32(3544)
                ' Print takes Help's position; no other button is repositioned in this branch.
                ButtonPrint.Location = ButtonHelp.Location
                ButtonRefresh.Visible = Support.ByteBlobReader.ReadInt32(3548)
            Case Support.StringBlobReader.ReadString(3323), Support.StringBlobReader.ReadString(4183)
                '5. Configurar como Drinks
                'Mostrar 1 boton (el de la plaza del parquing)
                ButtonEdit.Visible = Support.ByteBlobReader.ReadInt32(3568)
                ButtonSearch.Visible = Support.ByteBlobReader.ReadInt32(3572)
                ButtonExit.Visible = Support.ByteBlobReader.ReadInt32(3576)
                ButtonHelp.Visible = Support.ByteBlobReader.ReadInt32(3580)
                ButtonBackup.Visible = Support.ByteBlobReader.ReadInt32(3584)
                ButtonSupport.Visible = Support.ByteBlobReader.ReadInt32(3588)
                ButtonLogout.Visible = Support.ByteBlobReader.ReadInt32(3592)
                ButtonDelete.Visible = Support.ByteBlobReader.ReadInt32(3596)
                ButtonPrint.Location = ButtonHelp.Location
                ' Refresh takes Support's position and then also receives a Visible value, while
                ' Print takes Help's position.
                ButtonRefresh.Location = ButtonSupport.Location
                ButtonRefresh.Visible = Support.ByteBlobReader.ReadInt32(3600)
            Case Support.StringBlobReader.ReadString(2865), Support.StringBlobReader.ReadString(4455)
                '6. Configurar como catering
                'Recogida
                'Mostrar sin reserva 
                ButtonExit.Visible = Support.ByteBlobReader.ReadInt32(3620)
                ButtonHelp.Visible = Support.ByteBlobReader.ReadInt32(3624)
                ButtonBackup.Visible = Support.ByteBlobReader.ReadInt32(3628)
                ButtonSupport.Visible = Support.ByteBlobReader.ReadInt32(3632)
                ButtonLogout.Visible = Support.ByteBlobReader.ReadInt32(3636)
                ButtonDelete.Visible = Support.ByteBlobReader.ReadInt32(3640)
                ButtonPrint.Location = ButtonHelp.Location
                ButtonEdit.Location = ButtonSupport.Location
                ButtonSearch.Location = ButtonBackup.Location
                ButtonRefresh.Visible = Support.ByteBlobReader.ReadInt32(3644)
            ' Matches a single mode. The body repeats the previous branch, except that Search also
            ' receives a Visible value, read from offset 3656.
            Case Support.StringBlobReader.ReadString(3761)
                'Recogida con reserva de mesas 
                'Mostrar crear recogida
                ButtonSearch.Visible = Support.ByteBlobReader.ReadInt32(3656)
                ButtonExit.Visible = Support.ByteBlobReader.ReadInt32(3660)
                ButtonHelp.Visible = Support.ByteBlobReader.ReadInt32(3664)
                ButtonBackup.Visible = Support.ByteBlobReader.ReadInt32(3668)
                ButtonSupport.Visible = Support.ByteBlobReader.ReadInt32(3672)
                ButtonLogout.Visible = Support.ByteBlobReader.ReadInt32(3676)
                ButtonDelete.Visible = Support.ByteBlobReader.ReadInt32(3680)
                ButtonPrint.Location = ButtonHelp.Location
                ButtonEdit.Location = ButtonSupport.Location
                ButtonSearch.Location = ButtonBackup.Location
                ButtonRefresh.Visible = Support.ByteBlobReader.ReadInt32(3684)
            ' Sets all ten buttons named in this method but changes no Location. Buttons moved by
            ' an earlier call with another mode therefore stay where that call put them.
            Case Support.StringBlobReader.ReadString(2959), Support.StringBlobReader.ReadString(3405), Support.StringBlobReader.ReadString(3839), Support.StringBlobReader.ReadString(4261)
                'Mostrar todos los botones
                ButtonPrint.Visible = Support.ByteBlobReader.ReadInt32(3720)
                ButtonEdit.Visible = Support.ByteBlobReader.ReadInt32(3724)
                ButtonSearch.Visible = Support.ByteBlobReader.ReadInt32(3728)
                ButtonExit.Visible = Support.ByteBlobReader.ReadInt32(3732)
                ButtonHelp.Visible = Support.ByteBlobReader.ReadInt32(3736)
                ButtonBackup.Visible = Support.ByteBlobReader.ReadInt32(3740)
                ButtonSupport.Visible = Support.ByteBlobReader.ReadInt32(3744)
                ButtonLogout.Visible = Support.ByteBlobReader.ReadInt32(3748)
                ButtonDelete.Visible = Support.ByteBlobReader.ReadInt32(3752)
                ButtonRefresh.Visible = Support.ByteBlobReader.ReadInt32(3756)
            ' Sets the same ten buttons as the branch above, reading from a separate run of
            ' offsets starting at 3816. Like that branch, it moves no button.
            Case Support.StringBlobReader.ReadString(3109), Support.StringBlobReader.ReadString(3475), Support.StringBlobReader.ReadString(2194), Support.StringBlobReader.ReadString(3981), Support.StringBlobReader.ReadString(4327), Support.StringBlobReader.ReadString(4491), Support.StringBlobReader.ReadString(3265)
                '11. Configurar como clinicaveterinaria/opticaoptometra
                '7. Configurar como Dentista
                '10. Configurar como limpieza/jardinería/reformas
                '8. Configurar como tintoreria
                ButtonPrint.Visible = Support.ByteBlobReader.ReadInt32(3816)
                ButtonEdit.Visible = Support.ByteBlobReader.ReadInt32(3820)
                ButtonSearch.Visible = Support.ByteBlobReader.ReadInt32(3824)
                ButtonExit.Visible = Support.ByteBlobReader.ReadInt32(3828)
                ButtonHelp.Visible = Support.ByteBlobReader.ReadInt32(3832)
                ButtonBackup.Visible = Support.ByteBlobReader.ReadInt32(3836)
                ButtonSupport.Visible = Support.ByteBlobReader.ReadInt32(3840)
                ButtonLogout.Visible = Support.ByteBlobReader.ReadInt32(3844)
                ButtonDelete.Visible = Support.ByteBlobReader.ReadInt32(3848)
                ButtonRefresh.Visible = Support.ByteBlobReader.ReadInt32(3852)
        End Select
    End Sub

    ''' <summary>
    ''' Runs when ButtonHelp is clicked, whatever visibility UpdateButtonVisibility gave it. It
    ''' passes this form's connection, disk name, processor, resizer and language to
    ''' Tallas.frm_Principal.Instance. The returned form is shown modelessly, so this form stays
    ''' usable while it is open.
    ''' </summary>
    Private Sub ShowTallasForm(sender As System.Object, e As System.EventArgs) Handles ButtonHelp.Click
        Dim tallasForm As Tallas.frm_Principal = Tallas.frm_Principal.Instance(_dbConnection, _diskName, _processor, _resizer, _idioma)
        tallasForm.Show()

    End Sub
    Private Sub frm_PrincipalTPV_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Runs as part of loading, so the layout is applied before the user first sees the
        ' buttons.
        UpdateButtonVisibility()
    End Sub

    ''' <summary>
    ''' Clears the field for every close reason, since e is neither inspected nor used to cancel the
    ''' close.
    ''' </summary>
    Private Sub frm_PrincipalTPV_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Al cerrarse, Instance vuelve a crear la ventana.
        _savedInstance = Nothing
    End Sub
End Class
