' Loads a client's fertility-cycle records into this form and shows them one at a time. On load
' the form opens its connections, and PantallaInicial either loads the client already held in
' NroRegCliente or opens the client search, whose chosen result sets NroRegCliente and triggers
' the same load. The load reads clinic data, then fills dtCiclos through daCiclos with every cycle
' row of the client, and CargaHC copies the row at FilaActual into the controls. CargarHC_Cliente
' separately fills the appointment fields from the client's header record. EsNuevo tells later
' code whether the client has no cycles yet.
Imports System.Data.OleDb
Imports Utilidades

Partial Public Class frmCiclos
    Inherits System.Windows.Forms.Form

    Private Sub frmCiclos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ConeccionCiclos = New ConexionBD(CurrentConnection)
        ConeccionParto = New ConexionBD(CurrentConnectionHC)
        cHC.AbrirConexion(ConeccionCiclos)

        Me.PantallaInicial()
    End Sub


    Public Sub PantallaInicial()

        ' A value of -1 or lower means no client has been chosen yet, so the search dialog opens
        ' instead of a direct load.
        If NroRegCliente > -1 Then
            CargarClientePorId()
        Else
            Me.btnBuscar_Click(btnBuscar, Nothing)
        End If
        ' This runs in both branches, including when the search ends without a selection.
        HabilitarEstudiosClinicos(scMain)
    End Sub


    Private Sub btnBuscArchivoEcoM_Click(sender As Object, e As EventArgs) Handles btnBuscArchivoEcoM.Click
        ' Any existing photo-folder prefix is stripped from the typed text, which is then
        ' lowercased, so typing "AB12" opens StartupPath + folder + "ab12.jpeg"; nothing happens
        ' if that file is absent.
        If IO.File.Exists(Application.StartupPath & ObtRutFotosPacientes & LCase(Replace(txtRutaArchivoEcoMarcar.Text, ObtRutFotosPacientes, "")) & ".jpeg") Then
            Process.Start(Application.StartupPath & ObtRutFotosPacientes & LCase(Replace(txtRutaArchivoEcoMarcar.Text, ObtRutFotosPacientes, "")) & ".jpeg")

        End If

    End Sub

    Private Sub btnConfRegional_Click(sender As Object, e As EventArgs) Handles btnConfRegional.Click
        Dim conf As New ConfRegional.frm_Principal(CurrentConnection, CedulaUsuario, AliasUsuario, NombreCompletoUsuario, StaffClinica)
        conf.Show()
    End Sub

    Private Sub btnCONSULTALIENTE_Click(sender As Object, e As EventArgs) Handles btnCONSULTALIENTE.Click
        Dim Cliente As New Clientes.frm_Principal(CurrentConnection, CedulaUsuario, AliasUsuario, NombreCompletoUsuario, StaffClinica)
        If Cliente.ShowDialog <> Windows.Forms.DialogResult.None Then
        End If
        ' The client form is modal and is disposed once it closes, whatever result it returned.
        Cliente.Dispose()
    End Sub


    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        Dim busqueda As New Buscar.Clientes, DevueltoBusq As String
        DevueltoBusq = busqueda.Buscar(CurrentConnection)

        ' Buscar returns either one of two fixed messages (no selection, or new client) or a
        ' "id||code" pair.
        If DevueltoBusq <> "No se selecciono ningun registro" Then
            If DevueltoBusq = "Cliente Nuevo Registro" Then
                btnCONSULTALIENTE.PerformClick()
            Else
                ' For a result such as "12||A7", NroRegCliente becomes 12 and the load uses that
                ' id.
                NroRegCliente = Split(DevueltoBusq, "||")(0)
                Dim codigoCliente As String = Split(DevueltoBusq, "||")(1)
                CargarClientePorId()
            End If

        End If

    End Sub


    Private Sub CargarClientePorId()
        ' Clinic data is read before the cycle rows and the appointment header.
        cHC.CargaDatosClinica(ConeccionCiclos, CorreoClinica, CedulaClinica)
        CargarDatos()
        CargarHC_Cliente()
    End Sub

    Friend Sub CargarHC_Cliente()

        Dim InseminacionRamas As DataTableReader

        ' Only the first matching header row is read; if there is none, the appointment fields
        ' keep whatever they already showed.
        InseminacionRamas = ConeccionCiclos.ConsultaBD_DataTableReader("Select * from ClientesHC_ClinicaCiclos where NroRegCliente=" & NroRegCliente)

        If InseminacionRamas.Read() Then
            txtNumCITA.Text = IIf(IsDBNull(InseminacionRamas.Item("cNumCita")), "", InseminacionRamas.Item("cNumCita"))
            txtNumPreinscrip.Text = IIf(IsDBNull(InseminacionRamas.Item("cNumPreinsc")), "", InseminacionRamas.Item("cNumPreinsc"))
            txtCodPreinscrip.Text = IIf(IsDBNull(InseminacionRamas.Item("cCodPreinsc")), "", InseminacionRamas.Item("cCodPreinsc"))

            If IsDBNull(InseminacionRamas.Item("dFechaCita")) = False Then
                ' A null appointment date falls back to the current moment rather than leaving the
                ' picker unchanged.
                dtpFECHCONSULT.Value = DateTime.Parse(InseminacionRamas.Item("dFechaCita"))
            Else
                dtpFECHCONSULT.Value = DateTime.Now
            End If

        End If


    End Sub

    Public Sub CargarDatos()
        ' Resetting FilaActual to 0 makes every reload start at the earliest cycle, because the
        ' query orders by dFechaCiclo.
        FilaActual = 0
        btnGuardar.Visible = False
        btnAdd.Visible = True
        btnBorrar.Visible = True
        Dim InseminacionRamas As String, cmdCiclos As OleDb.OleDbCommandBuilder
        InseminacionRamas = "Select * from ClientesCICLOS_ClinicaCiclos where NroRegCliente=" & NroRegCliente & " ORDER BY dFechaCiclo"
        daCiclos = New OleDbDataAdapter(InseminacionRamas, CurrentConnection)
        dtCiclos = New DataTable
        dtCiclos.Reset()
        ' The command builder derives the insert statement from the select, with parameters named
        ' after the columns, so daCiclos can later write new rows to the same table.
        cmdCiclos = New OleDb.OleDbCommandBuilder(daCiclos)
        daCiclos.InsertCommand = cmdCiclos.GetInsertCommand(True)

        Dim cantRegi As Integer = daCiclos.Fill(dtCiclos)

        ' With no rows the form switches to new-record mode, hides navigation and sets EsNuevo
        ' instead of calling CargaHC.
        If dtCiclos.Rows.Count > 0 Then
            CargaHC()
        Else
            lblNumeroDeCiclosRegistrados.Text = "Sin Ciclos Registrados"
            btnGuardar.Visible = False
            lblTOTALLISTACiclo.Text = "Nuevo Registro"
            pnBotonesNavegacion.Visible = False
            EsNuevo = True
        End If

    End Sub

    Private Sub CargaHC()

        ' hayDocInclidosHC is True only while the controls are being filled and is cleared at the
        ' end of this method.
        hayDocInclidosHC = True
        EsNuevo = False
        CargardatosGinecologia()

        ' FilaActual must index an existing row; CargarDatos calls this only when dtCiclos has at
        ' least one row.
        Dim row As DataRow = dtCiclos.Rows(FilaActual)

        CodCiclo.Text = IIf(IsDBNull(row.Item("cCodCiclo")), vbNullString, row.Item("cCodCiclo"))
        dtpFechCiclo.Text = IIf(IsDBNull(row.Item("dFechaCiclo")), "", row.Item("dFechaCiclo"))
        CboMesCiclo.Text = IIf(IsDBNull(row.Item("cMesCiclo")), "", row.Item("cMesCiclo"))
        txtTRATAMIENTOPLAN.Text = IIf(IsDBNull(row.Item("cTratPlanificado")), "", row.Item("cTratPlanificado"))
        txtMetodoPlan.Text = IIf(IsDBNull(row.Item("cMetodoPlanificado")), "", row.Item("cMetodoPlanificado"))
        txtCICLOSANT.Text = IIf(IsDBNull(row.Item("nCiclosAnt")), "", row.Item("nCiclosAnt"))
        txtFechaEmbarazo.Text = IIf(IsDBNull(row.Item("cFechaEmbarazo")), "", row.Item("cFechaEmbarazo"))
        txtFechasEmbAbortados.Text = IIf(IsDBNull(row.Item("cFechaEmbrAbor")), "", row.Item("cFechaEmbrAbor"))
        txtObservCiclo.Text = IIf(IsDBNull(row.Item("cObservCiclo")), "", row.Item("cObservCiclo"))
        ' These flag columns are converted directly, with no DBNull check, unlike the text columns
        ' above.
        chk_PrimerCiclo.Checked = CType(row.Item("lPrimerCiclo"), Boolean)
        chk_CicloCancelado.Checked = CBool(row.Item("lCicloCancelado"))
        txtFECHENVIOPLAN.Text = IIf(IsDBNull(row.Item("cFechaEnvioPlan")), "", row.Item("cFechaEnvioPlan"))
        txtFECHACITA.Text = IIf(IsDBNull(row.Item("dFechaCita")), "", row.Item("dFechaCita"))
        txtHoraCita.Text = IIf(IsDBNull(row.Item("cHoraCita")), "", row.Item("cHoraCita"))
        ' Any nonzero stored value, such as 1 or -1, checks the box; 0 clears it.
        cboComoSabremosEtapa.Checked = CInt(row.Item("lAproxFUM")) <> 0
        checkFurestablecimiento.Checked = (CInt(row.Item("lFurEstablecimiento")) <> 0)
        StaffCBOPLANC.Checked = (CInt(row.Item("lProgMetodoCiclo")) <> 0)
        cbo_Especimen.Checked = (CInt(row.Item("lConEspecimen")) <> 0)
        ' Only a stored 1 checks cboAsperma; any other value, including 0, checks cboSpermcito.
        If row.Item("nAspermaMuestra") = 1 Then
            cboAsperma.Checked = True
        Else
            cboSpermcito.Checked = True
        End If
        ' Same rule: 1 checks cboConcentracion, anything else checks cboFaltaConcentracion.
        If row.Item("nConcSpermatica") = 1 Then
            cboConcentracion.Checked = True
        Else
            cboFaltaConcentracion.Checked = True
        End If
        chk_ERAPRIMIGESTATransf.Checked = CBool(row.Item("lPrimigTransfer"))
        chk_SINDIFCONCEPCION.Checked = CBool(row.Item("lNoPresDifConcep"))
        chk_unICambioDeUT.Checked = CBool(row.Item("lUnica_intentoCambiarUT"))
        chk_FUEUNICOEMBR.Checked = CBool(row.Item("lUnicoEmbrion"))
        chk_FUEUNICOEMBRVIABLE.Checked = CBool(row.Item("lEn_UnicoEmbrionEsViable"))
        chk_CONGELOEMBR.Checked = CBool(row.Item("lCongeloEmbrion"))
        chk_TRANSFDELEMBRCONGELADOS.Checked = CBool(row.Item("lTransfDeEmbrCongel"))
        chk_CONGELOMENOS3EMBRI.Checked = CBool(row.Item("lCongelo_Menos3_Emr"))
        chk_CONGELOMAS3EMBRI.Checked = CBool(row.Item("lCongelo_Mas3_Emr"))
        chk_TRANSFERENCIAPREEMBRIONDIA3.Checked = CBool(row.Item("lTransfPreEmbrionDia3"))
        cbox_TRANSFPREEMBRIONDIA5.Checked = CBool(row.Item("lTransfPreEmbrionDia5"))
        chk_TRANSFEMBRIONFUE10CELULAS.Checked = CBool(row.Item("lMas10Cel_Emrbrion"))
        chk_SEINDICORECEPCIONHCG.Checked = CBool(row.Item("lIndicReceHCG"))
        chk_ESTUDIOECOGRAFIC.Checked = CBool(row.Item("lEstudioEcografico"))
        lblNumeroDeCiclosRegistrados.Text = "Ciclos " & row.Item("nConsecutCicloHC")

        ' The navigation panel is shown only when there are several cycles.
        If dtCiclos.Rows.Count > 1 Then
            pnBotonesNavegacion.Visible = True
            ' With FilaActual 2 and five rows the label reads "3 de 5".
            lblTOTALLISTACiclo.Text = (FilaActual + 1) & " de " & dtCiclos.Rows.Count
        Else
            lblTOTALLISTACiclo.Text = "Unico"
            pnBotonesNavegacion.Visible = False
        End If
        ' The position label is one-based, so row 0 shows as 1.
        lblLIDlistaCiclo.Text = CStr(FilaActual + 1)
        lblTOTALLISTACiclo.Visible = True
        hayDocInclidosHC = False
    End Sub


End Class
