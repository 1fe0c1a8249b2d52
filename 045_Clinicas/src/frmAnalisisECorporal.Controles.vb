' Lo que usa el código de frmAnalisisECorporal y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan, escritos desde sus llamadas.
Partial Class frmAnalisisECorporal
    ''' <summary>
    ''' Los análisis del cliente (tabla analisi, por idcliente) con su adaptador, para navegarlos y grabar uno nuevo:
    ''' la ficha queda en el análisis nuevo, que toma el número siguiente (cn_trans.Exploracion) y el cliente.
    ''' </summary>
    Friend Sub CargarDatos()
        ' The rows are filtered by the client and ordered by idanalisi, so row 0 is the client's
        ' oldest analysis, and Pos and posicionActual index into this order. OleDb binds ?
        ' placeholders by position, so only the order in which parameters are added matters.
        dataAdapter = New OleDbDataAdapter("SELECT * FROM analisi WHERE idcliente = ? ORDER BY idanalisi", gc_Conexion)
        ' IdCliente is declared as Object, so it is converted to Long before it becomes the only
        ' positional parameter.
        dataAdapter.SelectCommand.Parameters.AddWithValue("idcliente", CLng(IdCliente))
        ' The command builder derives the INSERT from this SELECT's columns. With True, its
        ' parameters are named after the columns. guardardatos relies on this command when
        ' dataAdapter.Update sends the row it added.
        dataAdapter.InsertCommand = New OleDbCommandBuilder(dataAdapter).GetInsertCommand(True)
        Tabla = New DataTable
        dataAdapter.Fill(Tabla)
        ' Rows created later with Tabla.NewRow take this client id by default, which is why
        ' guardardatos never sets idcliente itself.
        Tabla.Columns("idcliente").DefaultValue = IdCliente
        tablaAnalisis = Tabla
        ' Pos is set one past the last row, which is the slot for the analysis about to be
        ' written. For example, 3 stored analyses give Pos 3, while the valid rows are 0 to 2.
        ' This value must not reach MostrarAnalisis, because Rows(3) would throw.
        Pos = Tabla.Rows.Count
        posicionActual = Pos
        b_Nuevo = True
        ' Back is offered only when there is at least one stored analysis. Forward is hidden
        ' because the position is already past the last row.
        btnRetroceder.Visible = Pos > 0
        btnAvanzar.Visible = False
        ' The maximum is taken over the whole table, not only this client's rows, so the next
        ' number does not collide with another client's analysis. On an empty table the query
        ' still returns one row, holding DBNull.
        Dim r = cn_trans.ConsultaBD_DataTableReader("SELECT MAX(idanalisi) FROM analisi")
        ' Example: if the highest idanalisi is 41, the next analysis gets 42. If no row is read or
        ' the value is DBNull, the count starts at 1.
        cn_trans.Exploracion = If(r.Read AndAlso Not IsDBNull(r(0)), CLng(r(0)) + 1, 1)
        r.Close()
    End Sub

    ''' <summary>Sin cliente elegido: la ficha de un análisis nuevo, vacía y sin cliente, hasta que se busque uno.</summary>
    Friend Sub CargarDatosdeClientenew(sender As Object, e As EventArgs)
        ' The name is cleared and the form is left in insert mode. Tabla, the adapter and
        ' cn_trans.Exploracion are not reloaded here.
        lblNomCliente.Text = ""
        b_Nuevo = True
    End Sub

    ''' <summary>El nombre del cliente elegido (tabla Cliente) y sus análisis.</summary>
    Friend Sub CargardatosdeClienteActivo()
        ' The client row is read through its own ConexionBD over gc_Conexion, with IdCliente
        ' passed as the positional parameter for codigo.
        Dim r = New Utilidades.ConexionBD(gc_Conexion).ConsultaBD_DataTableReader("SELECT Nombre, ApellidoPaterno FROM Cliente WHERE codigo = ?", IdCliente)
        ' Trim removes the trailing space when ApellidoPaterno is empty. If no client matches, the
        ' label keeps whatever text it had before.
        If r.Read Then lblNomCliente.Text = Trim(r("Nombre") & " " & r("ApellidoPaterno"))
        r.Close()
        ' The analyses are loaded even when the client row was not found.
        CargarDatos()
    End Sub
    Friend ConDatos As Object
    Friend ConDatosClientes As Object
    ''' <summary>
    ''' IdCliente is typed Object. PantallaInicial treats any value above -1 as a chosen client, and
    ''' BuscarCliente_Click stores a Long here.
    ''' </summary>
    Friend IdCliente As Object
    ''' <summary>Los globales de la ficha, del contexto del menú (A).</summary>
    Friend Sub InicializarGlobales()
        ' Each global is copied from the matching member of A, in this order, so cn_trans is built
        ' from the connection just assigned.
        gc_Conexion = A.Conexion
        gc_CodigoUsuario = A.Disco
        gc_CodigoGrupo = A.Carpeta
        mg_Redimensionar = A.Tamaño
        IdCliente = A.codcliente
        ' cn_trans wraps the same connection as gc_Conexion. It also carries the analysis number
        ' that CargarDatos, MostrarAnalisis and guardardatos share.
        cn_trans = New ConexionExploracion(gc_Conexion)
    End Sub
    ''' <summary>El panel táctil de pulsaciones queda a la vista desde el principio.</summary>
    Friend Sub IniciarPulsaciones(panel As Control)
        panel.Visible = True
    End Sub
    ''' <summary>La ficha empieza sin la confirmación de borrado (lblBorrar): nada se borra hasta que se pida.</summary>
    Friend Sub NoBorrarCampos(formulario As Form)
        lblBorrar.Visible = False
    End Sub
    Friend Pos As Integer
    Friend Tabla As DataTable
    ''' <summary>
    ''' b_Nuevo decides whether guardardatos inserts a new row or updates the one identified by
    ''' cn_trans.Exploracion.
    ''' </summary>
    Friend b_Nuevo As Boolean
    Friend WithEvents btnCancelarModificacion As Button
    ''' <summary>Muestra el análisis de la posición actual: cada columna que guardardatos graba vuelve a su control.</summary>
    Friend Sub MostrarAnalisis()
        ' posicionActual must be between 0 and Rows.Count - 1. Right after CargarDatos it equals
        ' Rows.Count, so it has to be moved back before this is called.
        Pos = posicionActual
        ' With b_Nuevo False, the next save updates the analysis being shown instead of inserting
        ' a new one.
        b_Nuevo = False
        Dim fila As DataRow = Tabla.Rows(Pos)
        ' The shown row's id becomes the key for the WHERE idanalisi=? clause of the UPDATE in
        ' guardardatos.
        cn_trans.Exploracion = fila("idanalisi")
        ' Each key must be a column of Tabla, because fila(par.Key) throws for an unknown column
        ' name. The pairs mirror the text columns that guardardatos writes.
        For Each par In New Dictionary(Of String, TextBox) From {
                {"peso", txtPeso}, {"talla", txttalla}, {"IMC", txt_imc}, {"PG", txt_pgrasa}, {"GV", txtgv}, {"PAMD", txtpamd},
                {"pams", txtpams}, {"PASI", txtpasi}, {"pasd", txtpasd}, {"gd", txt_gd}, {"gi", txt_gi}, {"bd", txt_bd}, {"bi", txt_bi},
                {"ppantorrilla", txt_ppantorrilla}, {"cc", txt_cc}, {"cex", txt_cex}, {"cp", txt_cp}, {"ci", txt_ci}, {"global", txt_global},
                {"TBP", txt_tbasal}, {"vfat", txt_vfat}, {"ph", txt_ph}, {"ppierna", txt_ppierna}, {"valc", txt_valc},
                {"pmuscular", txt_pmuscular}, {"altura_silla", txt_altura_silla}, {"t_mes", txt_tmes}, {"t_m_agua", txt_t_mes_agua},
                {"t_m_proteinas", txt_t_mes_pro}, {"t_m_minerales", txt_t_mes_min}, {"edad_metabolica_exacta", txt_edad_metabolica_exacta},
                {"grasa_visceral", txt_grasa_visceral}, {"fecha_visita", c_fechaviista}, {"t_corta", c_tcortas}, {"t_larga", c_tlargas}}
            ' A database null is shown as an empty box; any other value is shown through its
            ' ToString.
            par.Value.Text = If(IsDBNull(fila(par.Key)), "", fila(par.Key).ToString)
        Next
        For Each par In New Dictionary(Of String, CheckBox) From {
                {"dieta_equilibrada", c_dieta_equilibrada}, {"explicado_uso", c_explicadouso}, {"ck_platoh", ck_platoh}, {"ck_platosf", ck_platosf},
                {"ck_platoproteina", ck_platoproteina}, {"ck_fruta", ck_fruta}, {"ck_picar", ck_picar}, {"ck_bocadillo", ck_bocadillo},
                {"ck_aceite", ck_aceite}, {"ck_pfecha", c_pfecha}, {"ck_pgramos", c_pgramos}, {"fa_proteinas", c_fap}, {"fa_cabohidratos", c_faC},
                {"e_metabolica", c_emetabolica}, {"m_adiposa", c_msaturada}, {"sarcopenica", c_sarcopenica}, {"m_subcutanea", c_msubcutanea}}
            ' A null flag counts as unchecked. CBool runs only when the value is not DBNull,
            ' because AndAlso short-circuits.
            par.Value.Checked = Not IsDBNull(fila(par.Key)) AndAlso CBool(fila(par.Key))
        Next
        ' The position is shown 1-based, for example Pos 0 of 3 rows reads "1 / 3". The + is
        ' evaluated before the & concatenation.
        lblPosicion.Text = Pos + 1 & " / " & Tabla.Rows.Count
        lblPosicion.Visible = True
    End Sub
    ''' <summary>Buscar (o cambiar) cliente: el elegido en la búsqueda ("código·nombre") pasa a ser el de la ficha.</summary>
    Friend Sub BuscarCliente_Click(sender As Object, e As EventArgs) Handles btnBuscarCliente.Click, btnCambiarCliente.Click
        ' The search result is text that starts with the client code. Val reads only its leading
        ' number, so "25·..." gives 25. An empty result gives 0.
        Dim elegido As String = New Buscar.Clientes().Buscar(gc_Conexion)
        ' Only a positive code changes the client; any other result leaves the form as it was.
        If Val(elegido) > 0 Then
            IdCliente = CLng(Val(elegido))
            ' A.codcliente is kept equal to IdCliente, the same pair that InicializarGlobales
            ' reads from.
            A.codcliente = IdCliente
            CargardatosdeClienteActivo()
        End If
    End Sub

    ''' <summary>Aceptar graba el análisis de la ficha.</summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' After saving, CargarDatos reloads the rows and returns the form to insert mode with the
        ' next number. A second Aceptar therefore adds another analysis rather than updating the
        ' one just saved.
        guardardatos()
        CargarDatos()
    End Sub
    Friend WithEvents c_dieta_equilibrada As CheckBox
    Friend WithEvents c_emetabolica As CheckBox
    Friend WithEvents c_explicadouso As CheckBox
    Friend WithEvents c_faC As CheckBox
    Friend WithEvents c_fap As CheckBox
    Friend WithEvents c_fechaviista As TextBox
    Friend WithEvents c_msaturada As CheckBox
    Friend WithEvents c_msubcutanea As CheckBox
    Friend WithEvents c_pfecha As CheckBox
    Friend WithEvents c_pgramos As CheckBox
    Friend WithEvents c_sarcopenica As CheckBox
    Friend WithEvents c_tcortas As TextBox
    Friend WithEvents c_tlargas As TextBox
    Friend WithEvents ck_aceite As CheckBox
    Friend WithEvents ck_bocadillo As CheckBox
    Friend WithEvents ck_fruta As CheckBox
    Friend WithEvents ck_picar As CheckBox
    Friend WithEvents ck_platoh As CheckBox
    Friend WithEvents ck_platoproteina As CheckBox
    Friend WithEvents ck_platosf As CheckBox
    Friend WithEvents cmdArterial As Button
    Friend WithEvents cmdCaderaCintura As Button
    Friend WithEvents cmdCintura As Button
    Friend WithEvents cmdClienteNuevo As Button
    Friend WithEvents cmdGrasa As Button
    Friend WithEvents cmdIMC As Button
    ''' <summary>
    ''' cn_trans holds the analysis number shared by loading, showing and saving, besides executing
    ''' the UPDATE.
    ''' </summary>
    Friend cn_trans As ConexionExploracion
    ''' <summary>
    ''' The adapter is created in CargarDatos. guardardatos needs both its Fill target (Tabla) and
    ''' its generated InsertCommand.
    ''' </summary>
    Friend dataAdapter As OleDbDataAdapter
    ''' <summary>Los datos de la aplicación que usa la ficha: su esquema de colores.</summary>
    Friend Sub gCargardatosAplicacion(cnn As Utilidades.ConexionBD)
        ' Form1_Load calls this before PantallaInicial, so usoColores is set before any button or
        ' focus handler reads a color from it.
        usoColores = mcolorear
    End Sub
    Friend gc_CodigoGrupo As Object
    Friend gc_CodigoUsuario As Object
    Friend gc_ColorBotones As Object
    Friend gc_ColorLetraFicha As Object
    ''' <summary>
    ''' This field initializer runs when the form is constructed, before InicializarGlobales assigns
    ''' gc_Conexion again from the same source.
    ''' </summary>
    Friend gc_Conexion As OleDbConnection = A.Conexion
    ''' <summary>Sin diseñador: crea los controles declarados (Diseno).</summary>
    Friend Sub iniciarControles()
        CrearControles(Me)
    End Sub
    Friend m_Alto As Object
    Friend m_Ancho As Object
    Friend mg_Redimensionar As Utilidades.Redimensionar
    Friend WithEvents pnlArterial As Panel
    Friend WithEvents pnlCaderaM As Panel
    Friend WithEvents pnlCintaM As Panel
    Friend WithEvents pnlGrasa As Panel
    Friend WithEvents pnlImc As Panel
    Friend WithEvents pnlTactil As Panel
    Friend WithEvents txtPeso As TextBox
    Friend WithEvents txt_altura_silla As TextBox
    Friend WithEvents txt_bd As TextBox
    Friend WithEvents txt_bi As TextBox
    Friend WithEvents txt_cc As TextBox
    Friend WithEvents txt_cex As TextBox
    Friend WithEvents txt_ci As TextBox
    Friend WithEvents txt_cp As TextBox
    Friend WithEvents txt_edad_metabolica_exacta As TextBox
    Friend WithEvents txt_gd As TextBox
    Friend WithEvents txt_gi As TextBox
    Friend WithEvents txt_global As TextBox
    Friend WithEvents txt_grasa_visceral As TextBox
    Friend WithEvents txt_imc As TextBox
    Friend WithEvents txt_pgrasa As TextBox
    Friend WithEvents txt_ph As TextBox
    Friend WithEvents txt_pmuscular As TextBox
    Friend WithEvents txt_ppantorrilla As TextBox
    Friend WithEvents txt_ppierna As TextBox
    Friend WithEvents txt_t_mes_agua As TextBox
    Friend WithEvents txt_t_mes_min As TextBox
    Friend WithEvents txt_t_mes_pro As TextBox
    Friend WithEvents txt_tbasal As TextBox
    Friend WithEvents txt_tmes As TextBox
    Friend WithEvents txt_valc As TextBox
    Friend WithEvents txt_vfat As TextBox
    Friend WithEvents txtgv As TextBox
    Friend WithEvents txtpamd As TextBox
    Friend WithEvents txtpams As TextBox
    Friend WithEvents txtpasd As TextBox
    Friend WithEvents txtpasi As TextBox
    Friend WithEvents txttalla As TextBox
    ''' <summary>
    ''' The color scheme stays Nothing until gCargardatosAplicacion runs. Every color read in the
    ''' panel and focus handlers goes through it.
    ''' </summary>
    Friend usoColores As Utilidades.Colorear

    ''' <summary>El campo con el foco toma el color de foco del esquema.</summary>
    Private Sub CampoCifrado_GotFocus(sender As Object, e As EventArgs) Handles c0da945af36933000a367ddabffc63758.GotFocus, c1242ab3f56c10efc08126e09e74ed361.GotFocus,
            c16bd009866eaffcc438d772222472b0d.GotFocus, c1a25b4d4b45a8a819fe784a273220b58.GotFocus,
            c1a3e3f1885cc3e06620bd8ceb1efedf0.GotFocus, c1e7aec5a1bf207b430472a2bd63511c3.GotFocus,
            c211e6d36e62070e567b5ac3874ba0c62.GotFocus, c2205145954361ca49216a6b848df342d.GotFocus,
            c2e8a121bccef44bacc63236556881e8c.GotFocus, c2f1becd7792a5cd310448bbc67f25fd0.GotFocus,
            c33441c454fcaccdded0831a0275dade4.GotFocus, c4ec7a4ef41346b40dc736cb2f79d4b33.GotFocus,
            c5802f6ee9ec951ff6bec452ed456eace.GotFocus, c5c5478a7a535892072bfcba19bcda67b.GotFocus,
            c676a68ed0ed83d8733c4ce08234f41f6.GotFocus, c6f01cea5e59c12e37cd6d63e291c0567.GotFocus,
            c75ab370590a478b232b9a2d2df071d43.GotFocus, c7b014877cb62381e003b0525af0cf905.GotFocus,
            c8370c86c441dbffd21913c57aa0d25b8.GotFocus, c845e406e56e6066b3435915ad2092adf.GotFocus,
            c9760bbda4a8d705c65df78d3d90a82c8.GotFocus, cac9ef9be5c695dafdab1e941058182e0.GotFocus,
            cad8e187ae7b934711fdbf1041c347805.GotFocus, cae760bbcbd0e985bc8baeaea14e56192.GotFocus,
            cafd699d0fb8721bf30dbb64be7d4f7d6.GotFocus, cb9c8ffd5103913fd1e0a8a91b219e5bd.GotFocus,
            cbc4d5a3b05cf6fb9c6352fbe423a1218.GotFocus, cc175b23622ab114f520d3fb1be246f78.GotFocus,
            cc1d94d38ce48315ac905066b5fe44dad.GotFocus, cc851e35ba025908c1c48fd9bd313e4b3.GotFocus,
            cd7ea1978a08d0ff7bc7d3df470ce6f23.GotFocus, ce1678767eb748e2c5c1417d34646b76b.GotFocus,
            ce41af8a1ffa41dbc1913ad699b0a44a5.GotFocus, ce9247d7c59d49f849df58995387ae29b.GotFocus,
            cf2dc5d5215015b17c85c1dfc96bee159.GotFocus
        ' sender is late-bound, so any control in this list with a BackColor property works here.
        sender.BackColor = usoColores.ObtenerColor_Foco
    End Sub

    ''' <summary>Al dejarlo, el campo vuelve al color de los cuadros de texto.</summary>
    Private Sub CampoCifrado_LostFocus(sender As Object, e As EventArgs) Handles c0da945af36933000a367ddabffc63758.LostFocus, c1242ab3f56c10efc08126e09e74ed361.LostFocus,
            c16bd009866eaffcc438d772222472b0d.LostFocus, c1a25b4d4b45a8a819fe784a273220b58.LostFocus,
            c1a3e3f1885cc3e06620bd8ceb1efedf0.LostFocus, c1e7aec5a1bf207b430472a2bd63511c3.LostFocus,
            c211e6d36e62070e567b5ac3874ba0c62.LostFocus, c2205145954361ca49216a6b848df342d.LostFocus,
            c2e8a121bccef44bacc63236556881e8c.LostFocus, c2f1becd7792a5cd310448bbc67f25fd0.LostFocus,
            c33441c454fcaccdded0831a0275dade4.LostFocus, c4ec7a4ef41346b40dc736cb2f79d4b33.LostFocus,
            c5802f6ee9ec951ff6bec452ed456eace.LostFocus, c5c5478a7a535892072bfcba19bcda67b.LostFocus,
            c676a68ed0ed83d8733c4ce08234f41f6.LostFocus, c6f01cea5e59c12e37cd6d63e291c0567.LostFocus,
            c75ab370590a478b232b9a2d2df071d43.LostFocus, c7b014877cb62381e003b0525af0cf905.LostFocus,
            c8370c86c441dbffd21913c57aa0d25b8.LostFocus, c845e406e56e6066b3435915ad2092adf.LostFocus,
            c9760bbda4a8d705c65df78d3d90a82c8.LostFocus, cac9ef9be5c695dafdab1e941058182e0.LostFocus,
            cad8e187ae7b934711fdbf1041c347805.LostFocus, cae760bbcbd0e985bc8baeaea14e56192.LostFocus,
            cafd699d0fb8721bf30dbb64be7d4f7d6.LostFocus, cb9c8ffd5103913fd1e0a8a91b219e5bd.LostFocus,
            cbc4d5a3b05cf6fb9c6352fbe423a1218.LostFocus, cc175b23622ab114f520d3fb1be246f78.LostFocus,
            cc1d94d38ce48315ac905066b5fe44dad.LostFocus, cc851e35ba025908c1c48fd9bd313e4b3.LostFocus,
            cd7ea1978a08d0ff7bc7d3df470ce6f23.LostFocus, ce1678767eb748e2c5c1417d34646b76b.LostFocus,
            ce41af8a1ffa41dbc1913ad699b0a44a5.LostFocus, ce9247d7c59d49f849df58995387ae29b.LostFocus,
            cf2dc5d5215015b17c85c1dfc96bee159.LostFocus
        ' The box always returns to the scheme's text-box color, not to whatever color it had
        ' before it got focus.
        sender.BackColor = usoColores.ObtenercolorTextBox
    End Sub

    ''' <summary>Los campos numéricos sólo admiten números.</summary>
    Private Sub CampoCifrado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles c0da945af36933000a367ddabffc63758.KeyPress, c16bd009866eaffcc438d772222472b0d.KeyPress,
            c1a25b4d4b45a8a819fe784a273220b58.KeyPress, c1a3e3f1885cc3e06620bd8ceb1efedf0.KeyPress,
            c1e7aec5a1bf207b430472a2bd63511c3.KeyPress, c211e6d36e62070e567b5ac3874ba0c62.KeyPress,
            c2205145954361ca49216a6b848df342d.KeyPress, c2e8a121bccef44bacc63236556881e8c.KeyPress,
            c2f1becd7792a5cd310448bbc67f25fd0.KeyPress, c33441c454fcaccdded0831a0275dade4.KeyPress,
            c4ec7a4ef41346b40dc736cb2f79d4b33.KeyPress, c5802f6ee9ec951ff6bec452ed456eace.KeyPress,
            c676a68ed0ed83d8733c4ce08234f41f6.KeyPress, c75ab370590a478b232b9a2d2df071d43.KeyPress,
            c7b014877cb62381e003b0525af0cf905.KeyPress, c8370c86c441dbffd21913c57aa0d25b8.KeyPress,
            c9760bbda4a8d705c65df78d3d90a82c8.KeyPress, cad8e187ae7b934711fdbf1041c347805.KeyPress,
            cae760bbcbd0e985bc8baeaea14e56192.KeyPress, cafd699d0fb8721bf30dbb64be7d4f7d6.KeyPress,
            cb9c8ffd5103913fd1e0a8a91b219e5bd.KeyPress, cc175b23622ab114f520d3fb1be246f78.KeyPress,
            cc1d94d38ce48315ac905066b5fe44dad.KeyPress, cc851e35ba025908c1c48fd9bd313e4b3.KeyPress,
            ce1678767eb748e2c5c1417d34646b76b.KeyPress, ce41af8a1ffa41dbc1913ad699b0a44a5.KeyPress,
            ce9247d7c59d49f849df58995387ae29b.KeyPress
        ' The typed character is replaced by what textoSoloNumeros returns for it, rather than
        ' being cancelled through e.Handled. Some controls that change color on focus are missing
        ' from this list and accept any key.
        e.KeyChar = New Utilidades.Comprobaciones().textoSoloNumeros(e.KeyChar)
    End Sub

    ''' <summary>Cambiar un campo o una opción pasa la ficha a modificación.</summary>
    Private Sub CampoCifrado_Cambiado(sender As Object, e As EventArgs) Handles c0da945af36933000a367ddabffc63758.TextChanged, c1242ab3f56c10efc08126e09e74ed361.TextChanged,
            c16bd009866eaffcc438d772222472b0d.TextChanged,
            c1a25b4d4b45a8a819fe784a273220b58.TextChanged,
            c1a3e3f1885cc3e06620bd8ceb1efedf0.TextChanged,
            c1e7aec5a1bf207b430472a2bd63511c3.TextChanged,
            c211e6d36e62070e567b5ac3874ba0c62.TextChanged,
            c2205145954361ca49216a6b848df342d.TextChanged,
            c2e8a121bccef44bacc63236556881e8c.TextChanged,
            c2f1becd7792a5cd310448bbc67f25fd0.TextChanged,
            c33441c454fcaccdded0831a0275dade4.TextChanged,
            c4ec7a4ef41346b40dc736cb2f79d4b33.TextChanged,
            c5802f6ee9ec951ff6bec452ed456eace.TextChanged,
            c5c5478a7a535892072bfcba19bcda67b.TextChanged,
            c676a68ed0ed83d8733c4ce08234f41f6.TextChanged,
            c6f01cea5e59c12e37cd6d63e291c0567.TextChanged,
            c75ab370590a478b232b9a2d2df071d43.TextChanged,
            c7b014877cb62381e003b0525af0cf905.TextChanged,
            c8370c86c441dbffd21913c57aa0d25b8.TextChanged,
            c845e406e56e6066b3435915ad2092adf.TextChanged,
            c9760bbda4a8d705c65df78d3d90a82c8.TextChanged,
            cac9ef9be5c695dafdab1e941058182e0.TextChanged,
            cad8e187ae7b934711fdbf1041c347805.TextChanged,
            cae760bbcbd0e985bc8baeaea14e56192.TextChanged,
            cafd699d0fb8721bf30dbb64be7d4f7d6.TextChanged,
            cb9c8ffd5103913fd1e0a8a91b219e5bd.TextChanged,
            cbc4d5a3b05cf6fb9c6352fbe423a1218.TextChanged,
            cc175b23622ab114f520d3fb1be246f78.TextChanged,
            cc1d94d38ce48315ac905066b5fe44dad.TextChanged,
            cc851e35ba025908c1c48fd9bd313e4b3.TextChanged,
            cd7ea1978a08d0ff7bc7d3df470ce6f23.TextChanged,
            ce1678767eb748e2c5c1417d34646b76b.TextChanged,
            ce41af8a1ffa41dbc1913ad699b0a44a5.TextChanged,
            ce9247d7c59d49f849df58995387ae29b.TextChanged,
            cf2dc5d5215015b17c85c1dfc96bee159.TextChanged,
            c0ed949ad305785c020c3b511658503b5.CheckedChanged,
            c13927f05f54cc23f4e9ebfa3d1516092.CheckedChanged,
            c26103ebe4ef037896322fe63a38fa3c4.CheckedChanged,
            c352b43608d35522f94cbe4d1550d0e27.CheckedChanged,
            c38a47549de6fff51f622c24e02155848.CheckedChanged,
            c48362b6b82a663d9a0f4c07253526fc3.CheckedChanged,
            c5ea2f94e25a955501cf6baffe8edac0c.CheckedChanged,
            c854763882bfdc9add2d290c34e11999e.CheckedChanged,
            c8ef5fba1ac404a6b534bc170b806b710.CheckedChanged,
            c94b6ab3aaa5e1a6c811072ede5af00a5.CheckedChanged,
            ca29927b3d9a63e79b350406afc4b68f2.CheckedChanged,
            cab623b37df101715a2130c86a460bb2e.CheckedChanged,
            cb1dc999e166a5e6177fe723c1ee28499.CheckedChanged,
            cbf4f35fa238d30555934f97f4824a340.CheckedChanged,
            cca5973f8f0bc3eef091328ece311e622.CheckedChanged,
            ccdda1d49573e5f8a956a3aa8a62eb410.CheckedChanged,
            cd9b089abdd9a1ec5bb65f4d0ce1d0b48.CheckedChanged
        ' ModoModificacion runs on every text or check change of the listed controls, whatever
        ' caused the change.
        ModoModificacion()
    End Sub
End Class

''' <summary>La conexión con que frmAnalisisECorporal graba: lleva el número del análisis (exploración) en curso.</summary>
Public Class ConexionExploracion
    Inherits Utilidades.ConexionBD
    ''' <summary>
    ''' This holds either the number for the next insert (set by CargarDatos) or the id of the
    ''' analysis shown (set by MostrarAnalisis).
    ''' </summary>
    Public Property Exploracion As Long

    Public Sub New(conexion As OleDbConnection)
        ' The connection goes unchanged to ConexionBD, which performs the queries and writes.
        MyBase.New(conexion)
    End Sub
End Class
