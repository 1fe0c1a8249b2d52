' Event handlers for the main maintenance form: buttons open each catalogue's form, obtained
' through that form type's shared Instance method with the same five fields (_connection, _disco,
' _processor, _resizer, _idioma). Two layout methods move buttons into new positions, and extra
' buttons appear only when _allowedModules contains "PackServicios". The import button shows a
' modal menu and routes its SolicitudDocumento event to HandleDocumentRequest, which opens import
' dialogs owned by that menu through _activeMenu. The assistant button stops any running CambioBD
' processes and starts a new one.
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves buttons along a chain, so order matters: each location is read before a later line
    ''' overwrites it.
    ''' </summary>
    Private Sub SwapButtonPositions()

        ' MenuButton4's position is read here before MenuButton4 is moved to MenuButton2's spot
        ' further down.
        ArrangementsButton.Location = MenuButton4.Location
        ' MenuButton5 takes TemplatesButton's old spot; TemplatesButton then takes BooksButton's,
        ' BooksButton takes CloseButton's, and CloseButton takes MenuButton10's.
        MenuButton5.Location = TemplatesButton.Location
        TemplatesButton.Location = BooksButton.Location
        BooksButton.Location = CloseButton.Location
        CloseButton.Location = MenuButton10.Location
        ' MenuButton8 takes ColorsButton's old spot before ColorsButton moves to BrandsButton's,
        ' and BrandsButton is moved only afterwards, to ExitButton2's.
        MenuButton8.Location = ColorsButton.Location
        ColorsButton.Location = BrandsButton.Location
        MenuButton4.Location = MenuButton2.Location
        BrandsButton.Location = ExitButton2.Location

        'Mostrar solo si contiene permisos
        If _allowedModules.Contains("PackServicios") = True Then
            'Mover Productos
            AuthorsButton.Location = MenuButton5.Location
            ' AuthorsButton now sits where MenuButton5 was just placed and replaces it there.
            MenuButton5.Visible = False
            AuthorsButton.Visible = True
            'Mover Secundarios
            GenresButton.Location = ArrangementsButton.Location
            ArrangementsButton.Visible = False
            GenresButton.Visible = True
            'Mostrar otros botones
            OptionButtonD.Visible = True
            ' Only Left changes, so OptionButtonD keeps its own Top and lines up with
            ' ColorsButton's new column.
            OptionButtonD.Left = ColorsButton.Left

            LanguagesButton.Visible = True
            ' LanguagesButton likewise keeps its Top and aligns with MenuButton8's new column.
            LanguagesButton.Left = MenuButton8.Left
            ImportButton.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Repeats the three main-button moves of SwapButtonPositions in the same order; calling both
    ''' moves those buttons twice.
    ''' </summary>
    Private Sub ShiftButtonPositions()
        'Mover Principales
        TemplatesButton.Location = BooksButton.Location
        BooksButton.Location = CloseButton.Location
        CloseButton.Location = MenuButton10.Location

    End Sub


#Region "Eventos"
    Private Sub OpenSizes(sender As Object, e As EventArgs) Handles MenuButton4.Click

        ' Each Open handler shows the form returned by Instance and keeps no reference to it here.
        With Tallas.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
            .Show()
        End With

    End Sub

    Private Sub OpenColors(sender As Object, e As EventArgs) Handles ColorsButton.Click
        With Colores.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
            .Show()
        End With

    End Sub

    Private Sub OpenArrangements(sender As Object, e As EventArgs) Handles ArrangementsButton.Click
        With Arreglos.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
            .Show()
        End With

    End Sub

    Private Sub OpenSections(sender As Object, e As EventArgs) Handles BooksButton.Click

        Dim monSec As Secciones.frm_Principal
        monSec = Secciones.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
        monSec.Show()

    End Sub

    Private Sub OpenPaymentMethods(sender As Object, e As EventArgs) Handles TemplatesButton.Click

        With FormasPago.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
            .Show()
        End With

    End Sub

    Private Sub OnPanelPaint(sender As Object, e As PaintEventArgs) Handles ContentPanel.Paint
    End Sub

    ''' <summary>
    ''' Wired by no Handles clause here; sender must be a Control, or DirectCast throws
    ''' InvalidCastException.
    ''' </summary>
    Private Sub SetTransparentBackground(sender As Object, e As PaintEventArgs)

        DirectCast(sender, Control).BackColor = Color.Transparent
    End Sub

    Private Sub OpenSeasons(sender As Object, e As EventArgs) Handles MenuButton8.Click

        With Temporadas.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
            .Show()
        End With

    End Sub

    Private Sub OpenGender(sender As Object, e As EventArgs) Handles GenresButton.Click

        With Genero.frmPrincipal.Instance(_connection, _disco, _processor, _resizer, _idioma)
            .Show()
        End With

    End Sub


    Private Sub OpenAuthors(sender As Object, e As EventArgs) Handles AuthorsButton.Click

        With Autor.frmPrincipal.Instance(_connection, _disco, _processor, _resizer, _idioma)
            .Show()
        End With

    End Sub

    Private Sub OpenPublishers(sender As Object, e As EventArgs) Handles OptionButtonD.Click

        With Editorial.frmPrincipal.Instance(_connection, _disco, _processor, _resizer, _idioma)
            .Show()
        End With

    End Sub

    Private Sub OpenLanguages(sender As Object, e As EventArgs) Handles LanguagesButton.Click


        With Lengua.frmPrincipal.Instance(_connection, _disco, _processor, _resizer, _idioma)
            .Show()
        End With

    End Sub

    Private Sub OpenBreeds(sender As Object, e As EventArgs) Handles BreedsButton.Click

        With Razas.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
            .Show()
        End With

    End Sub

    Private Sub RestartApplication(sender As Object, e As EventArgs) Handles AssistantButton.Click
        ' Nothing happens unless CambioBD.exe is in the application's startup folder.
        Dim gsRutaCambioBD As String = IO.Path.Combine(Application.StartupPath, "CambioBD.exe")

        If IO.File.Exists(gsRutaCambioBD) Then
            Dim NOMBREPROCESO As String = "CambioBD"
            Dim procesos As Process() = Process.GetProcessesByName(NOMBREPROCESO)
            Dim proceso As Process
            Dim ex As Exception
            ' Errors are caught per process, so one process that cannot be killed or has already
            ' exited does not stop the rest.
            For Each proceso In procesos
                Try
                    proceso.Kill()
                    ' Waiting for exit keeps the old instances from still running when the new one
                    ' starts.
                    proceso.WaitForExit()
                Catch ex

                End Try
            Next
            ' A further one-second pause before the new process is launched.
            Threading.Thread.Sleep(1000)
            Dim Mensaje As String = ""
            Dim frmProceso As New Process()
            frmProceso.StartInfo.FileName = gsRutaCambioBD
            frmProceso.StartInfo.Arguments = Mensaje
            Dim respuesta As Boolean = frmProceso.Start()
            Return
        End If
    End Sub

    Private Sub ShowAssemblyName(sender As Object, e As EventArgs) Handles ActionButton.Click
        ' Shows the simple name of the assembly holding this code, not the full display name.
        DllLabel.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Name
        DllLabel.Visible = True
    End Sub

    Private Sub OpenProductMenu(sender As Object, e As EventArgs) Handles ImportButton.Click
        Dim rutas As DialogResult
        ' _activeMenu refers to the menu only while its dialog is open, so HandleDocumentRequest
        ' can use it as the owner of the import dialogs.
        Using frm As New Productos.frmMenuSinli(_resizer, _colorer)
            _activeMenu = frm
            AddHandler frm.SolicitudDocumento, AddressOf HandleDocumentRequest
            rutas = frm.ShowDialog(Me)
            ' Removing the handler before disposal keeps the menu's event from calling this form
            ' afterwards.
            RemoveHandler frm.SolicitudDocumento, AddressOf HandleDocumentRequest
            _activeMenu = Nothing
        End Using


    End Sub

    ''' <summary>
    ''' The key is the code frmMenuSinli raises: "L" (Sinli), "M" (Libmod), "C" (Campre) or "E" (Envío).
    ''' Any other value opens nothing.
    ''' </summary>
    Private Sub HandleDocumentRequest(cfProductos As String)
        ' A new connection wrapper is built on every request, even for a code that matches no
        ' case.
        Dim cnConexionBD1 As New Utilidades.ConexionBD(_connection)
        Select Case cfProductos
            Case "L"
                ' Each import dialog is modal to the menu, so the menu stays blocked until the
                ' import window closes.
                Using frmImportar As New Productos.frmImportarSinli(_connection, cnConexionBD1, "", True, _resizer, _colorer, ActionButton.Image)
                    frmImportar.ShowDialog(_activeMenu)
                End Using

            Case "M"
                ' Unlike the other three, this constructor takes no string and Boolean pair.
                Using frmImportarLibmod As New Productos.frmImportarLibmod(_connection, cnConexionBD1, _resizer, _colorer, ActionButton.Image)
                    frmImportarLibmod.ShowDialog(_activeMenu)
                End Using

            Case "C"
                Using frmImportarCampre As New Productos.frmImportarCampre(_connection, cnConexionBD1, "", True, _resizer, _colorer, ActionButton.Image)
                    Dim rutas As DialogResult = frmImportarCampre.ShowDialog(_activeMenu)
                End Using
            Case "E"
                Using frmImportarEnvio As New Productos.frmImportarEnvio(_connection, cnConexionBD1, "", True, _resizer, _colorer, ActionButton.Image)
                    Dim rutas As DialogResult = frmImportarEnvio.ShowDialog(_activeMenu)
                End Using
        End Select

    End Sub


#End Region

End Class
