' Decides which configuration buttons and checkboxes of the main form are shown, and opens the
' sub-forms behind those buttons. UpdateButtonVisibility reads SelectedLanguageName, CurrentIndex
' and the connection string of _oleConnection, asks the database through HaEliminadoDatosPrueba,
' and then calls two loaders that fill checkbox state. Each click handler passes the same five
' values (_oleConnection, DatabasePath, _userName, _resizer, CompanyName) to the Instance factory
' of its target form and calls Show, so the form opens without blocking. Several handlers first
' test the language name and CurrentIndex, and on a match they show Avisos.frmModCaducado modally
' instead. OpenFacturas asks ShouldShowFacturas, which reads a database flag, to choose between
' two invoice forms.
Imports System.Data.OleDb
Imports Resources

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are declared WithEvents so that a Handles clause can attach to their events, as
    ''' OpenFacturas does for cmdFacturas.
    ''' </summary>
    Friend WithEvents cmd_Otros As System.Windows.Forms.Button
    Friend WithEvents cmdFacturas As System.Windows.Forms.Button
    Friend WithEvents cmdHorario As System.Windows.Forms.Button
    Friend WithEvents cmdEliminarDatosPrueba As System.Windows.Forms.Button
    Friend WithEvents chkEspDinDep As System.Windows.Forms.CheckBox
    Friend WithEvents chkConteoCierre As System.Windows.Forms.CheckBox
    Friend WithEvents chkBloqueoSinStock As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' The blocks run in order, and a later block can overwrite a Visible value set by an earlier
    ''' one. Contains is a case-sensitive substring test. StrComp compares the whole string and
    ''' returns -1, 0 or 1, ignoring case with CompareMethod.Text and matching exactly with Binary.
    ''' </summary>
    Private Sub UpdateButtonVisibility()
        ' One entry is compared as a whole string while the others only need to appear inside the
        ' name. Because Or does not short-circuit, every DecodeString and Contains call runs even
        ' after an earlier operand is true.
        If StrComp(SelectedLanguageName, StringTable.DecodeString(13071), If(IntLiterals.GetInt(12976) <> 0, CompareMethod.Text, CompareMethod.Binary)) = IntLiterals.GetInt(12980) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(32766)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(13031)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(22220)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(13012)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(13056)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(22141)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(22213)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(22162)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(32783)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(32804)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(13109)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(22179)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(22196)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(32823)) Then

            ' This queries the database on every call. The Boolean becomes 1 or 0 so it can be
            ' compared with the looked-up integer.
            If If(HaEliminadoDatosPrueba(), 1, 0) = IntLiterals.GetInt(12984) Then
                cmdEliminarDatosPrueba.Visible = IntLiterals.GetInt(12988) <> 0
            End If
        End If

        If SelectedLanguageName.Contains(StringTable.DecodeString(32783)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(32804)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(13056)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(32823)) Then
            chkEspDinDep.Visible = IntLiterals.GetInt(12992) <> 0
            LocucionVozMini2.Visible = IntLiterals.GetInt(12996) <> 0
        End If

        ' And evaluates all three operands, and each Contains result becomes 1 or 0 before
        ' comparison. cmdHorario therefore depends on the exact combination of the three substring
        ' results, not on any single one.
        If If(SelectedLanguageName.Contains(StringTable.DecodeString(32783)), 1, 0) = IntLiterals.GetInt(13000) And
            If(SelectedLanguageName.Contains(StringTable.DecodeString(32804)), 1, 0) = IntLiterals.GetInt(13004) And
            If(SelectedLanguageName.Contains(StringTable.DecodeString(13056)), 1, 0) = IntLiterals.GetInt(13008) Then
            cmdHorario.Visible = IntLiterals.GetInt(13012) <> 0
        End If

        ' This runs for every language. The checkbox state is loaded only after its visibility has
        ' been set.
        chkConteoCierre.Visible = IntLiterals.GetInt(13016) <> 0
        LocucionVozMini6.Visible = IntLiterals.GetInt(13020) <> 0
        CargarCheckConteoCierreCaja()

        If SelectedLanguageName.Contains(StringTable.DecodeString(13071)) _
            Or SelectedLanguageName.Contains(StringTable.DecodeString(32766)) _
            Or SelectedLanguageName.Contains(StringTable.DecodeString(13031)) _
            Or StrComp(SelectedLanguageName, StringTable.DecodeString(22220), If(IntLiterals.GetInt(13024) <> 0, CompareMethod.Text, CompareMethod.Binary)) = IntLiterals.GetInt(13028) _
            Or SelectedLanguageName.Contains(StringTable.DecodeString(32823)) Then
            cmdFacturas.Visible = IntLiterals.GetInt(13032) <> 0
        End If

        If CurrentIndex = IntLiterals.GetInt(13036) Then
            chkEspDinDep.Visible = IntLiterals.GetInt(13040) <> 0
            LocucionVozMini2.Visible = IntLiterals.GetInt(13044) <> 0
        End If

        If SelectedLanguageName.Contains(StringTable.DecodeString(32783)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(32804)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(13056)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(13031)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(32823)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(22220)) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(13012)) Or
            StrComp(SelectedLanguageName, StringTable.DecodeString(13071), If(IntLiterals.GetInt(13048) <> 0, CompareMethod.Text, CompareMethod.Binary)) = IntLiterals.GetInt(13052) Or
            SelectedLanguageName.Contains(StringTable.DecodeString(32766)) Then
            chkBloqueoSinStock.Visible = IntLiterals.GetInt(13056) <> 0
            LocucionVozMini9.Visible = IntLiterals.GetInt(13060) <> 0
        End If

        ' The connection string is lowercased before each test, so the case used in the provider
        ' text does not affect the match. cmd_Otros takes Button1's current position, so the
        ' layout shifts only when this branch runs.
        If LCase(_oleConnection.ConnectionString).Contains(StringTable.DecodeString(3023)) Or LCase(_oleConnection.ConnectionString).Contains(StringTable.DecodeString(3032)) Then
            Button1.Visible = IntLiterals.GetInt(13064) <> 0
            cmd_Otros.Location = Button1.Location
            cmdCopiaSeguridad.Visible = IntLiterals.GetInt(13068) <> 0
        End If

        ' This runs unconditionally at the end, after the connection-string check.
        chkCierreCiego.Visible = IntLiterals.GetInt(13072) <> 0
        CargarCheckConteoCierreCiego()
    End Sub

    ''' <summary>
    ''' The result depends only on whether the query returns at least one row, not on what the row
    ''' holds. The default comes from one literal and is replaced by another when Read succeeds. The
    ''' reader is closed before returning on both paths.
    ''' </summary>
    Public Function HaEliminadoDatosPrueba() As Boolean
        Dim mDTR = _database.ConsultaBD_DataTableReader(StringTable.DecodeString(32842))
        Dim Resultado As Boolean = IntLiterals.GetInt(13076) <> 0

        If mDTR.Read Then
            Resultado = IntLiterals.GetInt(13080) <> 0
        End If

        mDTR.Close()

        Return Resultado
    End Function

    ''' <summary>
    ''' Instance receives the shared connection and session values, and Show opens the form without
    ''' blocking this one.
    ''' </summary>
    Private Sub OpenPrinterSetup(sender As Object, e As EventArgs) Handles cmdImpresoras.Click

        Dim mTicket As Ticket.frmAltaImpresoras
        mTicket = Ticket.frmAltaImpresoras.Instance(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
        mTicket.Show()
    End Sub

    ''' <summary>
    ''' This runs two writes through GrabacionBD. The second statement is built from fixed pieces
    ''' around one of two fragments, chosen by chkConteoCierre.Checked. IIf evaluates both fragments
    ''' and returns Object, which is why CStr wraps the result.
    ''' </summary>
    Private Sub SaveCierreLog(sender As Object, e As EventArgs)
        Dim Registros As Integer = _database.GrabacionBD(StringTable.DecodeString(32990))
        Dim RegistrosConteo As Integer = _database.GrabacionBD(CStr(StringTable.DecodeString(33120) & IIf(chkConteoCierre.Checked, StringTable.DecodeString(22646), StringTable.DecodeString(28393)) & StringTable.DecodeString(10369)))
    End Sub

    ''' <summary>
    ''' This and the five handlers after it replace txtHelp.Text with a different table string. The
    ''' MouseEventArgs signature matches mouse events such as MouseEnter or MouseMove.
    ''' </summary>
    Private Sub ShowHelpFirst(sender As Object, e As MouseEventArgs)


        txtHelp.Text = StringTable.DecodeString(33270)

    End Sub

    Private Sub ShowHelpSecond(sender As Object, e As MouseEventArgs)
        txtHelp.Text = StringTable.DecodeString(33884)
    End Sub

    Private Sub ShowHelpThird(sender As Object, e As MouseEventArgs)
        txtHelp.Text = StringTable.DecodeString(34074)
    End Sub

    Private Sub ShowHelpFourth(sender As Object, e As MouseEventArgs)
        txtHelp.Text = StringTable.DecodeString(34254)
    End Sub

    Private Sub ShowHelpFifth(sender As Object, e As MouseEventArgs)
        txtHelp.Text = StringTable.DecodeString(34490)
    End Sub

    Private Sub ShowHelpSixth(sender As Object, e As MouseEventArgs)
        txtHelp.Text = StringTable.DecodeString(34760)
    End Sub

    Private Sub OpenCajetinConfig(sender As Object, e As EventArgs) Handles cmdConfCajetin.Click

        Dim mCajetin As Ticket.frm_ConfCajetin = Ticket.frm_ConfCajetin.Instance(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
        mCajetin.Show()
    End Sub

    Private Sub OpenLanguageSelector(sender As Object, e As EventArgs) Handles cmdIdiomas.Click
        ' The language selector opens the same way, using the same five values.
        Dim mIdiomas As CambioIdiomas.frm_Idiomas = CambioIdiomas.frm_Idiomas.Instance(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
        mIdiomas.Show()
    End Sub

    Private Sub OpenContractConfig(sender As Object, e As EventArgs) Handles cmdContratro.Click
        ' The StrComp result and the CurrentIndex test, turned into 1 or 0, are each compared with
        ' looked-up integers. And evaluates both. On a match, frmModCaducado opens with
        ' ShowDialog, which blocks until it closes; otherwise the contract form opens without
        ' blocking.
        If StrComp(SelectedLanguageName, StringTable.DecodeString(13071), If(IntLiterals.GetInt(13084) <> 0, CompareMethod.Text, CompareMethod.Binary)) = IntLiterals.GetInt(13088) And If(CurrentIndex = IntLiterals.GetInt(13092), 1, 0) = IntLiterals.GetInt(13096) Then
            Dim mModCaducado As New Avisos.frmModCaducado(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
            Dim mResEDD As DialogResult = mModCaducado.ShowDialog()
        Else
            Dim mContrato As frm_ContratoConfi = frm_ContratoConfi.Instance(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
            mContrato.Show()
        End If
    End Sub

    Private Sub OpenIncidencias(sender As Object, e As EventArgs) Handles cmdIncidencias.Click
        ' This uses the same shape of test as OpenContractConfig, with its own looked-up literals,
        ' so the two handlers can be gated differently.
        If StrComp(SelectedLanguageName, StringTable.DecodeString(13071), If(IntLiterals.GetInt(13100) <> 0, CompareMethod.Text, CompareMethod.Binary)) = IntLiterals.GetInt(13104) And If(CurrentIndex = IntLiterals.GetInt(13108), 1, 0) = IntLiterals.GetInt(13112) Then
            Dim mModCaducado As New Avisos.frmModCaducado(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
            Dim mResEDD As DialogResult = mModCaducado.ShowDialog()
        Else
            Dim mIncidencias As Incidencias.frm_Incidencias = Incidencias.frm_Incidencias.Instance(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
            mIncidencias.Show()
        End If

    End Sub

    Private Sub OpenRetiradas(sender As Object, e As EventArgs) Handles cmdRetiradas.Click
        ' This is the same gate pattern, with its own literals, deciding between the modal
        ' frmModCaducado and the withdrawals form.
        If StrComp(SelectedLanguageName, StringTable.DecodeString(13071), If(IntLiterals.GetInt(13116) <> 0, CompareMethod.Text, CompareMethod.Binary)) = IntLiterals.GetInt(13120) And If(CurrentIndex = IntLiterals.GetInt(13124), 1, 0) = IntLiterals.GetInt(13128) Then
            Dim mModCaducado As New Avisos.frmModCaducado(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
            Dim mResEDD As DialogResult = mModCaducado.ShowDialog()
        Else
            Dim mRetiradas As Retiradas.frm_Retiradas = Retiradas.frm_Retiradas.Instance(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
            mRetiradas.Show()
        End If

    End Sub

    Private Sub OpenFacturas(sender As Object, e As EventArgs) Handles cmdFacturas.Click
        ' A true flag from the database opens frm_Facturas; a false flag, or the fallback when no
        ' row exists, opens frm_RegistroFacturas.
        If ShouldShowFacturas() Then
            Dim mFacturas As Facturas.frm_Facturas
            mFacturas = Facturas.frm_Facturas.Instance(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
            mFacturas.Show()
        Else
            Dim MiFactura As Facturas.frm_RegistroFacturas = Facturas.frm_RegistroFacturas.Instance(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
            MiFactura.Show()
        End If
    End Sub

    ''' <summary>
    ''' This returns the named column of the first row of the query, converted with CBool. A DBNull
    ''' in that column makes CBool throw. When no row is found, it closes the reader and returns a
    ''' value derived from a literal.
    ''' </summary>
    Private Function ShouldShowFacturas() As Boolean
        Dim myDTR = _database.ConsultaBD_DataTableReader(StringTable.DecodeString(35034))
        If myDTR.Read Then
            Return CBool(myDTR(StringTable.DecodeString(35105)))
        Else
            myDTR.Close()
            Return IntLiterals.GetInt(13132) <> 0
        End If
    End Function

    Private Sub OpenPrecios(sender As Object, e As EventArgs) Handles cmdPrecios.Click
        ' This is the same language and CurrentIndex gate, with its own literals, in front of the
        ' prices form.
        If StrComp(SelectedLanguageName, StringTable.DecodeString(13071), If(IntLiterals.GetInt(13136) <> 0, CompareMethod.Text, CompareMethod.Binary)) = IntLiterals.GetInt(13140) And If(CurrentIndex = IntLiterals.GetInt(13144), 1, 0) = IntLiterals.GetInt(13148) Then
            Dim mModCaducado As New Avisos.frmModCaducado(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
            Dim mResEDD As DialogResult = mModCaducado.ShowDialog()
        Else
            Dim mPrecios As Precios.frm_Precios = Precios.frm_Precios.Instance(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
            mPrecios.Show()
        End If
    End Sub

    Private Sub OpenCambioPassword(sender As Object, e As EventArgs) Handles cmdPWDireccion.Click
        ' This is the same gate again, in front of the password-change form. Because the literals
        ' are separate, each handler's condition can be tuned on its own.
        If StrComp(SelectedLanguageName, StringTable.DecodeString(13071), If(IntLiterals.GetInt(13152) <> 0, CompareMethod.Text, CompareMethod.Binary)) = IntLiterals.GetInt(13156) And If(CurrentIndex = IntLiterals.GetInt(13160), 1, 0) = IntLiterals.GetInt(13164) Then
            Dim mModCaducado As New Avisos.frmModCaducado(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
            Dim mResEDD As DialogResult = mModCaducado.ShowDialog()
        Else
            Dim cambioPW As frm_CambioPWDireccion = frm_CambioPWDireccion.Instance(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
            cambioPW.Show()
        End If
    End Sub
End Class
