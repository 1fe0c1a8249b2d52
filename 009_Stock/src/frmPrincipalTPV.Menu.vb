' Runs the main window's menu: it fits two panels to the content panel, opens the stock, movement
' and listing forms from buttons, restarts a companion program and shows the version. The handlers
' are independent of each other. The listing handler reads the shared _connection field and keeps
' AppState.ListingConnection open only while its dialog and report run. Visibility of the admin
' button depends on the current user profile.
Imports StockApp.Support

Partial Public Class frmPrincipalTPV
    Inherits System.Windows.Forms.Form

    Dim _connection As Utilidades.ConexionBD

    Private Sub LayoutPanels()
        ' Both panels take the content panel's size; each panel is visible when its Numbers value
        ' is nonzero.
        PanelSidebar.Size = ContentPanel.Size
        PanelSidebar.Location = New Point(Numbers.GetInt32(9324), Numbers.GetInt32(9328))
        PanelSidebar.Visible = Numbers.GetInt32(9332) <> 0
        BottomPanel.Size = ContentPanel.Size
        BottomPanel.Location = New Point(Numbers.GetInt32(9336), Numbers.GetInt32(9340))
        BottomPanel.Visible = Numbers.GetInt32(9344) <> 0
        ' VB's Or evaluates all nine comparisons; the admin button changes only when the profile
        ' equals one of these strings, and otherwise keeps its current visibility.
        If AppState.UserProfile = ResourceStrings.GetString(33850) Or AppState.UserProfile = ResourceStrings.GetString(33875) Or AppState.UserProfile = ResourceStrings.GetString(33898) Or AppState.UserProfile = ResourceStrings.GetString(16695) Or AppState.UserProfile = ResourceStrings.GetString(33929) Or AppState.UserProfile = ResourceStrings.GetString(708) Or AppState.UserProfile = ResourceStrings.GetString(33956) Or AppState.UserProfile = ResourceStrings.GetString(33973) Or AppState.UserProfile = ResourceStrings.GetString(34000) Then
            AdminButton.Visible = Numbers.GetInt32(9420) <> 0
        End If
    End Sub
    Private Sub OpenProducts(sender As Object, e As EventArgs) Handles ButtonHold.Click
        ' All three stock buttons open the same modal form, differing only by the integer and the
        ' button caption passed in.
        Dim frm1 As New frmStockBase(Numbers.GetInt32(9424), ButtonHold.Text)
        Dim DResult As DialogResult = frm1.ShowDialog()
    End Sub

    Private Sub OpenCustomers(sender As Object, e As EventArgs) Handles ButtonDiscard.Click
        Dim frm1 As New frmStockBase(Numbers.GetInt32(9428), ButtonDiscard.Text)
        Dim DResult As DialogResult = frm1.ShowDialog()
    End Sub

    Private Sub OpenSuppliers(sender As Object, e As EventArgs) Handles ButtonPrevious.Click
        Dim frm1 As New frmStockBase(Numbers.GetInt32(9432), ButtonPrevious.Text)
        Dim DResult As DialogResult = frm1.ShowDialog()
    End Sub
    Private Sub OpenMovements(sender As Object, e As EventArgs) Handles ButtonNext.Click
        ' When FechaCaducada returns False, the notice is shown modally and this form closes once
        ' the notice is dismissed.
        If FechaCaducada() = False Then
            Dim frm As New Avisos.frmModCaducado(AppState.ProgramName, AppState.ServerName, AppState.DatabaseName, AppState.ConfigName, AppState.ConfigKey)
            frm.ShowDialog()
            Me.Close()
        Else
            ' Unlike the stock forms, this form comes from the shared Instance method and is shown
            ' modelessly.
            Dim frm As frmMovimientos = frmMovimientos.Instance(Numbers.GetInt32(9436) <> 0, ButtonNext.Text)
            frm.Show()
        End If
    End Sub
    Private Sub OpenOrderListing(sender As Object, e As EventArgs) Handles ButtonListing.Click
        Dim frmOL As New Listados_Principal.frmOrdenListado(ResourceStrings.GetString(31741), _connection._conexion, AppState.ServerName, AppState.DatabaseName, AppState.ConfigName)
        ' Opened before the dialog and closed after it, whether or not the report is built.
        AppState.ListingConnection.Open()
        Dim ConexionAux = New Utilidades.ConexionBD(AppState.ListingConnection)
        ' The report is built only when the dialog result, as an integer, equals this Numbers
        ' value.
        If CInt(frmOL.ShowDialog()) = Numbers.GetInt32(9440) Then
            Dim Listado As New Listados_Principal.Generales(_connection, ConexionAux, AppState.Theme, AppState.ConfigName, AppState.ConfigKey, AppState.UserProfile, Numbers.GetInt32(9444) <> 0)
            Listado.CrearListadoProductos_DesdeStock("", ResourceStrings.GetString(31760), ResourceStrings.GetString(31825), Numbers.GetInt32(9448), "", Numbers.GetInt32(9452) <> 0, frmOL.orden)
        End If
        AppState.ListingConnection.Close()
    End Sub

    Private Sub RestartApplication(sender As Object, e As EventArgs) Handles ButtonRestart.Click
        ' The resource string is appended directly to the startup path, so any separator must be
        ' part of that string.
        Dim FicheroAPrograma = Application.StartupPath & ResourceStrings.GetString(31844)
        If System.IO.File.Exists(FicheroAPrograma) Then
            Dim nomprograma = ResourceStrings.GetString(31901)
            Dim procesos As Process() = Process.GetProcessesByName(nomprograma)
            For Each p As Process In procesos
                ' A process that cannot be killed or awaited is skipped, so the loop still reaches
                ' the others.
                Try
                    p.Kill()
                    p.WaitForExit()
                Catch ex As Exception
                End Try
            Next
            ' Waits before starting the new process.
            Threading.Thread.Sleep(Numbers.GetInt32(9464))

            Dim args As String = ""
            Dim proc As New Process()
            proc.StartInfo.FileName = FicheroAPrograma
            proc.StartInfo.Arguments = args
            Dim exito As Boolean = proc.Start()
        End If
    End Sub

    Private Sub ShowVersion(sender As Object, e As EventArgs) Handles ButtonVersion.Click
        ' Shows the assembly's version.
        LabelVersion.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString()
        ' The label shows when this value is nonzero.
        LabelVersion.Visible = Numbers.GetInt32(9468) <> 0
    End Sub
End Class
