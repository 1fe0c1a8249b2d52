' A report window lets the user pick a date range, a client or a year, then fills gridInformes
' from the mensajes table through OleDb and Access date literals, turning each status code into
' text. The constructor reads configuration, builds and scales the form through lanzarPrincipal,
' and stores the report kind in ConsultaListado. Shown prepares the selection panel for that kind,
' cmdContinuar runs the matching query, and CerrarSeleccionFechas then swaps the selection panel
' for the results. Option Compare Text makes the Select Case and the "=" and "<>" string tests in
' this class ignore case. The resize handlers keep AnchoInicial and AltoInicial as the baseline
' size that the shared Resizer scales from.
Option Compare Text

Imports AppGlobals

Public Class frmListados
    ''' <summary>
    ''' Baseline size. It is reset after every rescale so that the next CambiarTamaño call scales
    ''' from the size the form actually has.
    ''' </summary>
    Private AltoInicial As Double
    Private AnchoInicial As Double
    ''' <summary>
    ''' Report kind, compared against sLibres, sOcupados, sEstadoCuentas and sCreditos in
    ''' cmdContinuar_Click and frmListados_Shown.
    ''' </summary>
    Private ConsultaListado As String
    ''' <summary>
    ''' Format used to write dates inside the SQL #…# literals. It is replaced by strMDBFechaTactil
    ''' when the connection string matches strCasa1 or strCasa2.
    ''' </summary>
    Private cadenaFechas As String
    Private esPanelTactil As Boolean
    ''' <summary>
    ''' Contract id used by MostrarEstadoCuentas. It starts from the GridUltimoId setting,
    ''' defaulting to "0", and is overwritten by the client search in ExistenRegistrosManual.
    ''' </summary>
    Private ultimoId As Long

    Private _ConexionBD As Utilidades.ConexionBD

    Public Sub New(ByVal _titulo As String, ByVal _listado As String)

        cadenaFechas = strConexion.getStringFormatoFechas
        ' esPanelTactil must be set before lanzarPrincipal, because the first CambiarTamaño call
        ' there reads it.
        esPanelTactil = (ObtenerValorConfig("PanelTactil") <> 0)
        ultimoId = ObtenerValorConfig("GridUltimoId", "0")

        _ConexionBD = New Utilidades.ConexionBD(AppGlobals2.Connection)

        ' lanzarPrincipal calls InitializeComponent, so lblTitulo and the other controls exist
        ' only after this line.
        lanzarPrincipal()

        'Titulo del frmlistados
        lblTitulo.Text = _titulo
        ConsultaListado = _listado

        ' LCase lowers only the connection string, and String.Contains compares ordinally, so a
        ' match depends on the case of strCasa1 and strCasa2. Because this override runs after
        ' lanzarPrincipal, the first scaling used the PanelTactil value, and only later resizes
        ' use PanelTactilLejos.
        If LCase(AppGlobals2.Connection.ConnectionString).Contains(strCasa1) Or LCase(AppGlobals2.Connection.ConnectionString).Contains(strCasa2) Then
            esPanelTactil = (ObtenerValorConfig("PanelTactilLejos") <> 0)
            cadenaFechas = strMDBFechaTactil
        End If

    End Sub

    ''' <summary>
    ''' Builds the controls, colours them, scales them to the target size, translates them, and
    ''' publishes the form's colours into AppGlobals2.
    ''' </summary>
    Public Sub lanzarPrincipal()
        InitializeComponent()

        'Generamos la instancia del Objeto colorear
        AppGlobals2.Colorizer = New Utilidades.Colorear(AppGlobals2.Connection,
                                AppGlobals2.MailHost,
                                AppGlobals2.MailUser,
                                Reflection.Assembly.GetExecutingAssembly.GetName().Name &
                                "-" & Me.GetType.ToString)

        ' The Colorizer lives in AppGlobals2, so cmd_Zoom2_Click reuses this same instance.
        AppGlobals2.Colorizer.ColorearFormulario(Me)

        'Redimensionamos
        AppGlobals2.Resizer.ObtenerDimensiones(AnchoInicial, AltoInicial)
        ' The designer size is passed as the old size and the values from ObtenerDimensiones as
        ' the new one, the same old-then-new order the resize handlers use.
        AppGlobals2.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, AnchoInicial, AltoInicial, esPanelTactil)

        ' Storing the scaled size makes AnchoInicial non-zero, which is what lets
        ' frmListados_Resize start rescaling.
        AnchoInicial = Me.Width
        AltoInicial = Me.Height

        TraducirFormulario()

        ' Both colours are read after ColorearFormulario has run on this form.
        AppGlobals2.SecondaryColor = AppGlobals2.Colorizer.Obtenercolorletra
        AppGlobals2.PrimaryColor = cmd_Salir.FlatAppearance.BorderColor

    End Sub

    Private Sub TraducirFormulario()
        'Traducimos el formulario
        If AppGlobals2.MailSender <> strESP Then
            AppGlobals2.Language = New Utilidades.Idiomas
            AppGlobals2.Language.TraducirFormulario(AppGlobals2.Connection, Me)
        End If
    End Sub

    ''' <summary>
    ''' Records the size before a user drag, so that ResizeEnd can scale from it.
    ''' </summary>
    Private Sub frmListados_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        AnchoInicial = Me.Width
        AltoInicial = Me.Height
    End Sub

    ''' <summary>
    ''' Puts the form back to its pre-drag size and lets the Resizer scale from there. For example,
    ''' with a baseline of 800x600 dragged to 1000x750, the form returns to 800x600,
    ''' CambiarTamaño(Me, 800, 600, 1000, 750, …) runs, and the resulting size becomes the new
    ''' baseline.
    ''' </summary>
    Private Sub frmListados_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

        Dim ancho As Double = Me.Width
        Dim alto As Double = Me.Height
        Me.Width = AnchoInicial
        Me.Height = AltoInicial

        AppGlobals2.Resizer.CambiarTamaño(Me, AnchoInicial, AltoInicial, ancho, alto, esPanelTactil)

        AnchoInicial = Me.Width
        AltoInicial = Me.Height


    End Sub

    Private Sub frmListados_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Only a Normal window rescales, so minimising or maximising leaves the baseline
        ' unchanged.
        ' Before lanzarPrincipal stores that size (AnchoInicial 0) there is none to go back to, and the resizes
        ' that this handler and the Resizer make while scaling are not scaled again.
        Static enCurso As Boolean
        If Me.WindowState = FormWindowState.Normal AndAlso AnchoInicial > 0 AndAlso Not enCurso Then
            enCurso = True
            Dim ancho As Double = Me.Width
            Dim alto As Double = Me.Height
            Me.Width = AnchoInicial
            Me.Height = AltoInicial
            AppGlobals2.Resizer.CambiarTamaño(Me, AnchoInicial, AltoInicial, ancho, alto, esPanelTactil)
            AnchoInicial = Me.Width
            AltoInicial = Me.Height
            enCurso = False
        End If
    End Sub

    Private Sub cmd_Zoom1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom1.Click
        ' Delegates to the shared Resizer, which acts on this form.
        AppGlobals2.Resizer.ReducirResolucion(Me)
    End Sub

    Private Sub cmd_Zoom2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom2.Click
        ' Advances the Colorizer's colour index, then repaints this form with it.
        AppGlobals2.Colorizer.AumentarIndicecol()
        AppGlobals2.Colorizer.ColorearFormulario(Me)
    End Sub

    Private Sub cmd_Zoom3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr_Zoom3.Click
    End Sub

    Private Sub cmd_Ayuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click
        ' The help file name is the title with "Informe" removed, lowercased, and placed in the
        ' startup folder. For example, "Informe Ventas" gives "\ ventas.pdf", with the leading
        ' space kept. If the file is absent, nothing happens. Process.Start opens the PDF with its
        ' associated application.
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\" & LCase(Replace(lblTitulo.Text, "Informe", "")) & ".pdf") Then
            System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath & "\" & LCase(Replace(lblTitulo.Text, "Informe", "")) & ".pdf")
        End If
    End Sub

    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        Close()
    End Sub

    Private Sub cmdContinuar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinuar.Click
        ' When no case matches, no query runs, yet CerrarSeleccionFechas still switches panels and
        ' shows the grid's current row count.
        Select Case ConsultaListado
            Case sLibres
                MostrarResultadoFechas()

            Case sOcupados
                MostrarResultadoOcupados()

            Case sEstadoCuentas
                MostrarEstadoCuentas()
            Case sCreditos
                MostrarHistorico()
        End Select

        CerrarSeleccionFechas()
    End Sub

    Private Sub MostrarResultadoFechas()

        ' Both bounds are inclusive, so rows dated on either selected day are kept. The dates are
        ' written as Access #…# literals in the cadenaFechas format. estado is aliased to
        ' cod_estado so it binds to the hidden column, and the visible estado column is filled in
        ' below.
        Dim varSql As String = "SELECT id, fecha, hora, destinatario,telefono,mensaje,estado as cod_estado FROM mensajes
            Where (fecha>=#" & Format(mcDesde.SelectionEnd, cadenaFechas) &
            "# And fecha<=#" & Format(mcHasta.SelectionEnd, cadenaFechas) & "#)  ORDER BY ID;"

        ' Fill opens the connection if it is closed and closes it again afterwards.
        Dim da As New OleDb.OleDbDataAdapter(varSql, AppGlobals2.Connection)
        Dim ds As New DataSet
        da.Fill(ds, "Senvios")
        gridInformes.DataSource = ds.Tables("Senvios")
        ' Each row's estado text comes from its hidden cod_estado, so a code of 2 shows "Enviado".
        For Each row As DataGridViewRow In gridInformes.Rows
            row.Cells("estado").Value = ObtenerEstadoMensaje(CInt(row.Cells("cod_estado").Value))

            ' Both a NULL and an empty recipient are displayed as "Desconocido".
            If row.Cells("destinatario").Value Is DBNull.Value Then
                row.Cells("destinatario").Value = "Desconocido"
            ElseIf row.Cells("destinatario").Value.ToString = "" Then
                row.Cells("destinatario").Value = "Desconocido"
            End If
        Next
    End Sub

    Private Sub MostrarResultadoOcupados()
        ' Same as MostrarResultadoFechas, plus a LIKE test that drops recipients matching
        ' Ad.Constantes.Simbolos.ALL. Any wildcard characters in that symbol therefore act as a
        ' pattern.
        Dim varSql As String = "SELECT id, fecha, hora, destinatario,telefono,mensaje,estado as cod_estado FROM mensajes
            Where (fecha>=#" & Format(mcDesde.SelectionEnd, cadenaFechas) &
            "# And fecha<=#" & Format(mcHasta.SelectionEnd, cadenaFechas) & "#) " &
            " AND (destinatario NOT LIKE '" & Ad.Constantes.Simbolos.ALL & "') ORDER BY ID;"

        Dim da As New OleDb.OleDbDataAdapter(varSql, AppGlobals2.Connection)
        Dim ds As New DataSet
        Dim tv As Integer = da.Fill(ds, "Senvios")
        gridInformes.DataSource = ds.Tables("Senvios")
        For Each row As DataGridViewRow In gridInformes.Rows
            row.Cells("estado").Value = ObtenerEstadoMensaje(CInt(row.Cells("cod_estado").Value))

            If row.Cells("destinatario").Value Is DBNull.Value Then
                row.Cells("destinatario").Value = "Desconocido"
            ElseIf row.Cells("destinatario").Value.ToString = "" Then
                row.Cells("destinatario").Value = "Desconocido"
            End If
        Next

    End Sub

    Private Sub MostrarEstadoCuentas()
        ' Also restricts the rows to one contract. For example, a client search returning
        ' "42|Cliente" adds "AND contrato=42".
        Dim varSql As String = "SELECT id, fecha, hora, destinatario,telefono,mensaje,estado as cod_estado FROM mensajes
            Where (fecha>=#" & Format(mcDesde.SelectionEnd, cadenaFechas) &
            "# And fecha<=#" & Format(mcHasta.SelectionEnd, cadenaFechas) & "#) " &
            " AND (destinatario NOT LIKE '" & Ad.Constantes.Simbolos.ALL & "') " &
            " AND contrato=" & ultimoId & " ORDER BY ID;"

        Dim da As New OleDb.OleDbDataAdapter(varSql, AppGlobals2.Connection)
        Dim ds As New DataSet
        Dim tv As Integer = da.Fill(ds, "Senvios")
        gridInformes.DataSource = ds.Tables("Senvios")
        For Each row As DataGridViewRow In gridInformes.Rows
            row.Cells("estado").Value = ObtenerEstadoMensaje(CInt(row.Cells("cod_estado").Value))

            If row.Cells("destinatario").Value Is DBNull.Value Then
                row.Cells("destinatario").Value = "Desconocido"
            ElseIf row.Cells("destinatario").Value.ToString = "" Then
                row.Cells("destinatario").Value = "Desconocido"
            End If
        Next

    End Sub

    Private Sub MostrarHistorico()
        Dim txt As String = "Histórico de " & cbAnio.SelectedText & " del Contrato xxxxx"
    End Sub

    ''' <summary>
    ''' Codes 0 to 5 map to status names. Any other code returns an empty string.
    ''' </summary>
    Private Function ObtenerEstadoMensaje(ByVal intCod As Integer) As String
        Dim txt As String = ""
        Select Case intCod
            Case 0
                txt = sPendiente
            Case 1
                txt = "Llamando"
            Case 2
                txt = "Enviado"
            Case 3
                txt = "Bloqueado"
            Case 4
                txt = "No_enviado"
            Case 5
                txt = "Recibido"
        End Select

        Return txt
    End Function

    ''' <summary>
    ''' The results frame takes the date frame's place, and frMuestraMensaje replaces cmdContinuar,
    ''' so the query cannot be run a second time from this form.
    ''' </summary>
    Private Sub CerrarSeleccionFechas()
        'a muevo el origen y lo pongo en el de fechas

        frListado.Location = frFechas.Location
        frFechas.Visible = False
        frListado.Visible = True

        frMuestraMensaje.Location = cmdContinuar.Location
        frMuestraMensaje.Visible = True
        cmdContinuar.Visible = False

        ' txtTotal receives the grid's row count.
        txtTotal.Text = gridInformes.Rows.Count

    End Sub

    ''' <summary>
    ''' Returns True only when a client was picked. As a side effect, it sets ultimoId to that
    ''' client's id.
    ''' </summary>
    Private Function ExistenRegistrosManual() As Boolean
        'Seleccionamos el cliente
        Dim resultadoSelect As String
        Dim xform As New Buscar.Clientes
        resultadoSelect = xform.Buscar(AppGlobals2.Connection)

        ' NO_HAY_DATOS marks a search that returned no client. Any other result must contain "|",
        ' or the (1) index on the next lines throws.
        If resultadoSelect <> NO_HAY_DATOS Then
            ' resultadoSelect has the form "id|name". The id becomes the contract filter.
            ultimoId = Split(resultadoSelect, "|")(0)
            Dim nombreCliente As String = Split(resultadoSelect, "|")(1)
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Runs once the form is visible. An account-status report first asks for a client and closes
    ''' the form if none is chosen.
    ''' </summary>
    Private Sub frmListados_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown


        If ConsultaListado = sEstadoCuentas Then
            If ExistenRegistrosManual() = False Then
                Me.Close()
            End If
        ElseIf ConsultaListado = sCreditos Then

            ' Fills the year list from the current year downwards, so index 0 is the newest year.
            For i = Date.Now.Year To 2015 Step -1
                Dim x = cbAnio.Items.Add(i)
            Next

            lblDesde.Visible = False
            lblHasta.Visible = False
            lblSelFechas.Visible = False
            mcDesde.Visible = False
            mcHasta.Visible = False

            ' Centres frSelAnio using frFechas's size. For example, with a frFechas height of 400
            ' and a frSelAnio height of 100, Top is 150.
            frSelAnio.Top = (frFechas.Height / 2) - (frSelAnio.Height / 2)
            frSelAnio.Left = (frFechas.Width / 2) - (frSelAnio.Width / 2)
            frSelAnio.Visible = True

            'Seleccionamos el ultimo año
            cbAnio.SelectedIndex = 0

        End If

        AppGlobals2.ShowPanelIfEnabled(Frame4)
    End Sub


    Private Sub gridInformes_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridInformes.CellClick

        ' Row and column indexes of -1 (headers) are ignored, so only data cells show their
        ' message.
        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then
            txtMensaje.Text = gridInformes.Rows(e.RowIndex).Cells("mensaje").Value
        End If

    End Sub

End Class
