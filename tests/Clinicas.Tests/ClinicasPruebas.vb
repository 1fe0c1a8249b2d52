''' <summary>
''' Los trabajos de 045_Clinicas sobre la base de prueba, con el menú construido como lo abre el arranque. Cada opción
''' del menú pasa antes por la comprobación de licencia de 012, que aquí no pasa nunca: las ventanas que hay detrás se
''' prueban abriéndolas como lo hace el menú tras la comprobación.
''' </summary>
Public Class ClinicasPruebas
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so each test gets its own
    ''' connection from NuevaBase. The constructor writes Config into it and Dispose closes it.
    ''' </summary>
    Private ReadOnly conexion As OleDbConnection = NuevaBase()
    ''' <summary>
    ''' The menu is built once per test in the constructor. Tests run its handlers by name instead
    ''' of clicking buttons, and Dispose closes it along with every other open form.
    ''' </summary>
    Private ReadOnly menu As frm_PrincipalTPV

    ''' <summary>
    ''' The Config row is inserted before the menu is created and shown, because the first test
    ''' expects the company value to already hold the inserted name right after construction.
    ''' </summary>
    Public Sub New()
        Ejecutar(conexion, "INSERT INTO Config (Empresa) VALUES ('Clínica Sol')")
        ' Instance gets the same connection and the same two codes that the Redimensionar gets,
        ' plus the culture name. Show then raises the form's Load, whose results the first test
        ' checks.
        menu = frm_PrincipalTPV.Instance(conexion, "C", "1", New Utilidades.Redimensionar(conexion, "C", "1"), "es-ES")
        menu.Show()
    End Sub

    ''' <summary>Las ventanas de la parte se crean con su constructor Friend, como las crea el menú.</summary>
    Private Shared Function Crear(Of T As Form)(ParamArray argumentos As Object()) As T
        ' NonPublic in the binding flags is what lets Activator reach a Friend constructor. The
        ' argument list picks the overload by its runtime types, so passing no arguments picks the
        ' parameterless constructor.
        Return CType(Activator.CreateInstance(GetType(T), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public, Nothing, argumentos, Nothing), T)
    End Function

    ''' <summary>
    ''' This is a recursive depth-first walk: each child comes before its own descendants. The whole
    ''' tree under c is returned but c itself is not, and a control without children gives an empty
    ''' sequence.
    ''' </summary>
    Private Shared Function Descendientes(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(h) {h}.Concat(Descendientes(h)))
    End Function

    ''' <summary>
    ''' ToList copies OpenForms first, because closing a form removes it from that collection while
    ''' the loop runs. Forms are closed before the connection, so a form that reads or writes while
    ''' closing still finds it open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each ventana In Application.OpenForms.Cast(Of Form).ToList()
            ventana.Close()
        Next
        conexion.Close()
    End Sub

    <Fact>
    Public Sub AlCargarLeeLaEmpresaYMuestraElRotuloSegunElUsuario()
        ' The company value must equal the name inserted in the constructor, which shows that
        ' building and showing the menu read the Config row.
        Assert.Equal("Clínica Sol", A.empresa)
        ' The panel's visibility is expected to follow whether the current user name contains a
        ' lowercase "a": visible when it does, hidden otherwise.
        Assert.Equal(Environment.UserName.Contains("a"), Control(Of Panel)(menu, "PanelPellarix").Visible)
        Pulsar(menu, "ConfiguracionLocal_Click")
        Assert.Equal("Clinicas", Control(Of Label)(menu, "lblDll").Text)
    End Sub

    <Fact>
    Public Sub LaLicenciaNoPasa_NingunaOpcionAbreSuVentana()
        ' La comprobación de 012 lee su licencia con SQL oculto y falla antes de abrir nada.
        Dim antes = Application.OpenForms.Count
        ' Each of these four handlers must throw, because the licence check runs first and fails
        ' here. The form count taken before the loop is compared afterwards, which proves none of
        ' them left a window open before failing.
        For Each opcion In {"cmdCiclos_Click", "cmdAECorporal_Click", "cmdHistClinica_Click", "Button3_Click"}
            Assert.ThrowsAny(Of Exception)(Sub() Pulsar(menu, opcion))
        Next
        Assert.Equal(antes, Application.OpenForms.Count)
    End Sub

    <Fact>
    Public Sub LaBanderaAbreLaConfiguracionRegional()
        ' The flag handler is expected to open the regional configuration form. Assert.Single
        ' fails both when it is missing and when two copies are open.
        Pulsar(menu, "Bandera_Click")
        Assert.Single(Application.OpenForms.OfType(Of ConfiguracionRegional.frmPrincipal)())
    End Sub

    <Fact>
    Public Sub LaPlantillaGrabaLasOpcionesMarcadas()
        ' With no arguments, Crear picks the parameterless Friend constructor.
        Dim plantillas = Crear(Of frmPlantillasTPV)()
        plantillas.Show()
        Control(Of CheckBox)(plantillas, "chkCiclos").Checked = True
        ' Button1 saves the template. Exactly one PlantillasTPV row must have Ciclos set and
        ' Historial cleared, matching the one box ticked, and the window must hide itself
        ' afterwards.
        Control(Of Button)(plantillas, "Button1").PerformClick()
        Assert.Equal(1L, Valor(conexion, "SELECT COUNT(*) FROM PlantillasTPV WHERE Ciclos <> 0 AND Historial = 0"))
        Assert.False(plantillas.Visible)
    End Sub

    <Fact>
    Public Sub LaFichaDeEmpleadosEsLaVentanaDeEmpleados()
        ' The assertion requires frmEmpleados to be or derive from the employees' main form.
        ' Showing it first checks that construction with True and loading do not throw.
        Using ficha As New frmEmpleados(True)
            ficha.Show()
            Assert.IsAssignableFrom(Of Empleados.frmPrincipal)(ficha)
        End Using
    End Sub

    <Fact>
    Public Sub LosCiclosDelPacienteSeCarganEnOrdenDeFecha()
        Ejecutar(conexion, "INSERT INTO ClientesHC_ClinicaCiclos (NroRegCliente, cNumCita) VALUES (7, 'C-12')")
        ' Patient 7's later cycle is inserted before the earlier one. The expected "Inseminación"
        ' shown as "1 de 2" therefore proves the form orders cycles by dFechaCiclo, not by
        ' insertion order.
        Ejecutar(conexion, "INSERT INTO ClientesCICLOS_ClinicaCiclos (NroRegCliente, dFechaCiclo, cTratPlanificado, nConsecutCicloHC) VALUES (7, '2026-03-01', 'FIV', 2)")
        Ejecutar(conexion, "INSERT INTO ClientesCICLOS_ClinicaCiclos (NroRegCliente, dFechaCiclo, cTratPlanificado, nConsecutCicloHC) VALUES (7, '2026-01-01', 'Inseminación', 1)")
        ' The patient code is set before Crear because the form is expected to load patient 7's
        ' history number and cycles when it is shown.
        A.codcliente = 7
        Using ciclos = Crear(Of frmCiclos)()
            ciclos.Show()
            Assert.Equal("C-12", Control(Of TextBox)(ciclos, "txtNumCITA").Text)
            Assert.Equal("Inseminación", Control(Of TextBox)(ciclos, "txtTRATAMIENTOPLAN").Text)
            Assert.Equal("1 de 2", Control(Of Label)(ciclos, "lblTOTALLISTACiclo").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ElTratamientoMuestraLosPresupuestosDelPacienteYSusLineas()
        Ejecutar(conexion, "INSERT INTO Cliente (codigo, Nombre, ApellidoPaterno) VALUES (4, 'Ana', 'Ruiz')")
        ' One header and one line for patient 4, clinic 1 and titID 1, so the budget list is
        ' expected to hold exactly one entry.
        Ejecutar(conexion, "INSERT INTO TratamientosCabecera (titClinica, titCodPaciente, titID, titNombre) VALUES (1, 4, 1, 'Peeling')")
        Ejecutar(conexion, "INSERT INTO TratamientosLineas (titClinica, titCodPaciente, titNumero, titLinea, titID, titNumHistoria, titFac, titDescuento, titFecha, titFecha2, titNombre, titDescrip, titppto, titPrecio) " &
                           "VALUES (1, 4, 1, 1, 1, 'H4', 0, 10, '2026-02-01', '2026-08-01', 'Peeling', 'Tres sesiones', 'Sesión', 60)")
        A.codcliente = 4
        ' Crear picks the Friend constructor that takes these two strings.
        Using tratamiento = Crear(Of frmTratamiento)("Facial", "Tratamiento facial")
            tratamiento.Show()
            Assert.Equal("Ana Ruiz", Control(Of Label)(tratamiento, "cDatosPaciente").Text)
            Dim lista = Control(Of DataGridView)(tratamiento, "cGrid_Lista_Presupuestos")
            ' The blank placeholder row that a DataGridView adds when AllowUserToAddRows is on is
            ' subtracted. With the one inserted budget, Rows.Count is 2 with the placeholder and 1
            ' without, and both give 1.
            Assert.Equal(1, lista.Rows.Count - If(lista.AllowUserToAddRows, 1, 0))
            ' Clicking column 0 of row 0 in the budget list is expected to load that budget's
            ' description into tTextoMult1. It also loads its lines into the lines grid, whose
            ' first cell carries titppto.
            Pulsar(tratamiento, "A_cGrid_Lista_Presupuestos_CellClick", New DataGridViewCellEventArgs(0, 0))
            Assert.Equal("Tres sesiones", Control(Of TextBox)(tratamiento, "tTextoMult1").Text)
            Assert.Equal("Sesión", Control(Of DataGridView)(tratamiento, "cGrid_Lineas_Presupuesto").Rows(0).Cells(0).Value)
        End Using
    End Sub

    <Fact>
    Public Sub ElTratamientoSinNombreSeAbreYAlCancelarNoRepiteSusLineas()
        Ejecutar(conexion, "INSERT INTO Cliente (codigo, Nombre, ApellidoPaterno) VALUES (4, 'Ana', 'Ruiz')")
        ' Header and line leave titNombre and titDescrip null. The form is expected to open the
        ' budget anyway and show tTexto6 empty.
        Ejecutar(conexion, "INSERT INTO TratamientosCabecera (titClinica, titCodPaciente, titID) VALUES (1, 4, 1)")
        Ejecutar(conexion, "INSERT INTO TratamientosLineas (titClinica, titCodPaciente, titNumero, titLinea, titID, titNumHistoria, titFac, titDescuento, titFecha, titFecha2, titppto, titPrecio) " &
                           "VALUES (1, 4, 1, 1, 1, 'H4', 0, 10, '2026-02-01', '2026-08-01', 'Sesión', 60)")
        A.codcliente = 4
        Using tratamiento = Crear(Of frmTratamiento)("Facial", "Tratamiento facial")
            tratamiento.Show()
            Pulsar(tratamiento, "A_cGrid_Lista_Presupuestos_CellClick", New DataGridViewCellEventArgs(0, 0))
            Assert.Equal("", Control(Of TextBox)(tratamiento, "tTexto6").Text)
            ' After cancelling, the lines grid must still hold one row, so cancel is expected to
            ' reload the lines rather than append them again. Rows.Count is compared directly
            ' here, with no placeholder subtracted.
            Pulsar(tratamiento, "A_cCancelarT_Click")
            Dim lineas = Control(Of DataGridView)(tratamiento, "cGrid_Lineas_Presupuesto")
            Assert.Equal(1, lineas.Rows.Count)
            Assert.Equal("Sesión", lineas.Rows(0).Cells(0).Value)
        End Using
    End Sub

    <Fact>
    Public Sub LasActuacionesSeCorrigenYBorranPorSuIdTrasBorrarUnaIntermedia()
        Using tratamiento = Crear(Of frmTratamiento)("Facial", "Tratamiento facial")
            ' Each pass makes a new action and saves it, leaving three actions, A, B and C, in
            ' order.
            For Each texto In {"A", "B", "C"}
                Pulsar(tratamiento, "btnNewTratClick")
                Control(Of TextBox)(tratamiento, "txtNuevoTratamiento").Text = texto
                Pulsar(tratamiento, "btnSaveTratClick")
            Next
            ' Column 1 of row 1 selects B, which is deleted. The same cell then selects what moved
            ' into row 1, C, which is renamed to C2 and saved over its own record.
            Pulsar(tratamiento, "DgvTratamientosCellClick", New DataGridViewCellEventArgs(1, 1))
            Pulsar(tratamiento, "btnDeleteClick")
            Pulsar(tratamiento, "DgvTratamientosCellClick", New DataGridViewCellEventArgs(1, 1))
            Control(Of TextBox)(tratamiento, "txtNuevoTratamiento").Text = "C2"
            Pulsar(tratamiento, "btnSaveTratClick")
            ' After the deletion, a new action D is added. Its ID must differ from those of the
            ' two actions that remain.
            Pulsar(tratamiento, "btnNewTratClick")
            Control(Of TextBox)(tratamiento, "txtNuevoTratamiento").Text = "D"
            Pulsar(tratamiento, "btnSaveTratClick")
            ' Read back ordered by ID, the names must be A, C2, D with three distinct IDs. This
            ' shows the correction landed on C's record by its ID and that D was not given an ID
            ' already in use.
            Assert.Equal("A,C2,D", Valor(conexion, "SELECT group_concat(Tratamiento) FROM (SELECT Tratamiento FROM Pacientes_Plantaciones_Tratamientos ORDER BY ID)"))
            Assert.Equal(3L, Valor(conexion, "SELECT COUNT(DISTINCT ID) FROM Pacientes_Plantaciones_Tratamientos"))
        End Using
    End Sub

    <Fact>
    Public Sub ElClienteBuscadoSeEligeYUnaFotoSinComentariosSeVe()
        Ejecutar(conexion, "INSERT INTO Cliente (codigo, Nombre, ApellidoPaterno) VALUES (3, 'Eva', 'Gil')")
        Ejecutar(conexion, "INSERT INTO Clientes (IdCliente, idfichaseg) VALUES (3, 30)")
        ' The photo row sets only the date, title and path, so every other text field of the photo
        ' reads back empty.
        Ejecutar(conexion, "INSERT INTO Fotos (id_paciente, fec_foto, titulo_foto, path_foto) VALUES (3, '2026-01-10', 'Antes', 'fotos\3\antes.jpg')")
        ' Sin cliente en el menú, la ventana abre primero la búsqueda.
        A.codcliente = -1
        ' The AlAbrirse action is prepared before Show because, with codcliente at -1, the search
        ' opens during Show. Its action presses the AcceptButton, choosing patient 3, and the
        ' Using block disposes both objects.
        Using seguimiento = Crear(Of frmSeguimientoFotografico)(), eleccion = AlAbrirse(Sub(b) b.AcceptButton.PerformClick(), "Clientes")
            seguimiento.Show()
            Assert.Equal("Eva Gil", Control(Of Label)(seguimiento, "lblPaciente").Text)
            ' Selecting the first photo row and pressing btn_View is expected to put its title in
            ' txt_AntPersPatol and leave txt_PuntEye empty.
            Pulsar(seguimiento, "DataGridView1_CellClick", New DataGridViewCellEventArgs(0, 0))
            Control(Of Button)(seguimiento, "btn_View").PerformClick()
            Assert.Equal("Antes", Control(Of TextBox)(seguimiento, "txt_AntPersPatol").Text)
            Assert.Equal("", Control(Of TextBox)(seguimiento, "txt_PuntEye").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ElSeguimientoMuestraLasFotosDelPacienteYGrabaUnaNueva()
        Ejecutar(conexion, "INSERT INTO Cliente (codigo, Nombre, ApellidoPaterno) VALUES (3, 'Eva', 'Gil')")
        Ejecutar(conexion, "INSERT INTO clientes_fotos (idfoto, idcliente, NombreFoto, Descripcion, fecha) VALUES (1, 3, '', 'Antes', '2026-01-10')")
        A.codcliente = 3
        Using seguimiento = Crear(Of frmSeguimientoFotografico)()
            seguimiento.Show()
            Assert.Equal("Eva Gil", Control(Of Label)(seguimiento, "lblPaciente").Text)
            ' Descendientes searches the panel's whole control tree, so a photo object nested
            ' inside inner containers is still found. Exactly one must exist for the one stored
            ' photo.
            Assert.Single(Descendientes(Control(Of PanelTactil.PanelTactil)(seguimiento, "PanelTactil1")).OfType(Of PanelTactil2017.ObjetoPanel))
            Pulsar(seguimiento, "btn_new_Click")
            Control(Of TextBox)(seguimiento, "txt_AntPersPatol").Text = "Después"
            Control(Of TextBox)(seguimiento, "txt_InputUser").Text = "fotos\3\despues.jpg"
            ' Saving is expected to write the new title to Fotos for patient 3. The header grid,
            ' ignoring its new-row placeholder, must then list one photo.
            Pulsar(seguimiento, "btn_save2_Click")
            Assert.Equal("Después", Valor(conexion, "SELECT titulo_foto FROM Fotos WHERE id_paciente = 3"))
            Assert.Equal(1, Control(Of DataGridView)(seguimiento, "DataGridView_FOTOS_PACIENTE_CAB").Rows.Cast(Of DataGridViewRow).Count(Function(f) Not f.IsNewRow))
        End Using
    End Sub

    <Fact>
    Public Sub ElAnalisisCorporalSeGrabaParaElClienteYSeVuelveAVer()
        Ejecutar(conexion, "INSERT INTO Cliente (codigo, Nombre, ApellidoPaterno) VALUES (5, 'Luis', 'Mora')")
        A.codcliente = 5
        Using analisis = Crear(Of frmAnalisisECorporal)()
            analisis.Show()
            Assert.Equal("Luis Mora", Control(Of Label)(analisis, "lblNomCliente").Text)
            ' The weight is typed with a comma as decimal separator and is expected to be stored
            ' and read back as the same text "71,5".
            Control(Of TextBox)(analisis, "txtPeso").Text = "71,5"
            Control(Of CheckBox)(analisis, "ck_fruta").Checked = True
            ' The first save for client 5 is expected to create analysis number 1. The weight is
            ' then cleared, so going back proves the form reloads the saved values from the
            ' database rather than keeping the typed text.
            Pulsar(analisis, "cmdAceptar_Click")
            Assert.Equal("71,5", Valor(conexion, "SELECT peso FROM analisi WHERE idcliente = 5 AND idanalisi = 1"))
            Control(Of TextBox)(analisis, "txtPeso").Text = ""
            Control(Of Button)(analisis, "btnRetroceder").PerformClick()
            Assert.Equal("71,5", Control(Of TextBox)(analisis, "txtPeso").Text)
            Assert.True(Control(Of CheckBox)(analisis, "ck_fruta").Checked)
            ' Corregir el análisis que se ve lo graba sobre él, con un apóstrofo en un texto.
            Control(Of TextBox)(analisis, "txtPeso").Text = "72"
            Control(Of TextBox)(analisis, "c_tlargas").Text = "O'Brien"
            ' Saving while an analysis is shown must update analysis 1 instead of adding a second
            ' one. The stored t_larga must equal the typed text, apostrophe included.
            Pulsar(analisis, "cmdAceptar_Click")
            Assert.Equal("72", Valor(conexion, "SELECT peso FROM analisi WHERE idcliente = 5 AND idanalisi = 1"))
            Assert.Equal("O'Brien", Valor(conexion, "SELECT t_larga FROM analisi WHERE idcliente = 5 AND idanalisi = 1"))
            Control(Of Button)(analisis, "btnRetroceder").PerformClick()
            ' The ticked box must still be ticked after the update and the reload.
            Assert.True(Control(Of CheckBox)(analisis, "ck_fruta").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub LosDiagnosticosDelClienteSeRecorren()
        Ejecutar(conexion, "INSERT INTO Diagnosticos (idcliente, Fecha, Campo1, Campo19) VALUES (6, '2026-01-05', 'Piel seca', 'Revisión')")
        ' Client 6 has two diagnoses: the earlier one also fills Campo19, the later one does not.
        ' The form opens on the earlier one, and btnSiguiente moves to the later one.
        Ejecutar(conexion, "INSERT INTO Diagnosticos (idcliente, Fecha, Campo1) VALUES (6, '2026-02-05', 'Mejoría')")
        A.codcliente = 6
        Using diagnosticos = Crear(Of frmDiagnosticos)()
            diagnosticos.Show()
            Assert.Equal("Piel seca", Control(Of TextBox)(diagnosticos, "txtCampo1").Text)
            Assert.Equal("Revisión", Control(Of TextBox)(diagnosticos, "txtCampo19").Text)
            Control(Of Button)(diagnosticos, "btnSiguiente").PerformClick()
            Assert.Equal("Mejoría", Control(Of TextBox)(diagnosticos, "txtCampo1").Text)
            ' El botón atrás (btnRetroceder, el mismo del análisis corporal) vuelve al primero.
            Control(Of Button)(diagnosticos, "btnRetroceder").PerformClick()
            Assert.Equal("Piel seca", Control(Of TextBox)(diagnosticos, "txtCampo1").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ElAnalisisFacialMuestraLaTablaDeProtocoloMasReciente()
        Ejecutar(conexion, "INSERT INTO Cliente (codigo, Nombre, ApellidoPaterno) VALUES (8, 'Sara', 'Vidal')")
        Ejecutar(conexion, "INSERT INTO TBL_TABLAPROTOCOLOFACIAL (ID_Cliente, FechaTablaProtocolo, FRostro1, Jnnariz5) VALUES (8, '2026-01-01', 0, 0)")
        ' Client 8 has two protocol tables with different values. The form is expected to open on
        ' the newer one, shown as "1 de 2" with its shape and nose boxes set, and btSgtef moves to
        ' the older one.
        Ejecutar(conexion, "INSERT INTO TBL_TABLAPROTOCOLOFACIAL (ID_Cliente, FechaTablaProtocolo, FRostro1, Jnnariz5) VALUES (8, '2026-03-01', 7, 1)")
        A.codcliente = 8
        Using facial = Crear(Of frmAnalisisFacial2)()
            facial.Show()
            Assert.Equal("Sara Vidal", Control(Of Label)(facial, "lblCliente").Text)
            Assert.True(Control(Of RadioButton)(facial, "rbOvoide").Checked)
            Assert.True(Control(Of CheckBox)(facial, "chNariz").Checked)
            Assert.Equal("1 de 2", Control(Of Label)(facial, "lblContadorHistorias").Text)
            Control(Of Button)(facial, "btSgtef").PerformClick()
            Assert.True(Control(Of RadioButton)(facial, "rbTrian").Checked)
            ' Pressing btSgtef past the last table is expected to show "Ultima historia" and clear
            ' the shape option.
            Control(Of Button)(facial, "btSgtef").PerformClick()
            Assert.Equal("Ultima historia", Control(Of Label)(facial, "lblNumeroUsuario").Text)
            Assert.False(Control(Of RadioButton)(facial, "rbTrian").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ElAnalisisFacialLeeLosAnalisisDeLaTablaDelCliente()
        ' Cada cliente guarda sus análisis en una tabla con su número por nombre.
        Ejecutar(conexion, "INSERT INTO Cliente (codigo, Nombre, ApellidoPaterno) VALUES (8, 'Sara', 'Vidal')")
        ' The client's table exists with only a FECHA column and no rows, which must make the form
        ' report that there are no earlier results.
        Ejecutar(conexion, "CREATE TABLE [8] (FECHA DATETIME)")
        A.codcliente = 8
        Using facial = Crear(Of frmAnalisisFacial)()
            facial.Show()
            Assert.Equal("No Existen resultados anteriores.", Control(Of Label)(facial, "AnalisisFacialAnterior").Text)
        End Using
    End Sub

    <Fact>
    Public Sub LasObservacionesDelClienteSeAbrenConElContextoDelMenu()
        ' Attribute 1 is the one the text row points to through idVet_Atributo.
        Ejecutar(conexion, "INSERT INTO Vet_Atributo (idVet_Atributo, Nombre) VALUES (1, 'Observaciones')")
        Ejecutar(conexion, "INSERT INTO Vet_AtributoTexto (idVet_Clientes, idVet_Atributo, Fecha_Texto, Texto) VALUES (9, 1, '2026-02-02', 'Piel sensible')")
        A.codcliente = 9
        ' frmHistorial is built with the values held by A, -1 before the client code, and client
        ' 9. Its only grid must show the stored text in the Texto column of its first row.
        Using historial As New Clientes.frmHistorial(A.Conexion, A.Disco, A.Carpeta, A.Tamaño, A.Idioma, A.Usuario, A.empresa, -1, A.codcliente)
            historial.Show()
            Assert.Equal("Piel sensible", historial.Controls.OfType(Of DataGridView).Single().Rows(0).Cells("Texto").Value)
        End Using
    End Sub
End Class
