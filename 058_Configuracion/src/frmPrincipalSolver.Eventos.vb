' Event handlers for the configuration main form. Most buttons share one handler with their
' matching label, and that handler opens a separate configuration window, passing on the
' connection, disk name, procedure name and translation language fields held by the partial class.
' Some windows open modelessly with Show. The backup, data import, database warning and employee
' selection windows open modally and are disposed as soon as ShowDialog returns. A few handlers
' end this form with DialogResult OK, either after the backup dialog returns OK or after launching
' an external program, while the rest store the kitchen font size and kitchen button choice
' through _connectionManager.GrabacionBD using strings read from StringTable.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports System.IO
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Resources
Imports System.Threading
Imports LocucionVoz
Imports Host
Imports System.Security.Cryptography

Partial Public Class frmPrincipalSolver
    Inherits System.Windows.Forms.Form


#Region " EVENTOS "
    ''' <summary>
    ''' Each click creates a new modeless window, so repeated clicks open separate instances, and
    ''' this code keeps no reference to them afterwards.
    ''' </summary>
    Private Sub OpenScheduleClick(sender As System.Object, e As System.EventArgs) Handles btnHorario.Click, lblHorario.Click
        Dim Horario As New Horario.frmPrincipal(_dbConnection, _diskName, _procedureName, _translationLanguage)
        Horario.Show()
    End Sub

    Private Sub OpenPriceIncreaseClick(sender As System.Object, e As System.EventArgs) Handles btnAumentoPrecio.Click, lblAumentoPrecio.Click
        Dim Aumento As New AumentoPrecio.frmPrincipal(_dbConnection, _diskName, _procedureName, _translationLanguage)
        Aumento.Show()
    End Sub

    Private Sub BackupClick(sender As System.Object, e As System.EventArgs) Handles btnCopiaSeguridad.Click, lblCopiaSeguridad.Click
        ' Backup is offered only when the connection is not an Access database; for Access, a
        ' message built from table entries 15231 and 15505 is shown and nothing else happens.
        If _isAccessDatabase = False Then
            Dim CopiasSeguridad = New CopiaSeguridad.frmPrincipal(_dbConnection, _diskName, _procedureName, _translationLanguage)
            Dim dr As DialogResult = CopiasSeguridad.ShowDialog()
            ' The dialog is disposed right after it returns, because its result has already been
            ' copied into dr.
            CopiasSeguridad.Dispose()

            ' An OK result from the backup window carries through: this form also sets OK as its
            ' own result and closes, so whoever showed it sees OK.
            If dr = System.Windows.Forms.DialogResult.OK Then
                ' Tomamos las acciones necesarias
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Else
            Dim Resp = MsgBox(StringTable.Leer(15231),
                              vbInformation,
                              StringTable.Leer(15505))
        End If
    End Sub
    Private Sub OpenRoomCreatorClick(sender As System.Object, e As System.EventArgs) Handles btnSalones.Click, lblSalones.Click
        Dim Salones As New CrearSalones.frmNuevoSalon(_dbConnection, _diskName, _procedureName, _translationLanguage, False)
        Salones.Show()
    End Sub

    Private Sub OpenCompanyDataClick(sender As System.Object, e As System.EventArgs) Handles btnDatosEmpresa.Click, lblDatosEmpresa.Click
        Dim Empresa As New DatosdelaEmpresa.frmPrincipal(_dbConnection, _diskName, _procedureName, _translationLanguage)
        Empresa.Show()
    End Sub


    Private Sub OpenRegionalSettingsClick(sender As System.Object, e As System.EventArgs) Handles btnConfRegional.Click, lblConfRegional.Click
        Dim ConfiguracionRegional As New ConfiguracionRegional.frmPrincipal(_dbConnection, _diskName, _procedureName, _translationLanguage)
        ConfiguracionRegional.Show()
    End Sub


    Private Sub OpenTicketDesignClick(sender As System.Object, e As System.EventArgs) Handles btnDisenoTicket.Click, lblDisenoTicket.Click
        Dim DisenoticketW As New DisenoTicket.frmPrincipal(_dbConnection, _diskName, _procedureName, _translationLanguage)
        DisenoticketW.Show()
    End Sub

    Private Sub OpenCashDrawerSettingsClick(sender As System.Object, e As System.EventArgs) Handles btnCajetin.Click, lblCajetin.Click
        Dim Cajetin As New ConfiguracionCajetin.frmPrincipal(_dbConnection, _diskName, _procedureName, _translationLanguage)
        Cajetin.Show()
    End Sub


    Private Sub CopyConfigFileClick(sender As System.Object, e As System.EventArgs)
        ' Copies the file named by table entry 15542 from the _backupFilePath prefix into the
        ' startup folder, overwriting any existing copy; if the source does not exist nothing
        ' happens.
        If File.Exists(_backupFilePath & StringTable.Leer(15542)) Then
            File.Copy(_backupFilePath & StringTable.Leer(15542), Path.Combine(Application.StartupPath, Path.GetFileName(_backupFilePath & StringTable.Leer(15542))), True)
        End If
    End Sub


    ''' <summary>
    ''' Same copy as CopyConfigFileClick, wired to the server images button and label;
    ''' _backupFilePath is joined to entry 15542 by plain concatenation, so any separator must
    ''' already be part of one of them, and the target keeps only the file name.
    ''' </summary>
    Private Sub CopyBackupFileClick(sender As System.Object, e As System.EventArgs) Handles btnImagenesServidor.Click, lblImagenesServidor.Click
        If File.Exists(_backupFilePath & StringTable.Leer(15542)) Then
            File.Copy(_backupFilePath & StringTable.Leer(15542), Path.Combine(Application.StartupPath, Path.GetFileName(_backupFilePath & StringTable.Leer(15542))), True)
        End If
    End Sub


    Private Sub ImportDataClick(sender As System.Object, e As System.EventArgs) Handles btnImportarDatos.Click, lblImportarDatos.Click
        ' The import window receives the connection held by _connectionManager rather than
        ' _dbConnection, together with the colorizer and resizer.
        Dim ImportarForm = New frmImportaDatos(_connectionManager._conexion, _colorizer, _resizer)
        Dim dr As DialogResult = ImportarForm.ShowDialog()
        ImportarForm.Dispose()
    End Sub

    Private Sub ShowDatabaseWarningClick(sender As System.Object, e As System.EventArgs) Handles btnSqlServer.Click, lblSqlServer.Click
        Dim SQLServer = New frmAvisoBaseDatos(_dbConnection, _diskName, _procedureName, _resizer, _translationLanguage)
        Dim dr As DialogResult = SQLServer.ShowDialog()
        SQLServer.Dispose()
    End Sub

    Private Sub OpenLanguageSwitchClick(sender As System.Object, e As System.EventArgs) Handles btnIdioma.Click, lblIdioma.Click
        Dim Idiomas As New CambioIdiomas.frm_Idiomas(_dbConnection, _diskName, _procedureName, _resizer, _translationLanguage)
        Idiomas.Show()
    End Sub


    Private Sub OpenChangePasswordClick(sender As System.Object, e As System.EventArgs) Handles btnPwdDirector.Click, lblPwdDirector.Click
        ' The password window takes the form's original width and height instead of the resizer,
        ' and no translation language.
        Dim _cambioPwd As New frm_CambioPWDireccion(_dbConnection, _originalWidth, _originalHeight, _diskName, _procedureName)
        _cambioPwd.Show()
    End Sub

    Private Sub OpenUserPermissionsClick(sender As System.Object, e As System.EventArgs) Handles btnPermisosUsuario.Click, lblPermisosUsuario.Click
        Dim Usuarios As New PermisosUsuarios.frmPrincipal(_dbConnection, _diskName, _procedureName, _resizer, _translationLanguage)
        Usuarios.Show()
    End Sub

    Private Sub OpenPermissionOptionsClick(sender As System.Object, e As System.EventArgs) Handles btnPermisosPrograma.Click, lblPermisosPrograma.Click
        Dim PermisosPrograma As New Permisos.frmPermisosAdministracion(_dbConnection, _diskName, _procedureName, _translationLanguage)
        PermisosPrograma.Show()
    End Sub

    Private Sub SelectEmployeesClick(sender As System.Object, e As System.EventArgs) Handles btnEmpleadosTerminal.Click, lblEmpleadosTerminal.Click
        Dim Empleados As New frmSelEmpleados(_dbConnection, _diskName, _procedureName, _translationLanguage)
        Dim dr As DialogResult = Empleados.ShowDialog()
        Empleados.Dispose()
    End Sub
    ''' <summary>
    ''' Stores the kitchen font size with two GrabacionBD calls in order: first the fixed entry
    ''' 15555, then a string that places the selector value between entries 15672 and 10181. For a
    ''' selector value of 125, the second argument is entry 15672, then "125", then entry 10181.
    ''' </summary>
    Private Sub SaveKitchenFontSize()

        _connectionManager.GrabacionBD(StringTable.Leer(15555))
        Dim serrores As Integer = _connectionManager.GrabacionBD(StringTable.Leer(15672) + CStr(SelectorTamCocina.Value) + StringTable.Leer(10181))

    End Sub


#End Region

    Private Sub UpdateFontSizeLabel(sender As System.Object, e As System.EventArgs) Handles SelectorTamCocina.ValueChanged
        ' The selector holds tenths, so the label shows the value divided by ten with one decimal;
        ' a value of 125 displays as 12.5, with the decimal separator of the current culture.
        lblTamLetraCocina.Text = FormatNumber(SelectorTamCocina.Value / 10, 1)
    End Sub

    Private Sub SaveFontSizeClick(sender As System.Object, e As System.EventArgs) Handles btnAceptarLetra.Click
        ' Saving runs before the confirmation box, so the message appears only after both
        ' GrabacionBD calls have returned.
        SaveKitchenFontSize()
        Dim Resp = MsgBox(StringTable.Leer(15816),
                         vbOKOnly,
                         StringTable.Leer(15968))
    End Sub

    Private Sub HighlightPreviewPanel(sender As System.Object, e As System.EventArgs) Handles btnLetraCocina.Click, lblLetraCocina.Click
        ' Shows the kitchen font panel with a yellow background; nothing in these handlers hides
        ' it again.
        frLetraCocina.BackColor = Color.Yellow
        frLetraCocina.Visible = True
    End Sub

    Private Sub OpenQrCodeClick(sender As System.Object, e As System.EventArgs) Handles btnCodigoQR.Click, lblCodigoQR.Click
        Dim CodigoQR As New CodigoQR.frmPrincipal(_dbConnection, _diskName, _procedureName, _translationLanguage)
        CodigoQR.Show()
    End Sub


    Private Sub StartProcessAndCloseClick(sender As System.Object, e As System.EventArgs) Handles btnCierreAño.Click, lblCierreAño.Click
        ' The program path is the startup folder joined with entry 16324 by plain concatenation;
        ' if that file is missing, the click does nothing and the form stays open.
        If File.Exists(Application.StartupPath & StringTable.Leer(16324)) Then
            Dim Proceso = New Process()
            Proceso.StartInfo.FileName = Application.StartupPath & StringTable.Leer(16324)
            Dim EventoLanzado As Boolean = Proceso.Start
            ' This form closes with OK right after Start, without waiting for the launched
            ' process.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub RunProgramAndCloseClick(sender As System.Object, e As System.EventArgs) Handles btnOtros.Click, lblOtros.Click
        ' Same pattern as the year close handler, but it uses entry 16013 and the shared
        ' Process.Start overload.
        If File.Exists(Application.StartupPath & StringTable.Leer(16013)) Then
            Dim Process As Process = Process.Start(Application.StartupPath & StringTable.Leer(16013))
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub OpenAutoChargePermissionsClick(sender As System.Object, e As System.EventArgs) Handles btnCash.Click, lblCash.Click
        Dim Cash As New Permisos.frmPermisosAutocobro(_dbConnection, _diskName, _procedureName, _translationLanguage)
        Cash.Show()
    End Sub

    Private Sub ApplyButtonColors(sender As System.Object, e As System.EventArgs) Handles btnCocina1.Click, btnCocina2.Click, btnCocina3.Click
        ' All three kitchen buttons are first reset to the normal background, so only the clicked
        ' one keeps the focus colour. Because sender is typed Object, BackColor and Tag are
        ' resolved by late binding, and the handler relies on sender being one of these buttons.
        btnCocina1.BackColor = _colorizer.ObtenercolorFondoBoton
        btnCocina2.BackColor = _colorizer.ObtenercolorFondoBoton
        btnCocina3.BackColor = _colorizer.ObtenercolorFondoBoton
        sender.BackColor = _colorizer.ObtenerColor_Foco

        ' Two GrabacionBD calls run in order: the fixed entry 16053, then the clicked button's Tag
        ' placed between entries 16172 and 16321. A button tagged "2" gives entry 16172 & "2" &
        ' entry 16321.
        Dim sErrores As Integer = _connectionManager.GrabacionBD(StringTable.Leer(16053))
        _connectionManager.GrabacionBD(StringTable.Leer(16172) & sender.Tag & StringTable.Leer(16321))
    End Sub

    Private Sub RestartApplicationProcess(sender As Object, e As EventArgs) Handles cmdAsistenteIA.Click
        ' Restarts a helper program, and does nothing unless the file at the startup folder plus
        ' entry 16351 exists.
        Dim exePath As String = Application.StartupPath & StringTable.Leer(16351)

        If File.Exists(exePath) Then
            Dim nombreProceso As String = StringTable.Leer(16408)

            ' Buscamos si hay alguna instancia del proceso
            Dim procesos As Process() = Process.GetProcessesByName(nombreProceso)

            ' Si hay alguna instancia, terminamos el proceso
            For Each proceso As Process In procesos
                ' Each running process whose name matches entry 16408 is killed and waited on. Any
                ' exception, such as from a process that exits on its own before Kill, is
                ' swallowed, so one failure does not stop the loop over the remaining instances.
                Try
                    proceso.Kill()
                    proceso.WaitForExit()
                Catch ex As Exception

                End Try
            Next


            ' Espera para asegurarse de que el proceso se haya cerrado completamente
            Thread.Sleep(1000)

            ' After the one second pause, a single new instance is started with an empty argument
            ' string, and it is not tracked after Start.
            Dim parameters As String = ""

            Dim nuevoProceso As New Process()
            nuevoProceso.StartInfo.FileName = exePath
            nuevoProceso.StartInfo.Arguments = parameters
            Dim EventoLanzado As Boolean = nuevoProceso.Start()

        End If
    End Sub

End Class
