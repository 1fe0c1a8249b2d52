' Adjusts which maintenance buttons the main form shows according to the `_allowedModules` value,
' and opens the matching maintenance form from another module when a button or picture is clicked.
' `UpdateButtonVisibility` compares that value against keys read from `StringBlobReader` and sets
' each button's `Visible` flag from integers read from `ByteBlobReader`. Some branches then call
' `ShiftButtonPositions` or `SwapButtonPositions` to rearrange the layout. Every open handler gets
' its form from that form's `Instance` factory, passing the same five shared fields
' (`_connection`, `_disco`, `_processor`, `_resizer`, `_idioma`), and shows it modelessly.
Imports System.Data.OleDb
Imports Support

Partial Public Class frm_Principal
    Inherits Form

    ''' <summary>
    ''' Each branch sets a button visible only when the integer stored at its offset is nonzero.
    ''' Offsets step by 4, one 32-bit value per button, so adding a button to a branch means taking
    ''' the next offset in that branch's run.
    ''' </summary>
    Private Sub UpdateButtonVisibility()

        ' The value is upper-cased before comparison, and `Select Case` takes the first case whose
        ' key matches. When no key matches, nothing here runs and every button keeps its current
        ' visibility and position.
        Select Case UCase(_allowedModules)

            Case StringBlobReader.ReadString(2233)
                ExitButton2.Visible = ByteBlobReader.ReadInt32(588) <> 0
                MenuButton2.Visible = ByteBlobReader.ReadInt32(592) <> 0
                BrandsButton.Visible = ByteBlobReader.ReadInt32(596) <> 0
                MenuButton4.Visible = ByteBlobReader.ReadInt32(600) <> 0
                MenuButton5.Visible = ByteBlobReader.ReadInt32(604) <> 0
                ColorsButton.Visible = ByteBlobReader.ReadInt32(608) <> 0
                ArrangementsButton.Visible = ByteBlobReader.ReadInt32(612) <> 0
                MenuButton8.Visible = ByteBlobReader.ReadInt32(616) <> 0
                BreedsButton.Visible = ByteBlobReader.ReadInt32(620) <> 0

            ' Same nine buttons as the branch above, but this one also moves `BreedsButton`.
            Case StringBlobReader.ReadString(2254)
                ExitButton2.Visible = ByteBlobReader.ReadInt32(632) <> 0
                MenuButton2.Visible = ByteBlobReader.ReadInt32(636) <> 0
                BrandsButton.Visible = ByteBlobReader.ReadInt32(640) <> 0
                MenuButton4.Visible = ByteBlobReader.ReadInt32(644) <> 0
                MenuButton5.Visible = ByteBlobReader.ReadInt32(648) <> 0
                ColorsButton.Visible = ByteBlobReader.ReadInt32(652) <> 0
                ArrangementsButton.Visible = ByteBlobReader.ReadInt32(656) <> 0
                MenuButton8.Visible = ByteBlobReader.ReadInt32(660) <> 0
                BreedsButton.Visible = ByteBlobReader.ReadInt32(664) <> 0
                ' `BreedsButton` is placed at `ExitButton2`'s current position, so both buttons
                ' sit in the same spot.
                Me.BreedsButton.Location = Me.ExitButton2.Location

            ' `ExitButton2` is not assigned here, so it keeps whatever visibility it had before
            ' this call.
            Case StringBlobReader.ReadString(2271)
                MenuButton2.Visible = ByteBlobReader.ReadInt32(676) <> 0
                BrandsButton.Visible = ByteBlobReader.ReadInt32(680) <> 0
                MenuButton4.Visible = ByteBlobReader.ReadInt32(684) <> 0
                MenuButton5.Visible = ByteBlobReader.ReadInt32(688) <> 0
                ColorsButton.Visible = ByteBlobReader.ReadInt32(692) <> 0
                ArrangementsButton.Visible = ByteBlobReader.ReadInt32(696) <> 0
                MenuButton8.Visible = ByteBlobReader.ReadInt32(700) <> 0
                BreedsButton.Visible = ByteBlobReader.ReadInt32(704) <> 0

            ' `ExitButton2`, `MenuButton2` and `BreedsButton` are left unchanged in this branch;
            ' only six buttons are set.
            Case StringBlobReader.ReadString(2288)
                BrandsButton.Visible = ByteBlobReader.ReadInt32(716) <> 0
                MenuButton4.Visible = ByteBlobReader.ReadInt32(720) <> 0
                MenuButton5.Visible = ByteBlobReader.ReadInt32(724) <> 0
                ColorsButton.Visible = ByteBlobReader.ReadInt32(728) <> 0
                ArrangementsButton.Visible = ByteBlobReader.ReadInt32(732) <> 0
                MenuButton8.Visible = ByteBlobReader.ReadInt32(736) <> 0

            Case StringBlobReader.ReadString(2295)
                MenuButton2.Visible = ByteBlobReader.ReadInt32(748) <> 0
                BrandsButton.Visible = ByteBlobReader.ReadInt32(752) <> 0
                MenuButton4.Visible = ByteBlobReader.ReadInt32(756) <> 0
                MenuButton5.Visible = ByteBlobReader.ReadInt32(760) <> 0
                ColorsButton.Visible = ByteBlobReader.ReadInt32(764) <> 0
                ArrangementsButton.Visible = ByteBlobReader.ReadInt32(768) <> 0
                MenuButton8.Visible = ByteBlobReader.ReadInt32(772) <> 0
                BreedsButton.Visible = ByteBlobReader.ReadInt32(776) <> 0

            ' Five different keys share this branch and get identical visibility flags. It is the
            ' only group of branches that also sets `MenuButton10`.
            Case StringBlobReader.ReadString(2312), StringBlobReader.ReadString(2333), StringBlobReader.ReadString(2358), StringBlobReader.ReadString(2194), StringBlobReader.ReadString(2377)
                MenuButton10.Visible = ByteBlobReader.ReadInt32(820) <> 0
                ExitButton2.Visible = ByteBlobReader.ReadInt32(824) <> 0
                MenuButton2.Visible = ByteBlobReader.ReadInt32(828) <> 0
                BrandsButton.Visible = ByteBlobReader.ReadInt32(832) <> 0
                MenuButton4.Visible = ByteBlobReader.ReadInt32(836) <> 0
                MenuButton5.Visible = ByteBlobReader.ReadInt32(840) <> 0
                ColorsButton.Visible = ByteBlobReader.ReadInt32(844) <> 0
                ArrangementsButton.Visible = ByteBlobReader.ReadInt32(848) <> 0
                MenuButton8.Visible = ByteBlobReader.ReadInt32(852) <> 0
                BreedsButton.Visible = ByteBlobReader.ReadInt32(856) <> 0
                ' Repositioning runs after all visibility flags are set, so it sees the final
                ' visible state of the buttons.
                ShiftButtonPositions()

            ' Only five buttons are set here. `BrandsButton`, `MenuButton4`, `MenuButton5`,
            ' `ColorsButton` and `ArrangementsButton` keep their previous visibility.
            Case StringBlobReader.ReadString(2394), StringBlobReader.ReadString(2413), StringBlobReader.ReadString(2201)
                MenuButton10.Visible = ByteBlobReader.ReadInt32(884) <> 0
                ExitButton2.Visible = ByteBlobReader.ReadInt32(888) <> 0
                MenuButton2.Visible = ByteBlobReader.ReadInt32(892) <> 0
                MenuButton8.Visible = ByteBlobReader.ReadInt32(896) <> 0
                BreedsButton.Visible = ByteBlobReader.ReadInt32(900) <> 0
                SwapButtonPositions()

            ' Matches the previous branch's flags pattern, plus a label change on `MenuButton4`.
            Case StringBlobReader.ReadString(2434)
                MenuButton10.Visible = ByteBlobReader.ReadInt32(912) <> 0
                ExitButton2.Visible = ByteBlobReader.ReadInt32(916) <> 0
                MenuButton2.Visible = ByteBlobReader.ReadInt32(920) <> 0
                MenuButton8.Visible = ByteBlobReader.ReadInt32(924) <> 0
                BreedsButton.Visible = ByteBlobReader.ReadInt32(928) <> 0
                ' `MenuButton4` is relabelled even though this branch does not assign its
                ' visibility.
                MenuButton4.Text = StringBlobReader.ReadString(2453)
                SwapButtonPositions()
        End Select

    End Sub

    ''' <summary>
    ''' There is no `Handles` clause, so this runs only if it is attached to an event by other code.
    ''' </summary>
    Private Sub OpenHelpFile(sender As Object, e As EventArgs)
        ' The file path is built from the application's startup folder and a fixed name, then
        ' handed to `Process.Start` to open.
        Call Process.Start(KeyGenerator.Combine(Application.StartupPath, StringBlobReader.ReadString(2468)))
    End Sub

    Private Sub OpenRegionalSettings(sender As Object, e As EventArgs) Handles logoPictureBox2.Click
        ' The form comes from its `Instance` factory instead of `New`, using the same connection
        ' and helper objects as this form. `Show` is modeless, so the main form stays usable while
        ' it is open.
        Dim frm_MantConfReg = ConfRegional.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
        frm_MantConfReg.Show()
    End Sub

    Private Sub ExitApplication(sender As Object, e As EventArgs) Handles ExitButton.Click
        ' Closes this main form only; any modeless forms opened from it are not closed here.
        Me.Close()
    End Sub

    Private Sub OpenClients(sender As Object, e As EventArgs) Handles CustomersButton.Click
        Dim frm_MantClien = Clientes.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
        frm_MantClien.Show()
    End Sub

    Private Sub OpenProducts(sender As Object, e As EventArgs) Handles ProductsButton.Click

        ' `Or` evaluates all four `Contains` calls even after one succeeds. `Contains` is a
        ' case-sensitive substring test on the raw value, unlike the upper-cased comparison in
        ' `UpdateButtonVisibility`.
        If _allowedModules.Contains(StringBlobReader.ReadString(2413)) Or _allowedModules.Contains(StringBlobReader.ReadString(2394)) Or _allowedModules.Contains(StringBlobReader.ReadString(2201)) Or _allowedModules.Contains(StringBlobReader.ReadString(2434)) Then
            'Textil
            Dim frm_MantProdTex As Productos.frm_PrincipalTextil = Productos.frm_PrincipalTextil.Instance(_connection, _disco, _processor, _resizer, _idioma)
            ' Textile variant of the product form.
            frm_MantProdTex.Show()

        ElseIf _allowedModules = StringBlobReader.ReadString(2358) Then
            'Panaderia
            Dim frm_MantProdPan As Productos.frm_PrincipalPanaderia = Productos.frm_PrincipalPanaderia.Instance(_connection, _disco, _processor, _resizer, _idioma)
            ' Bakery variant, chosen only when the value equals that key exactly, not merely
            ' contains it.
            frm_MantProdPan.Show()
        Else

            ' Default product form, used when neither the textile nor the bakery test matches,
            ' including when `_allowedModules` is empty.
            Dim frm_MantProd = Productos.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
            frm_MantProd.Show()

        End If
    End Sub

    Private Sub OpenServices(sender As Object, e As EventArgs) Handles MenuButton10.Click
        ' `MenuButton10` is only made visible by some branches of `UpdateButtonVisibility`, so
        ' this handler is reachable only for those module values.
        Dim frm_MantServi As Servicios.frm_Principal = Servicios.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
        frm_MantServi.Show()
    End Sub

    Private Sub OpenEmployees(sender As Object, e As EventArgs) Handles EmployeesButton.Click
        Dim frm_MantEmple As Empleados.frm_Principal = Empleados.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
        frm_MantEmple.Show()
    End Sub

    ''' <summary>
    ''' The button named `CloseButton` opens the suppliers maintenance form rather than closing
    ''' anything.
    ''' </summary>
    Private Sub OpenSuppliers(sender As Object, e As EventArgs) Handles CloseButton.Click
        Dim frm_MantProv As Proveedores.frm_Principal = Proveedores.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
        frm_MantProv.Show()
    End Sub

    ''' <summary>
    ''' The button named `ExitButton2` opens the service packs form. Its visibility, and in one
    ''' branch its position, are set in `UpdateButtonVisibility`.
    ''' </summary>
    Private Sub OpenServicePacks(sender As Object, e As EventArgs) Handles ExitButton2.Click
        Dim frm_MantPackSer As PackServicios.frm_Principal = PackServicios.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
        frm_MantPackSer.Show()
    End Sub

    ''' <summary>
    ''' Opens the spa pack form; `MenuButton2`'s visibility is set per module value above.
    ''' </summary>
    Private Sub OpenSpaPacks(sender As Object, e As EventArgs) Handles MenuButton2.Click
        Dim frm_MantPackSession As PackSPA.frm_Principal = PackSPA.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
        frm_MantPackSession.Show()
    End Sub

    ''' <summary>
    ''' `BrandsButton` may be hidden by `UpdateButtonVisibility`, in which case this handler cannot
    ''' be triggered by the user.
    ''' </summary>
    Private Sub OpenBrands(sender As Object, e As EventArgs) Handles BrandsButton.Click
        Dim frm_MantMarcas As Marcas.frm_Principal = Marcas.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
        frm_MantMarcas.Show()
    End Sub

    ''' <summary>
    ''' Opens the workshops form. `MenuButton5` is set in five branches of `UpdateButtonVisibility`
    ''' and left at its prior visibility in the other three.
    ''' </summary>
    Private Sub OpenWorkshops(sender As Object, e As EventArgs) Handles MenuButton5.Click
        Dim frm_MantTallercitos As Talleres.frm_Principal = Talleres.frm_Principal.Instance(_connection, _disco, _processor, _resizer, _idioma)
        frm_MantTallercitos.Show()
    End Sub

End Class
