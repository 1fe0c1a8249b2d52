' Loads a client's saved facial analyses into the form and lets the user step through them, newest
' first. On load the form opens its database connections. If a client is already selected
' (gLngNumId above -1) it shows that client; otherwise it opens the client search, and the chosen
' id feeds NavegarDatosCliente. CargarDatos reads the table named after that id into
' datcstDTTLect, and CargarDatosGrabados copies the row at _intNumFilaActual into the controls.
' The previous and next buttons move that index, and stepping past the last saved row leaves the
' history and switches the form to editing the current record.
Imports Utilidades
Imports System.IO
Imports System.Data.OleDb
Partial Public Class frmAnalisisFacial
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"
    Friend WithEvents chkIrregularIntestinals As System.Windows.Forms.CheckBox
    Friend WithEvents pnPathologicos As System.Windows.Forms.Panel
    Friend WithEvents chkAnsiedad As System.Windows.Forms.CheckBox
    Friend WithEvents chkIndigestionMomentos As System.Windows.Forms.CheckBox
    Friend WithEvents chkAgitacion As System.Windows.Forms.CheckBox
    Friend WithEvents chkProblemasSueño As System.Windows.Forms.CheckBox
    Friend WithEvents btnCargarArchivo As System.Windows.Forms.Button
#End Region


#Region "Carga"
    Private Sub frmAnalisisFacial_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Two connections are built, one from the shared configuration and one from the history
        ' database path; only ccstDB is passed to the history connection call below.
        ccstDB = New ConexionBD(gobjCnfDB)
        ccstHist = New ConexionBD(gstrPathDBHistorial)

        gRealizarConexionHistorial(ccstDB)
        Call PantallaInicial()

    End Sub

    Public Sub PantallaInicial()
        ' An id of -1 means no client is selected yet, so the search is opened instead; in both
        ' cases gCerrarSubPantalla is then called on pnPrincipal.
        If gLngNumId > -1 Then
            NavegarDatosCliente()
        Else
            btnBuscarCliente_Click(btnBuscarCliente, Nothing)
        End If

        Call gCerrarSubPantalla(pnPrincipal)
    End Sub

#End Region

    Private Sub btnCerrar_Click(sender As System.Object, e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub lblWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWeb.Click
        If File.Exists(Application.StartupPath & gstrRutaImagen & LCase(Replace(txtWeb.Text, "WWW.", "")) & ".JPG") _
            Then
            ' The file is opened with the program associated with its type, and only when it
            ' exists.
            Dim proc As Process = Process.Start(Application.StartupPath & gstrRutaImagen & LCase(Replace(txtWeb.Text, "WWW.", "")) & ".JPG")
        End If
    End Sub

    Private Sub btnConfiguracion_Click(sender As System.Object, e As System.EventArgs) Handles btnConfiguracion.Click
        Dim form As New ConfRegional.frm_Principal(gobjCnfDB, gstrUsuario, gstrClave, gstrBloqueaConfRegional, gstrAppPath)
        form.Show()
    End Sub

    Private Sub btnClientes_Click(sender As System.Object, e As System.EventArgs) Handles btnClientes.Click
        Dim form As New Clientes.frm_Principal(gobjCnfDB, gstrUsuario, gstrClave, gstrBloqueaConfRegional, gstrAppPath)
        ' ShowDialog blocks until the client form closes; its result is not used.
        If form.ShowDialog() Then
        End If
    End Sub

#Region "Buscar"

    Private Sub btnBuscarCliente_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarCliente.Click
        Dim objBuscar As New Buscar.Clientes
        Dim strResultado As String
        strResultado = objBuscar.Buscar(gobjCnfDB)
        ' The search returns "Cancelado" on cancel; otherwise the text before the first
        ' glstrSeparador is the client id, which becomes the global gLngNumId that names the
        ' history table.
        If strResultado <> "Cancelado" Then
            gLngNumId = Split(strResultado, glstrSeparador)(0)
            Dim strRespuesta As String = Split(strResultado, glstrSeparador)(1)
            NavegarDatosCliente()
        End If
    End Sub

    Private Sub NavegarDatosCliente()
        gCargarTablasHistorial(ccstDB, datcstDTT, dapcstDTP)

        CargarDatos()
    End Sub


    Public Sub CargarDatos()
        ' Start at row 0, which is the newest analysis because of the descending FECHA order
        ' below.
        _intNumFilaActual = 0

        btnAnterior.Visible = False
        parrComentarios.Visible = True
        pnNavegacion.Visible = True
        Dim cmdTemp As OleDbCommandBuilder
        Dim strQuery As String

        ' Each client has its own table named by the id, so the id goes in brackets, e.g. id 42
        ' reads from [42].
        strQuery = "SELECT * FROM [" & gLngNumId & "] ORDER BY FECHA DESC;"
        dapcstDTPLect = New OleDbDataAdapter(strQuery, gobjCnfDB)

        ' Clear out current datatable
        datcstDTTLect = New DataTable
        datcstDTTLect.Reset()

        cmdTemp = New OleDb.OleDbCommandBuilder(dapcstDTPLect)
        ' The builder derives an insert command from the SELECT so the adapter can add rows to the
        ' same table.
        dapcstDTPLect.InsertCommand = cmdTemp.GetInsertCommand(True)

        ' Fill from data adapter

        dapcstDTPLect.Fill(datcstDTTLect)

        If datcstDTTLect.Rows.Count > 0 Then
            'Poner la información en la parte de arriba
            CargarDatosGrabados()
        Else
            'No Existen resultados
            lblNumAnagramas.Text = "No Existen resultados anteriores."
            btnAnterior.Visible = False
            AnalisisFacialAnterior.Text = "No Existen resultados anteriores."
            ' With no history, _blnAbreNavegador is set as it is after stepping past the last
            ' saved row.
            _blnAbreNavegador = True

        End If

    End Sub

    Private Sub CargarDatosGrabados()
        ' _blnCambioFila stays True while the controls are being filled and is cleared at the end.
        _blnCambioFila = True
        _blnAbreNavegador = False
        Dim rowTemp As DataRow

        ModoLectura()
        ' _intNumFilaActual must lie in 0 to Rows.Count - 1; btnSiguiente_Click checks the upper
        ' bound, and btnAnterior is hidden at 0.
        rowTemp = datcstDTTLect.Rows(_intNumFilaActual)

        ' Columns are assigned straight to Text and Checked through implicit conversion, so each
        ' one must hold a value that converts to String or Boolean.
        txtOjoIzquierdo.Text = rowTemp("OjoIzquierdo")
        txtOjoDerecho.Text = rowTemp("OjoDerecho")
        txtNariz.Text = rowTemp("Nariz")
        txtOrejas.Text = rowTemp("Orejas")
        txtCiliaNuclear.Text = rowTemp("Cilia")
        txtRodillaIzquierda.Text = rowTemp("RodillaIzquierda")

        chkTiroides.Checked = rowTemp("chkTiroides")
        chkOvarios.Checked = rowTemp("chkOvarios")
        chkAdrenales.Checked = rowTemp("chkAdrenales")
        chkPrimera.Checked = rowTemp("chkPrimera")
        chkSegunda.Checked = rowTemp("chkSegunda")
        chkTercera.Checked = rowTemp("chkTercera")
        chkIntestinoDeshidratado.Checked = rowTemp("chkIntestinoDeshidratado")
        chkColaIzquierda.Checked = rowTemp("chkColaIzquierda")
        chkEspejo.Checked = rowTemp("chkEspejo")
        chkResey.Checked = rowTemp("chkResey")
        chkRaquis.Checked = rowTemp("chkRaquis")
        chkReflejoCruzado.Checked = rowTemp("chkReflejoCruzado")
        chkDermografismoRoto.Checked = rowTemp("chkDermografismoRoto")
        chkFurunculosis.Checked = rowTemp("chkFurunculosis")
        chkInflamaciones.Checked = rowTemp("chkInflamaciones")
        chkAlergias.Checked = rowTemp("chkAlergias")
        chkPielSeca.Checked = rowTemp("chkPielSeca")
        chkUñasFragiles.Checked = rowTemp("chkUñasFragiles")
        chkCaidaPelo.Checked = rowTemp("chkCaidaPelo")
        chkMalestarAgrava.Checked = rowTemp("chkMalestarAgrava")
        chkFatigaMala.Checked = rowTemp("chkFatigaMala")
        chkMdepresión.Checked = rowTemp("chkMdepresión")
        chkAnsiedad.Checked = rowTemp("chkAnsiedad")
        chkProblemasSueño.Checked = rowTemp("chkProblemasSueño")
        chkAgitacion.Checked = rowTemp("chkAgitacion")
        chkIndigestionMomentos.Checked = rowTemp("chkIndigestionMomentos")
        chkAcidezEstomagoMomentos.Checked = rowTemp("chkAcidezEstomagoMomentos")
        chkIrregularIntestinals.Checked = rowTemp("chkIrregularIntestinals")
        chkVientreHincha.Checked = rowTemp("chkVientreHincha")

        lblNumAnagramas.Text = "Análisis Facial nº: " & rowTemp("NumFacial")

        ' The counter is 1-based: index 1 of 3 rows shows "2 de 3". With a single row only "1 de
        ' 1" is shown, and Siguiente is not made visible here.
        If datcstDTTLect.Rows.Count > 1 Then
            btnSiguiente.Visible = True
            AnalisisFacialAnterior.Text = _intNumFilaActual + 1 & " de " & datcstDTTLect.Rows.Count
        Else
            AnalisisFacialAnterior.Text = "1 de 1"
        End If
        numPagina.Text = _intNumFilaActual + 1

        AnalisisFacialAnterior.Visible = True
        _blnCambioFila = False

    End Sub

    ''' <summary>
    ''' Shared by Siguiente and Avanzar. With 3 rows, index 2 becomes 3, which is not below 3, so
    ''' the form leaves the history view, shows "Registro Actual." and switches to editing through
    ''' ModoModificacion.
    ''' </summary>
    Private Sub btnSiguiente_Click(sender As System.Object, e As System.EventArgs) Handles btnSiguiente.Click, btnAvanzar.Click
        btnAnterior.Visible = True
        _intNumFilaActual = _intNumFilaActual + 1
        If _intNumFilaActual < datcstDTTLect.Rows.Count Then
            CargarDatosGrabados()
        Else
            AnalisisFacialAnterior.Text = _intNumFilaActual + 1 & " de " & datcstDTTLect.Rows.Count
            AnalisisFacialAnterior.Visible = False
            numPagina.Visible = False
            lblNumAnagramas.Text = "Registro Actual."
            _blnCambioFila = True

            ' ModoLectura runs with _blnCambioFila set, as in CargarDatosGrabados, before the form
            ' changes to ModoModificacion.
            ModoLectura()
            _blnCambioFila = False
            pnNavegacion.Visible = False
            btnSiguiente.Visible = False
            _blnAbreNavegador = True
            ModoModificacion()
        End If

    End Sub

    Private Sub btnAnterior_Click(sender As System.Object, e As System.EventArgs) Handles btnAnterior.Click
        btnSiguiente.Visible = True
        ' There is no lower-bound check here; the index cannot go below 0 only because Anterior is
        ' hidden once it reaches 0.
        _intNumFilaActual = _intNumFilaActual - 1

        CargarDatosGrabados()
        If _intNumFilaActual = 0 Then
            btnAnterior.Visible = False
        End If
    End Sub

#End Region

End Class
