' Builds the configuration menu form: both constructors wire up the connection, the colour and
' resize helpers and the parameter table name `_bd` before calling `lanzarPrincipal`. On load,
' `PantallaInicial` lays out the panels, applies `Restricciones`, reads the kitchen font size and
' highlights the current user's kitchen button. Almost every menu button opens another module's
' form and passes it the same connection, disk, proc and language values. Module forms obtained
' through `Instance` are shown modeless, while forms created with `New` are usually shown modally
' and disposed afterwards. The kitchen font size is stored as the single `ValorLetraCocina` row of
' the parameter table.
Imports System.IO
Imports System.Data.OleDb
Imports UtilidadesNet

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses a connection supplied by the caller. The helpers need `_diskName` and `_proc`, so those
    ''' are assigned first. `AbroConexionInformes` and `obtenerNombreBD` both run before
    ''' `lanzarPrincipal`. `_databaseIsAccess` is not set here, so `RunBackup` will open the backup
    ''' form unless that flag is set elsewhere.
    ''' </summary>
    Public Sub New(conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)

        _dataConnection = conexion
        _connectionHelper = New ConexionNet(_dataConnection)
        Me._diskName = disco
        Me._proc = proc

        ' The colour helper is keyed by assembly name plus the form's full type name, for example
        ' "AssemblyName.Namespace.frmPrincipal", so each form can look up its own colours.
        _colorHelper = New UtilidadesNet.ColorearNet(_dataConnection, _diskName, _proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType.ToString)
        _resizeHelper = New UtilidadesNet.RedimensionarNet(_dataConnection, _diskName, _proc)
        Me._idioma = idiomaTrad

        ' `_bd` is the parameter table name, formed by joining disk and proc. `GetKitchenFontSize`
        ' reads from it, and `SaveKitchenFontSize` rebuilds the same name directly from
        ' `_diskName` and `_proc`.
        _bd = _diskName & _proc

        AbroConexionInformes()

        _nombreBD = obtenerNombreBD()

        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' Used when no connection is supplied: it resolves disk and proc itself, opens its own
    ''' connection and reads the language from the database.
    ''' </summary>
    Public Sub New()

        ' Everything below uses _diskName and _proc, so this call must come first.
        ObtenerDisco_Procesador(_diskName, _proc)

        _connectionHelper = ConexionNet.AbrirConexion
        ' The form's connection is the helper's own `_conexion`, so both refer to one connection
        ' object.
        _dataConnection = _connectionHelper._conexion

        _resizeHelper = New UtilidadesNet.RedimensionarNet(_dataConnection, _diskName, _proc)

        _colorHelper = New UtilidadesNet.ColorearNet(_dataConnection, _diskName, _proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType.ToString)
        _bd = _diskName & _proc

        AbroConexionInformes()

        _nombreBD = obtenerNombreBD()

        ' Defaults to Spanish. It then looks up the `TipoIdiomas` row whose `NomIdioma` equals the
        ' application's product name. A missing row or a null `FicheroTrad` keeps "Español".
        _idioma = "Español"
        Dim xdr As DataTableReader
        xdr = _connectionHelper.ConsultaBD_DataTableReader("SELECT * FROM TipoIdiomas Where NomIdioma = '" & Application.ProductName & "'")
        If xdr.Read Then
            Me._idioma = IIf(IsDBNull(xdr.Item("FicheroTrad")), "Español", xdr.Item("FicheroTrad"))
        End If


        ' The connection string is lowercased before the test, so "Users" or "ADMIN" also set the
        ' flag. The flag makes `RunBackup` refuse with a message instead of opening the backup
        ' form.
        If LCase(_dataConnection.ConnectionString).Contains("users") Or LCase(_dataConnection.ConnectionString).Contains("admin") Then
            _databaseIsAccess = True
        End If

        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' Replaces `_connectionHelper` with a new `ConexionNet` over the same connection before
    ''' building the screen. In the parameterless constructor, this means the helper from
    ''' `AbrirConexion` is used only during construction.
    ''' </summary>
    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles Me.Load

        _connectionHelper = New ConexionNet(_dataConnection)
        PantallaInicial()
        LineaHorizontal1.ColorLinea = _colorHelper.ObtenerColor_Barras
    End Sub

    ''' <summary>
    ''' Returns `ValParametro` from the first `ValorLetraCocina` row, ordered by `IdProyParametros`.
    ''' It returns "999" when there is no row or the value is null. The string is converted
    ''' implicitly when the caller assigns it to `SelectorTamCocina.Value`.
    ''' </summary>
    Private Function GetKitchenFontSize() As String
        Dim dato As String = "999"
        Dim SqlParam As String = "SELECT * FROM " & _bd & " WHERE NomParametro='ValorLetraCocina'  ORDER BY IdProyParametros"
        Dim xDtr As DataTableReader = _connectionHelper.ConsultaBD_DataTableReader(SqlParam)
        If xDtr.Read Then
            If Not IsDBNull(xDtr("ValParametro")) Then dato = xDtr("ValParametro")
        End If
        xDtr.Close()
        Return dato
    End Function

    ''' <summary>
    ''' Must run after the constructor has set `_nombreBD`, because both the panel choice and the
    ''' commercial name depend on it.
    ''' </summary>
    Public Sub PantallaInicial()

        ' A database name containing "MelsaRex" moves the MelsaRex panel into the TPV panel's place
        ' and hides the TPV panel.
        If _nombreBD.Contains("MelsaRex") Then
            PanelMelsaRex.Location = PanelTPV.Location
            PanelTPV.Visible = False
            PanelMelsaRex.Visible = True

            lblNomComercialGS.Text = Me.GetCommercialName

        Else
            Label1.Text = Me.GetCommercialName
        End If


        Me.Restricciones()

        ' Anchors the bottom separator 20 pixels above the bottom of the primary screen's working
        ' area. For example, a working height of 1040 and a separator height of 10 give `Top` =
        ' 1010.
        SeparacionInferior.Top = Screen.PrimaryScreen.WorkingArea.Height - SeparacionInferior.Size.Height - 20
        Label16.Left = PictureBox4.Left + PictureBox4.Width

        ' The selector passes through 78 before taking the stored value. Each actual change raises
        ' `ValueChanged`, which rewrites `lblTamLetraCocina`.
        SelectorTamCocina.Value = 78
        SelectorTamCocina.Value = GetKitchenFontSize()

        Dim Letra As Integer = 1
        ' Reads the logged-in user's `letracocina` by `frmlogin.Id_Usuario`. A missing row or null
        ' value leaves 1, and any value outside 1–3 also highlights button 1.
        Dim xdr As DataTableReader = _connectionHelper.ConsultaBD_DataTableReader("SELECT * FROM Usuarios WHERE idUsuario=" & frmlogin.Id_Usuario)
        If xdr.Read Then
            Letra = IIf(IsDBNull(xdr("letracocina")), 1, xdr("letracocina"))
        End If
        xdr.Close()

        Select Case Letra
            Case 1 : btnCocina1.BackColor = _colorHelper.ObtenerColor_Foco
            Case 2 : btnCocina2.BackColor = _colorHelper.ObtenerColor_Foco
            Case 3 : btnCocina3.BackColor = _colorHelper.ObtenerColor_Foco
            Case Else : btnCocina1.BackColor = _colorHelper.ObtenerColor_Foco
        End Select

    End Sub

    ''' <summary>
    ''' Maps the listed test database names to display names, for example "Pruebas_ClienteB" gives
    ''' "Restaurante Ejemplo B". Any other name is returned unchanged.
    ''' </summary>
    Friend Function GetCommercialName() As String

        Dim retorno As String = _nombreBD
        Select Case retorno

            Case "Pruebas_ClienteA"
                retorno = "Restaurante Ejemplo A"
            Case "Pruebas_ClienteB"
                retorno = "Restaurante Ejemplo B"
            Case "Pruebas_ClienteC"
                retorno = "Restaurante Ejemplo C"
            Case "Pruebas_ClienteD"
                retorno = "Restaurante Ejemplo D"
            Case "Pruebas_ClienteE"
                retorno = "Restaurante Ejemplo E"
            Case "Pruebas_ClienteF"
                retorno = "Restaurante Ejemplo F"

            Case Else

        End Select

        Return retorno

    End Function


#Region ";::::::::::::PARAMETRIZACIONES::::::::::::"

    ''' <summary>
    ''' Runs only when the connection string contains "users". Unlike the constructor's check, this
    ''' one is case-sensitive. When `SistemaGlobal` has a row, it shows the server-images button and
    ''' label and stores the folder path, with null becoming "". With no row, their visibility stays
    ''' as the designer set it.
    ''' </summary>
    Public Sub Restricciones()

        If _dataConnection.ConnectionString.Contains("users") Then

            Dim consulta As String = "SELECT * FROM SistemaGlobal"
            Dim xdr As DataTableReader = _connectionHelper.ConsultaBD_DataTableReader(consulta)
            If xdr.Read Then
                btnImagenesServidor.Visible = True
                lblImagenesServidor.Visible = True
                _imagenesServidor = IIf(IsDBNull(xdr.Item("ImagenesServidor")), "", xdr.Item("ImagenesServidor"))
            End If
            xdr.Close()

        End If

    End Sub

#End Region ';===================================================================================== PARAMETRIZACIONES

#Region ";:::::::::::::::::::::::::: Acciones Botones | Menu Principal ::::::::::::::::::::::::::"

    ''' <summary>
    ''' Closing with `Cancel` tells whoever showed this form modally that nothing was completed.
    ''' </summary>
    Private Sub HandleCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles bt_salir.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub HandleEmptyEventOne(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub HandleEmptyPaintOne(ByVal sender As Object, ByVal e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Like most module openers, it gets the form through the module's `Instance` factory and shows
    ''' it modeless, so this menu stays usable.
    ''' </summary>
    Private Sub OpenEmployees(ByVal sender As Object, ByVal e As EventArgs)
        Dim FrmEmpleados As Empleados.frmPrincipal = Empleados.frmPrincipal.Instance(_dataConnection, _diskName, _proc, _idioma)
        FrmEmpleados.Show()
    End Sub

    Private Sub HandleEmptyEventTwo(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub HandleEmptyEventThree(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub HandleEmptyEventFour(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub HandleEmptyEventFive(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub HandleEmptyEventSix(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub OpenPrinters(ByVal sender As Object, ByVal e As EventArgs) Handles btnImpresoras.Click, lblImpresoras.Click
        ' The Printers module's factory takes an extra `False` argument that the other `Instance`
        ' calls here do not.
        Dim frmIMP As Impresoras.frmPrincipal = Impresoras.frmPrincipal.Instance(_dataConnection, _diskName, _proc, _idioma, False)
        frmIMP.Show()
    End Sub

    Private Sub OpenSchedule(ByVal sender As Object, ByVal e As EventArgs) Handles btnHorario.Click, lblHorario.Click
        Dim FrmHorario As Horario.frmPrincipal = Horario.frmPrincipal.Instance(_dataConnection, _diskName, _proc, _idioma)
        FrmHorario.Show()
    End Sub

    Private Sub HandleEmptyEventSeven(ByVal sender As Object, ByVal e As EventArgs) Handles lblConexionRed.Click, btnConexionRed.Click

    End Sub

    Private Sub OpenPriceIncrease(ByVal sender As Object, ByVal e As EventArgs) Handles btnAumentoPrecio.Click, lblAumentoPrecio.Click
        Dim FrmAumento As AumentoPrecio.frmPrincipal = AumentoPrecio.frmPrincipal.Instance(_dataConnection, _diskName, _proc, _idioma)
        FrmAumento.Show()
    End Sub

    ''' <summary>
    ''' The backup form is modal and disposed after it closes. If it returns `OK`, this menu also
    ''' closes with `OK`, passing the result to its own caller.
    ''' </summary>
    Private Sub RunBackup(ByVal sender As Object, ByVal e As EventArgs) Handles btnCopiaSeguridad.Click, lblCopiaSeguridad.Click

        If Not _databaseIsAccess Then

            Dim FrmCopiaSeguridad As New CopiaSeguridad.frmPrincipal(_dataConnection, _diskName, _proc, _idioma)
            Dim frmResult = FrmCopiaSeguridad.ShowDialog()
            FrmCopiaSeguridad.Dispose()

            If frmResult = DialogResult.OK Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If

        Else
            Dim RetornoMsgBox As MsgBoxResult = MsgBox("No Permitido", MsgBoxStyle.Information, "Mensaje")
            ' No estan accesibles is La opcion de Copia de Seguridad desde Usuarios
        End If

    End Sub

    Private Sub OpenCreateRooms(ByVal sender As Object, ByVal e As EventArgs) Handles btnSalones.Click, lblSalones.Click
        Dim FrmCreaSalones As CrearSalones.frmNuevoSalon = CrearSalones.frmNuevoSalon.Instance(_dataConnection, _diskName, _proc, _idioma, False)
        FrmCreaSalones.Show()
    End Sub

    Private Sub OpenCompanyData(ByVal sender As Object, ByVal e As EventArgs) Handles btnDatosEmpresa.Click, lblDatosEmpresa.Click
        Dim FrmDatosEmpresas As DatosdelaEmpresa.frmPrincipal = DatosdelaEmpresa.frmPrincipal.Instance(_dataConnection, _diskName, _proc, _idioma)
        FrmDatosEmpresas.Show()
    End Sub

    Private Sub OpenRegionalSettings(ByVal sender As Object, ByVal e As EventArgs) Handles btnConfRegional.Click, lblConfRegional.Click
        Dim FrmConfRegional As ConfiguracionRegional.frmPrincipal = ConfiguracionRegional.frmPrincipal.Instance(_dataConnection, _diskName, _proc, _idioma)
        FrmConfRegional.Show()
    End Sub

    Private Sub OpenChangePassword(ByVal sender As Object, ByVal e As EventArgs) Handles lblPwdDirector.Click, btnPwdDirector.Click
        ' A new password form is built on every click and receives the base width and height used
        ' for resizing.
        Dim FrmPasswordDir As New frm_CambioPWDireccion(_dataConnection, _formWidthBase, _formHeightBase, _diskName, _proc)
        FrmPasswordDir.Show()
    End Sub

    Private Sub OpenTicketDesign(ByVal sender As Object, ByVal e As EventArgs) Handles btnDisenoTicket.Click, lblDisenoTicket.Click
        Dim FrmDisenoTicket As DisenoTicket.frmPrincipal = DisenoTicket.frmPrincipal.Instance(_dataConnection, _diskName, _proc, _idioma)
        FrmDisenoTicket.Show()
    End Sub

    Private Sub HandleEmptyEventEight(ByVal sender As Object, ByVal e As EventArgs) Handles lblEnvioInformes.Click

    End Sub

    ''' <summary>
    ''' Three controls open the same cash-drawer settings form, including the report-sending button
    ''' `bt_envioinforme`.
    ''' </summary>
    Private Sub OpenCashDrawerSettings(ByVal sender As Object, ByVal e As EventArgs) Handles btnCajetin.Click, bt_envioinforme.Click, lblCajetin.Click
        Dim FrmCajetines As ConfiguracionCajetin.frmPrincipal = ConfiguracionCajetin.frmPrincipal.Instance(_dataConnection, _diskName, _proc, _idioma)
        FrmCajetines.Show()
    End Sub

    ''' <summary>
    ''' Has the same body as `CopyDatabaseBackup` but no `Handles` clause.
    ''' </summary>
    Private Sub CopyDatabaseFile(ByVal sender As Object, ByVal e As EventArgs)

        If Directory.Exists(_imagenesServidor) Then
            For Each fichero As String In Directory.GetFiles(_imagenesServidor, "*.*")
                File.Copy(fichero, Path.Combine(Application.StartupPath, Path.GetFileName(fichero)), True)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Copies every file in the `_imagenesServidor` folder into the application's startup folder,
    ''' overwriting same-named files. When the path is empty or the folder does not exist, nothing
    ''' is copied. The path is only filled in by `Restricciones`.
    ''' </summary>
    Private Sub CopyDatabaseBackup(ByVal sender As Object, ByVal e As EventArgs) Handles btnImagenesServidor.Click, lblImagenesServidor.Click

        If Directory.Exists(_imagenesServidor) Then
            For Each fichero As String In Directory.GetFiles(_imagenesServidor, "*.*")
                File.Copy(fichero, Path.Combine(Application.StartupPath, Path.GetFileName(fichero)), True)
            Next
        End If

    End Sub

    Private Sub OpenDataImport(ByVal sender As Object, ByVal e As EventArgs) Handles btnImportarDatos.Click, lblImportarDatos.Click
        ' The import form receives the helper's connection and this form's colour and resize
        ' helpers rather than disk and proc. It is shown modally and disposed afterwards.
        Dim frmMigrar As New frmImportaDatos(_connectionHelper._conexion, _colorHelper, _resizeHelper)
        Dim frmResult = frmMigrar.ShowDialog
        frmMigrar.Dispose()
    End Sub

    Private Sub ShowDatabaseWarning(ByVal sender As Object, ByVal e As EventArgs) Handles btnSqlServer.Click, lblSqlServer.Click
        ' Shown modally, so the menu waits until the database warning is closed before disposing
        ' it.
        Dim AvisoBD2 As New frmAvisoBaseDatos(_dataConnection, _diskName, _proc, _resizeHelper, _idioma)
        AvisoBD2.ShowDialog()
        AvisoBD2.Dispose()
    End Sub

    Private Sub OpenLanguageChange(ByVal sender As Object, ByVal e As EventArgs) Handles btnIdioma.Click, lblIdioma.Click
        ' The language and user-permission forms receive `_resizeHelper` in addition to the usual
        ' values.
        Dim FrmPermisosIdiomas As CambioIdiomas.frm_Idiomas = CambioIdiomas.frm_Idiomas.Instance(_dataConnection, _diskName, _proc, _resizeHelper, _idioma)
        FrmPermisosIdiomas.Show()
    End Sub

    Private Sub HandleEmptyPaintTwo(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PanelFondo.Paint

    End Sub

    Private Sub OpenUserPermissions(ByVal sender As Object, ByVal e As EventArgs) Handles lblPermisosUsuario.Click, btnPermisosUsuario.Click
        Dim FrmPermisosUsuarios As PermisosUsuarios.frmPrincipal = PermisosUsuarios.frmPrincipal.Instance(_dataConnection, _diskName, _proc, _resizeHelper, _idioma)
        FrmPermisosUsuarios.Show()
    End Sub

    Private Sub OpenPermissionOptions(ByVal sender As Object, ByVal e As EventArgs) Handles lblPermisosPrograma.Click, btnPermisosPrograma.Click

        Dim FrmPermisosProgr As Permisos.frmPermisosAdministracion = Permisos.frmPermisosAdministracion.Instance(_dataConnection, _diskName, _proc, _idioma)
        FrmPermisosProgr.Show()

    End Sub

    Private Sub OpenEmployeeSelector(ByVal sender As Object, ByVal e As EventArgs) Handles lblEmpleadosTerminal.Click, btnEmpleadosTerminal.Click
        Dim FrmEmpleadosSalon As New frmSelEmpleados(_dataConnection, _diskName, _proc, _idioma)
        Dim frmResult = FrmEmpleadosSalon.ShowDialog
        FrmEmpleadosSalon.Dispose()
    End Sub

    Private Sub UpdateKitchenFontLabel(ByVal sender As Object, ByVal e As EventArgs) Handles SelectorTamCocina.ValueChanged
        ' The selector holds tenths. For example, 78 is shown as 7.8, using the current culture's
        ' decimal separator.
        lblTamLetraCocina.Text = FormatNumber((SelectorTamCocina.Value / 10), 1)
    End Sub

    ''' <summary>
    ''' Deletes every `ValorLetraCocina` row and then inserts one with the selector value, so reads
    ''' find a single row. If the insert fails after the delete, no row remains and
    ''' `GetKitchenFontSize` falls back to "999".
    ''' </summary>
    Private Sub SaveKitchenFontSize()

        _connectionHelper.GrabacionBD("DELETE FROM " & _diskName & _proc & " WHERE NomParametro='ValorLetraCocina'")
        Dim Ok As Integer = _connectionHelper.GrabacionBD("INSERT INTO " & _diskName & _proc & " (NomParametro,ValParametro) VALUES ('ValorLetraCocina'," & SelectorTamCocina.Value & ")")

    End Sub

    ''' <summary>
    ''' Saves immediately and then confirms. The stored value is what `GetKitchenFontSize` returns
    ''' the next time the screen is built.
    ''' </summary>
    Private Sub ApplyKitchenFontSize(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptarLetra.Click
        SaveKitchenFontSize()
        Dim retorno As MsgBoxResult = MsgBox("La letra Cocina se aplicará a partir de ahora mismo", MsgBoxStyle.OkOnly, "Configuracion Letra Cocina")
    End Sub

    Private Sub ShowKitchenLetterFrame(ByVal sender As Object, ByVal e As EventArgs) Handles lblLetraCocina.Click, btnLetraCocina.Click
        ' Only shows the kitchen font frame. The value is saved separately by `btnAceptarLetra`.
        frLetraCocina.BackColor = Color.Yellow
        frLetraCocina.Visible = True

    End Sub

    Private Sub OpenQrCode(ByVal sender As Object, ByVal e As EventArgs) Handles lblCodigoQR.Click, btnCodigoQR.Click
        ' Opened modeless through the `Instance` factory, like the other module screens.
        Dim FrmCodigoQR As CodigoQR.frmPrincipal = CodigoQR.frmPrincipal.Instance(_dataConnection, _diskName, _proc, _idioma)
        FrmCodigoQR.Show()
    End Sub


#End Region ';############################################################################## Fin Botones_MenuPrincipal


End Class
