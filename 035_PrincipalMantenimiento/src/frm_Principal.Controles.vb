' Partial form class that declares the main window's buttons, labels, panels, picture box and tray
' icon, and handles its load and closing events. When the form loads, it first refreshes button
' visibility and then adjusts a list panel and one menu button, but only for modules listed in
' `_allowedModules`. When the form closes, it resets the shared `_instancia` field.
' `ObtenerDisco_Procesador` opens its own OleDb connection under the startup folder. It returns
' two text columns from the first row of a query through its ByRef arguments.
Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuButton10 As System.Windows.Forms.Button
    Friend WithEvents ExitButton2 As System.Windows.Forms.Button
    Friend WithEvents ProductsButton As System.Windows.Forms.Button
    Friend WithEvents EmployeesButton As System.Windows.Forms.Button
    Friend WithEvents CustomersButton As System.Windows.Forms.Button
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents ExitButton As System.Windows.Forms.Button
    Friend WithEvents SideBarPanel As System.Windows.Forms.Panel
    Friend WithEvents FooterLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel2 As System.Windows.Forms.Label
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents PhoneLabel As System.Windows.Forms.Label
    Friend WithEvents HorizontalSeparatorPanel As System.Windows.Forms.Panel
    Friend WithEvents VerticalSeparatorPanel As System.Windows.Forms.Panel
    Friend WithEvents ArrangementsButton As System.Windows.Forms.Button
    Friend WithEvents ColorsButton As System.Windows.Forms.Button
    Friend WithEvents MenuButton4 As System.Windows.Forms.Button
    Friend WithEvents MenuButton5 As System.Windows.Forms.Button
    Friend WithEvents BrandsButton As System.Windows.Forms.Button
    Friend WithEvents MenuButton2 As System.Windows.Forms.Button
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents MenuButton8 As System.Windows.Forms.Button
    Friend WithEvents GenresButton As System.Windows.Forms.Button
    Friend WithEvents AuthorsButton As System.Windows.Forms.Button
    Friend WithEvents LanguagesButton As System.Windows.Forms.Button
    Friend WithEvents OptionButtonD As System.Windows.Forms.Button
    Friend WithEvents BreedsButton As System.Windows.Forms.Button
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents AssistantButton As System.Windows.Forms.Button
    Friend WithEvents DllLabel As System.Windows.Forms.Label
    Friend WithEvents ImportButton As System.Windows.Forms.Button

    ''' <summary>
    ''' Both outputs are cleared first, so the caller gets empty strings when the query returns no
    ''' rows.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim conexion As Utilidades.ConexionBD
        Dim cadena As String = Support.ConnectionConfig.GetConnectionString(Support.StringBlobReader.ReadString(142), Application.StartupPath, Support.StringBlobReader.ReadString(2080))
        Dim cn As New System.Data.OleDb.OleDbConnection(cadena)
        ' Open runs before the Try block, so if it throws, the Finally block is skipped; in that
        ' case no connection was opened.
        cn.Open()
        Try
            conexion = New Utilidades.ConexionBD(cn)
            Dim dr As System.Data.OleDb.OleDbDataReader = conexion.ConsultaBD(Support.StringBlobReader.ReadString(2111))
            ' Only the first row is read and any later rows are ignored. If either column holds a
            ' database null, `CStr` throws, and the Finally block still closes the connection.
            If dr.Read() Then
                disco = CStr(dr(Support.StringBlobReader.ReadString(2172)))
                procesador = CStr(dr(Support.StringBlobReader.ReadString(2183)))
            End If
        Finally
            ' Closes the connection whether the read succeeds or throws.
            cn.Close()
        End Try
    End Sub

    Private Sub OnFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Swaps `_instancia` back to the session's default instance when the form closes.
        _instancia = Support.SessionState.DefaultInstance
    End Sub

    Private Sub OnFormLoad(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Runs before the module checks below, so their settings for `ListPanel` and `MenuButton5`
        ' take effect last.
        UpdateButtonVisibility()
        ' `ListPanel` changes only when this module is allowed; it is shown when the stored
        ' integer is non-zero and hidden when it is zero. Otherwise it keeps its current
        ' visibility.
        If _allowedModules.Contains(Support.StringBlobReader.ReadString(2194)) Then ListPanel.Visible = Support.ByteBlobReader.ReadInt32(576) <> 0
        ' `MenuButton5` keeps its designer text unless this module is allowed.
        If _allowedModules.Contains(Support.StringBlobReader.ReadString(2201)) Then MenuButton5.Text = Support.StringBlobReader.ReadString(2216)
    End Sub
End Class
