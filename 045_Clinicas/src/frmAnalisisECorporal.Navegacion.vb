' Steps through the rows of an analysis table one at a time, showing each through MostrarAnalisis,
' and opens a blank entry once the position moves past the last row. posicionActual is the
' zero-based index into tablaAnalisis that both navigation buttons share. The retreat button is
' hidden at index 0 and the advance button is hidden at the blank entry, so clicks keep the index
' between 0 and the row count. LimpiarCampos empties the inputs while limpiando is True, and
' ModoModificacion checks that flag, so clearing does not open the modification panel. Cancelling
' hides that panel and reloads through CargarDatos.
Partial Public Class frmAnalisisECorporal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while the advance handler runs LimpiarCampos; while it is set, ModoModificacion
    ''' returns without acting.
    ''' </summary>
    Dim limpiando As Boolean
    ''' <summary>
    ''' Rows shown one at a time; its Rows.Count is also the index at which the blank entry appears.
    ''' </summary>
    Dim tablaAnalisis As DataTable
    ''' <summary>
    ''' Zero-based row index; it equals tablaAnalisis.Rows.Count while the blank entry is showing.
    ''' </summary>
    Dim posicionActual As Integer
    ''' <summary>
    ''' Set to True when navigation reaches the blank entry past the last row.
    ''' </summary>
    Dim analisisModificado As Boolean

    ''' <summary>
    ''' Shown by ModoModificacion over the location of ce29cd8034f0c354f725a51b6e3fcbd2a and hidden
    ''' again by CancelarModificacion_Click.
    ''' </summary>
    Friend WithEvents pnlModificacion As System.Windows.Forms.Panel
    Friend WithEvents c97d7c1a5a5e6e0d2ae2a03d9a2205095 As System.Windows.Forms.Label
    Friend WithEvents c70700909b43d66c76eba13f97f76cefb As System.Windows.Forms.Label
    Friend WithEvents ce29cd8034f0c354f725a51b6e3fcbd2a As System.Windows.Forms.Panel
    Friend WithEvents lblPosicion As System.Windows.Forms.Label
    Friend WithEvents btnAvanzar As System.Windows.Forms.Button
    Friend WithEvents btnRetroceder As System.Windows.Forms.Button
    Friend WithEvents c2a7037be3d0ec661f8bb2a3619198d97 As System.Windows.Forms.Label
    Friend WithEvents ced307f1738025eaf3b1be6b098238766 As System.Windows.Forms.Button
    Friend WithEvents btnBuscarCliente As System.Windows.Forms.Button
    Friend WithEvents cbc4d5a3b05cf6fb9c6352fbe423a1218 As System.Windows.Forms.TextBox
    Friend WithEvents c1242ab3f56c10efc08126e09e74ed361 As System.Windows.Forms.TextBox
    Friend WithEvents cd9b089abdd9a1ec5bb65f4d0ce1d0b48 As System.Windows.Forms.CheckBox
    Friend WithEvents cbf4f35fa238d30555934f97f4824a340 As System.Windows.Forms.CheckBox
    Friend WithEvents cab623b37df101715a2130c86a460bb2e As System.Windows.Forms.CheckBox
    Friend WithEvents c5ea2f94e25a955501cf6baffe8edac0c As System.Windows.Forms.CheckBox
    Friend WithEvents c6f01cea5e59c12e37cd6d63e291c0567 As System.Windows.Forms.TextBox
    Friend WithEvents cca5973f8f0bc3eef091328ece311e622 As System.Windows.Forms.CheckBox
    Friend WithEvents c38a47549de6fff51f622c24e02155848 As System.Windows.Forms.CheckBox
    Friend WithEvents c5c5478a7a535892072bfcba19bcda67b As System.Windows.Forms.TextBox
    Friend WithEvents c26103ebe4ef037896322fe63a38fa3c4 As System.Windows.Forms.CheckBox
    Friend WithEvents c13927f05f54cc23f4e9ebfa3d1516092 As System.Windows.Forms.CheckBox
    Friend WithEvents cb1dc999e166a5e6177fe723c1ee28499 As System.Windows.Forms.CheckBox
    Friend WithEvents c94b6ab3aaa5e1a6c811072ede5af00a5 As System.Windows.Forms.CheckBox
    Friend WithEvents cf2dc5d5215015b17c85c1dfc96bee159 As System.Windows.Forms.TextBox
    Friend WithEvents ca29927b3d9a63e79b350406afc4b68f2 As System.Windows.Forms.CheckBox
    Friend WithEvents c48362b6b82a663d9a0f4c07253526fc3 As System.Windows.Forms.CheckBox
    Friend WithEvents c8ef5fba1ac404a6b534bc170b806b710 As System.Windows.Forms.CheckBox
    Friend WithEvents ce41af8a1ffa41dbc1913ad699b0a44a5 As System.Windows.Forms.TextBox
    Friend WithEvents cafd699d0fb8721bf30dbb64be7d4f7d6 As System.Windows.Forms.TextBox
    Friend WithEvents c9760bbda4a8d705c65df78d3d90a82c8 As System.Windows.Forms.TextBox
    Friend WithEvents cac9ef9be5c695dafdab1e941058182e0 As System.Windows.Forms.TextBox
    Friend WithEvents cd7ea1978a08d0ff7bc7d3df470ce6f23 As System.Windows.Forms.TextBox
    Friend WithEvents c0ed949ad305785c020c3b511658503b5 As System.Windows.Forms.CheckBox
    Friend WithEvents c854763882bfdc9add2d290c34e11999e As System.Windows.Forms.CheckBox
    Friend WithEvents ccdda1d49573e5f8a956a3aa8a62eb410 As System.Windows.Forms.CheckBox
    Friend WithEvents c352b43608d35522f94cbe4d1550d0e27 As System.Windows.Forms.CheckBox
    Friend WithEvents c845e406e56e6066b3435915ad2092adf As System.Windows.Forms.TextBox
    Friend WithEvents c8370c86c441dbffd21913c57aa0d25b8 As System.Windows.Forms.TextBox
    Friend WithEvents c5802f6ee9ec951ff6bec452ed456eace As System.Windows.Forms.TextBox
    Friend WithEvents c33441c454fcaccdded0831a0275dade4 As System.Windows.Forms.TextBox
    Friend WithEvents cc1d94d38ce48315ac905066b5fe44dad As System.Windows.Forms.TextBox
    Friend WithEvents c7b014877cb62381e003b0525af0cf905 As System.Windows.Forms.TextBox
    Friend WithEvents c0da945af36933000a367ddabffc63758 As System.Windows.Forms.TextBox
    Friend WithEvents ce9247d7c59d49f849df58995387ae29b As System.Windows.Forms.TextBox
    Friend WithEvents c16bd009866eaffcc438d772222472b0d As System.Windows.Forms.TextBox
    Friend WithEvents c1e7aec5a1bf207b430472a2bd63511c3 As System.Windows.Forms.TextBox
    Friend WithEvents c4ec7a4ef41346b40dc736cb2f79d4b33 As System.Windows.Forms.TextBox
    Friend WithEvents c2f1becd7792a5cd310448bbc67f25fd0 As System.Windows.Forms.TextBox
    Friend WithEvents cad8e187ae7b934711fdbf1041c347805 As System.Windows.Forms.TextBox
    Friend WithEvents c2205145954361ca49216a6b848df342d As System.Windows.Forms.TextBox
    Friend WithEvents cae760bbcbd0e985bc8baeaea14e56192 As System.Windows.Forms.TextBox
    Friend WithEvents c1a3e3f1885cc3e06620bd8ceb1efedf0 As System.Windows.Forms.TextBox
    Friend WithEvents c75ab370590a478b232b9a2d2df071d43 As System.Windows.Forms.TextBox
    Friend WithEvents c1a25b4d4b45a8a819fe784a273220b58 As System.Windows.Forms.TextBox
    Friend WithEvents ce1678767eb748e2c5c1417d34646b76b As System.Windows.Forms.TextBox
    Friend WithEvents c211e6d36e62070e567b5ac3874ba0c62 As System.Windows.Forms.TextBox
    Friend WithEvents cc175b23622ab114f520d3fb1be246f78 As System.Windows.Forms.TextBox
    Friend WithEvents c676a68ed0ed83d8733c4ce08234f41f6 As System.Windows.Forms.TextBox
    Friend WithEvents cc851e35ba025908c1c48fd9bd313e4b3 As System.Windows.Forms.TextBox
    Friend WithEvents c2e8a121bccef44bacc63236556881e8c As System.Windows.Forms.TextBox
    Friend WithEvents cb9c8ffd5103913fd1e0a8a91b219e5bd As System.Windows.Forms.TextBox
    Friend WithEvents btnCambiarCliente As System.Windows.Forms.Button

    ''' <summary>
    ''' Any forward step leaves at least one row behind, so the retreat button is made visible
    ''' before the index moves.
    ''' </summary>
    Private Sub btnAvanzar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvanzar.Click

        btnRetroceder.Visible = True

        posicionActual += 1

        ' With 3 rows, moving from index 1 to 2 passes this test and shows the last row; moving
        ' from 2 to 3 fails it and opens the blank entry instead.
        If posicionActual < tablaAnalisis.Rows.Count Then
            MostrarAnalisis()
        Else
            ' Built from the position counted from 1 and the row count, so index 3 of 3 rows gives
            ' 4, then the fetched text, then 3; the label is hidden on the next line.
            lblPosicion.Text = posicionActual + 1 & A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8199) & tablaAnalisis.Rows.Count
            lblPosicion.Visible = False
            c70700909b43d66c76eba13f97f76cefb.Visible = False
            c2a7037be3d0ec661f8bb2a3619198d97.Text = A.c8bc10cb5d25b7161c1a6f181b2f5607a.c2116125bdef47f9f4bdc5304693b00c1(8209)

            ' The flag brackets the clear so that a ModoModificacion call made during it does
            ' nothing.
            limpiando = True
            LimpiarCampos()
            limpiando = False

            ' Hiding the advance button here stops posicionActual from going past the row count.
            ced307f1738025eaf3b1be6b098238766.Visible = False
            btnAvanzar.Visible = False

            analisisModificado = True

        End If

    End Sub

    ''' <summary>
    ''' From the blank entry (index equal to the row count) one step back lands on the last row.
    ''' There is no lower-bound check here; the index stays at 0 or above only because the button is
    ''' hidden at index 0.
    ''' </summary>
    Private Sub btnRetroceder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetroceder.Click
        btnAvanzar.Visible = True

        posicionActual -= 1
        MostrarAnalisis()

        ' At the first row there is nothing earlier, so the button is hidden to keep the next
        ' click from making the index -1.
        If posicionActual = 0 Then
            btnRetroceder.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sets each text box declared in this file to an empty string and clears each check box. It
    ''' leaves posicionActual, tablaAnalisis and control visibility unchanged, so callers handle
    ''' those themselves.
    ''' </summary>
    Private Sub LimpiarCampos()

        cbc4d5a3b05cf6fb9c6352fbe423a1218.Text = ""
        c1242ab3f56c10efc08126e09e74ed361.Text = ""
        cf2dc5d5215015b17c85c1dfc96bee159.Text = ""
        c5c5478a7a535892072bfcba19bcda67b.Text = ""
        c6f01cea5e59c12e37cd6d63e291c0567.Text = ""

        c9760bbda4a8d705c65df78d3d90a82c8.Text = ""
        cafd699d0fb8721bf30dbb64be7d4f7d6.Text = ""
        ce41af8a1ffa41dbc1913ad699b0a44a5.Text = ""

        cb9c8ffd5103913fd1e0a8a91b219e5bd.Text = ""
        c2e8a121bccef44bacc63236556881e8c.Text = ""
        cc851e35ba025908c1c48fd9bd313e4b3.Text = ""
        c676a68ed0ed83d8733c4ce08234f41f6.Text = ""
        cc175b23622ab114f520d3fb1be246f78.Text = ""
        c211e6d36e62070e567b5ac3874ba0c62.Text = ""
        ce1678767eb748e2c5c1417d34646b76b.Text = ""
        c1a25b4d4b45a8a819fe784a273220b58.Text = ""
        c75ab370590a478b232b9a2d2df071d43.Text = ""
        c1a3e3f1885cc3e06620bd8ceb1efedf0.Text = ""
        cae760bbcbd0e985bc8baeaea14e56192.Text = ""
        c2205145954361ca49216a6b848df342d.Text = ""
        cad8e187ae7b934711fdbf1041c347805.Text = ""
        c2f1becd7792a5cd310448bbc67f25fd0.Text = ""
        c4ec7a4ef41346b40dc736cb2f79d4b33.Text = ""
        c1e7aec5a1bf207b430472a2bd63511c3.Text = ""
        c16bd009866eaffcc438d772222472b0d.Text = ""

        ce9247d7c59d49f849df58995387ae29b.Text = ""
        c0da945af36933000a367ddabffc63758.Text = ""
        c7b014877cb62381e003b0525af0cf905.Text = ""
        cc1d94d38ce48315ac905066b5fe44dad.Text = ""
        c33441c454fcaccdded0831a0275dade4.Text = ""
        c5802f6ee9ec951ff6bec452ed456eace.Text = ""
        c8370c86c441dbffd21913c57aa0d25b8.Text = ""


        c5ea2f94e25a955501cf6baffe8edac0c.Checked = False
        cab623b37df101715a2130c86a460bb2e.Checked = False
        cbf4f35fa238d30555934f97f4824a340.Checked = False
        cd9b089abdd9a1ec5bb65f4d0ce1d0b48.Checked = False
        c8ef5fba1ac404a6b534bc170b806b710.Checked = False
        c48362b6b82a663d9a0f4c07253526fc3.Checked = False
        ca29927b3d9a63e79b350406afc4b68f2.Checked = False
        c94b6ab3aaa5e1a6c811072ede5af00a5.Checked = False
        cb1dc999e166a5e6177fe723c1ee28499.Checked = False
        c13927f05f54cc23f4e9ebfa3d1516092.Checked = False
        c26103ebe4ef037896322fe63a38fa3c4.Checked = False
        c38a47549de6fff51f622c24e02155848.Checked = False
        cca5973f8f0bc3eef091328ece311e622.Checked = False


        c845e406e56e6066b3435915ad2092adf.Text = ""
        c352b43608d35522f94cbe4d1550d0e27.Checked = False
        ccdda1d49573e5f8a956a3aa8a62eb410.Checked = False
        c854763882bfdc9add2d290c34e11999e.Checked = False
        c0ed949ad305785c020c3b511658503b5.Checked = False

        cd7ea1978a08d0ff7bc7d3df470ce6f23.Text = ""
        cac9ef9be5c695dafdab1e941058182e0.Text = ""

    End Sub
    ''' <summary>
    ''' Does nothing while limpiando is True. Otherwise it either shows the modification panel or,
    ''' depending on the value read through A, sends the user to the client search.
    ''' </summary>
    Sub ModoModificacion()
        If limpiando = False Then
            ' A value of -1 or lower falls to the else branch and opens the search instead of the
            ' panel.
            If A.c50a7d0e2b9c8656cb1a1c2fd59133bac.cd4a6b2e7b300bf4b4e978b931db89bab > -1 Then
                ' The panel is set up only when it is hidden, so repeated calls while it is open
                ' change nothing.
                If pnlModificacion.Visible = False Then
                    c97d7c1a5a5e6e0d2ae2a03d9a2205095.Visible = False
                    pnlModificacion.Visible = True
                    ' Places the panel at the location of ce29cd8034f0c354f725a51b6e3fcbd2a, so it
                    ' takes that panel's place on screen.
                    pnlModificacion.Location = ce29cd8034f0c354f725a51b6e3fcbd2a.Location
                End If
            Else
                ' Calls the search handler directly, with the search button as sender and Nothing
                ' as the event arguments, so that handler must not depend on e.
                Me.BuscarCliente_Click(btnBuscarCliente, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides the panel first so that the reload does not happen with the panel still showing. It
    ''' then restores the form's data through CargarDatos and shows the change-client button again.
    ''' </summary>
    Private Sub CancelarModificacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelarModificacion.Click
        pnlModificacion.Visible = False

        CargarDatos()

        btnCambiarCliente.Visible = True

    End Sub

End Class
