' Lets the user pick one of sixteen options by clicking labels or text controls, and opens two
' secondary forms. Each option handler follows the same fixed sequence: it loads an integer from
' Resources.IntLiterals into the shared PageWidth field, builds a field-assignment string and a
' filter string, passes them to _database.Update_BD_Local, and then calls coloresfondo. The
' handlers differ only in the IntLiterals keys they read, so the stored value and the flags depend
' on which control raised Click. DatabasePath, _userName, _database and _oleConnection are
' form-level state shared by every handler here and by the forms opened from it.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Security
Imports System.Windows.Forms
Imports System.Security.Principal
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports Utilidades

Partial Public Class frm_Principal
    Inherits Form

#Region "Variables"

#End Region

    ''' <summary>
    ''' Runs on Lb_color1.Click and persists this option's value, then refreshes the form through
    ''' coloresfondo. The later handlers repeat the same steps with their own literal keys, so any
    ''' change to the pattern has to be copied into all sixteen of them.
    ''' </summary>
    Private Sub OnOptionOneClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color1.Click
        ' PageWidth is assigned first because the next line reads it, and coloresfondo runs only
        ' after this field has changed.
        PageWidth = Resources.IntLiterals.GetInt(14888)
        ' The integer is converted with CStr to its decimal digits and placed between two fixed
        ' text pieces from Resources.StringTable. Every option handler uses the same two pieces,
        ' so only the number changes from one option to the next.
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        ' The two Boolean arguments are True for any nonzero literal and False only for zero. CLng
        ' widens the last literal to Long. The third, eighth, ninth and tenth arguments are passed
        ' as empty strings.
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(14892) <> 0, condicion, Resources.IntLiterals.GetInt(14896) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(14900)))
        ' Called only after Update_BD_Local returns. If that call throws, PageWidth has already
        ' changed but the refresh is skipped.
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Bound to Lb_color3, although the method name says Two, so the method names do not follow the
    ''' control numbers. Keys 14904 to 14916 supply its value, its flags and its final Long
    ''' argument.
    ''' </summary>
    Private Sub OnOptionTwoClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color3.Click
        PageWidth = Resources.IntLiterals.GetInt(14904)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(14908) <> 0, condicion, Resources.IntLiterals.GetInt(14912) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(14916)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Bound to Lb_color2. It reads keys 14920 to 14932 and otherwise repeats the steps of the
    ''' first handler.
    ''' </summary>
    Private Sub OnOptionThreeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color2.Click
        PageWidth = Resources.IntLiterals.GetInt(14920)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(14924) <> 0, condicion, Resources.IntLiterals.GetInt(14928) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(14932)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Bound to Lb_color4 and reads keys 14936 to 14948. Each handler uses four consecutive keys
    ''' spaced by 4: one for the value, two for the flags and one for the final argument.
    ''' </summary>
    Private Sub OnOptionFourClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color4.Click
        PageWidth = Resources.IntLiterals.GetInt(14936)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(14940) <> 0, condicion, Resources.IntLiterals.GetInt(14944) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(14948)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Bound to Lb_color5 and reads keys 14952 to 14964 in the same order of value, flag, flag and
    ''' final argument.
    ''' </summary>
    Private Sub OnOptionFiveClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color5.Click
        PageWidth = Resources.IntLiterals.GetInt(14952)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(14956) <> 0, condicion, Resources.IntLiterals.GetInt(14960) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(14964)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Bound to Lb_color6. It uses keys 14968 to 14980, and the update and refresh steps are
    ''' identical to the other handlers.
    ''' </summary>
    Private Sub OnOptionSixClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color6.Click
        PageWidth = Resources.IntLiterals.GetInt(14968)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(14972) <> 0, condicion, Resources.IntLiterals.GetInt(14976) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(14980)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Bound to Lb_color7. It uses keys 14984 to 14996, continuing the sequence of four keys per
    ''' option.
    ''' </summary>
    Private Sub OnOptionSevenClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color7.Click
        PageWidth = Resources.IntLiterals.GetInt(14984)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(14988) <> 0, condicion, Resources.IntLiterals.GetInt(14992) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(14996)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Bound to Lb_color8 and reads keys 15000 to 15012. It is the last handler wired to a single
    ''' control.
    ''' </summary>
    Private Sub OnOptionEightClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color8.Click
        PageWidth = Resources.IntLiterals.GetInt(15000)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(15004) <> 0, condicion, Resources.IntLiterals.GetInt(15008) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(15012)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Each click creates a new frmProteccionDatos, so repeated clicks can open several of these
    ''' forms at once. Show returns immediately, so this form stays usable while the new one is
    ''' open. The open connection, path, user name, resizer and CompanyName are handed over instead
    ''' of being reopened.
    ''' </summary>
    Private Sub OpenDataProtectionForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProteccion.Click
        Dim frm As New frmProteccionDatos(_oleConnection, DatabasePath, _userName, _resizer, CompanyName)
        frm.Show()
    End Sub

    ''' <summary>
    ''' The form comes from CodigoQR.frmPrincipal.Instance rather than New, so what a second click
    ''' returns depends on that method. It receives the same connection, path and user as above but
    ''' not _resizer. Show is modeless, as it is for the data protection form.
    ''' </summary>
    Private Sub OpenQrCodeForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCodigoQR.Click
        Dim frm As CodigoQR.frmPrincipal = CodigoQR.frmPrincipal.Instance(_oleConnection, DatabasePath, _userName, _
                                                                           CompanyName)
        frm.Show()
    End Sub

    ''' <summary>
    ''' Handles both Lb_color9 and txt_color9, so clicking either control stores the same value from
    ''' keys 15016 to 15028.
    ''' </summary>
    Private Sub OnOptionNineClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color9.Click, txt_color9.Click
        PageWidth = Resources.IntLiterals.GetInt(15016)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(15020) <> 0, condicion, Resources.IntLiterals.GetInt(15024) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(15028)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Shared by Lb_color10 and txt_color10 and reads keys 15032 to 15044.
    ''' </summary>
    Private Sub OnOptionTenClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color10.Click, txt_color10.Click
        PageWidth = Resources.IntLiterals.GetInt(15032)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(15036) <> 0, condicion, Resources.IntLiterals.GetInt(15040) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(15044)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Shared by txt_color11 and Lb_color11. The order in the Handles clause does not affect
    ''' behaviour, and the handler reads keys 15048 to 15060.
    ''' </summary>
    Private Sub OnOptionElevenClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_color11.Click, Lb_color11.Click
        PageWidth = Resources.IntLiterals.GetInt(15048)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(15052) <> 0, condicion, Resources.IntLiterals.GetInt(15056) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(15060)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Shared by Lb_color12 and txt_color12 and reads keys 15064 to 15076.
    ''' </summary>
    Private Sub OnOptionTwelveClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color12.Click, txt_color12.Click
        PageWidth = Resources.IntLiterals.GetInt(15064)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(15068) <> 0, condicion, Resources.IntLiterals.GetInt(15072) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(15076)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Shared by Lb_color13 and txt_color13 and reads keys 15080 to 15092.
    ''' </summary>
    Private Sub OnOptionThirteenClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color13.Click, txt_color13.Click
        PageWidth = Resources.IntLiterals.GetInt(15080)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(15084) <> 0, condicion, Resources.IntLiterals.GetInt(15088) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(15092)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Shared by Lb_color14 and txt_color14 and reads keys 15096 to 15108.
    ''' </summary>
    Private Sub OnOptionFourteenClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color14.Click, txt_color14.Click
        PageWidth = Resources.IntLiterals.GetInt(15096)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(15100) <> 0, condicion, Resources.IntLiterals.GetInt(15104) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(15108)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Shared by Lb_color15 and txt_color15 and reads keys 15112 to 15124.
    ''' </summary>
    Private Sub OnOptionFifteenClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color15.Click, txt_color15.Click
        PageWidth = Resources.IntLiterals.GetInt(15112)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(15116) <> 0, condicion, Resources.IntLiterals.GetInt(15120) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(15124)))
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Shared by Lb_color16 and txt_color16. It reads keys 15128 to 15140, which close the run of
    ''' four keys per option that began at 14888.
    ''' </summary>
    Private Sub OnOptionSixteenClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lb_color16.Click, txt_color16.Click
        PageWidth = Resources.IntLiterals.GetInt(15128)
        Dim campos As String = Resources.StringTable.DecodeString(50679) & CStr(PageWidth) & Resources.StringTable.DecodeString(8740)
        Dim condicion As String = Resources.StringTable.DecodeString(27148) & DatabasePath & _userName & Resources.StringTable.DecodeString(8737)
        _database.Update_BD_Local(Resources.StringTable.DecodeString(50698), campos, "", Resources.IntLiterals.GetInt(15132) <> 0, condicion, Resources.IntLiterals.GetInt(15136) <> 0, "", "", "", CLng(Resources.IntLiterals.GetInt(15140)))
        coloresfondo()
    End Sub

End Class
