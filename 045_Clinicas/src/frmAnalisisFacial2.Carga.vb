' Shows the facial analysis protocol tables of one client. On load the form opens two database
' wrappers, loads the configuration through one of them, and then picks a client. If a client id
' is already set it uses that one; otherwise it opens the client search. Choosing a client loads
' the client's picture and name, then the protocol rows, newest first. If no rows exist, the form
' shows a prompt to start a table and sets SinFichas.
Imports Clinicas.MainModule
Imports System.Data.OleDb
Partial Public Class frmAnalisisFacial2
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblCliente As System.Windows.Forms.Label
    Friend WithEvents picCliente As System.Windows.Forms.PictureBox
    Friend WithEvents PanelDatos As System.Windows.Forms.Panel
    Friend WithEvents PanelTabla As System.Windows.Forms.Panel
    Friend WithEvents lblIniciarTabla As System.Windows.Forms.Label
    Friend WithEvents cmd_editar As System.Windows.Forms.Button
    Friend WithEvents cmd_nuevatabla As System.Windows.Forms.Button
    Friend WithEvents cmd_Buscar As System.Windows.Forms.Button
    Friend WithEvents lblProtocolo As System.Windows.Forms.Label

    ''' <summary>
    ''' CnnBD is built from BaseDeDato and is used for configuration and client data; ConBD is built
    ''' from BaseDeDatos.
    ''' </summary>
    Private ConBD, CnnBD As Utilidades.ConexionBD
    ''' <summary>
    ''' Both are rebuilt on every CargarDatos call, so they always hold the rows of the current
    ''' IdCli.
    ''' </summary>
    Private TablaProtocolo As OleDbDataAdapter
    Private Dt_TablaProtocolo As DataTable
    Private Id_Protocolo As Integer

    Private SinFichas As Boolean

    Private Sub frmAnalisisFacial2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CnnBD = New Utilidades.ConexionBD(mclsVariables.BaseDeDato)
        ConBD = New Utilidades.ConexionBD(mclsVariables.BaseDeDatos)

        ' The configuration must load before PantallaInicial, because client loading relies on the
        ' shared settings.
        mclsVariables.CargarConfiguracion(CnnBD)

        PantallaInicial()

    End Sub

    Public Sub PantallaInicial()

        ' A negative IdCli means no client is selected yet, so the search dialog is opened
        ' instead.
        If mclsVariables.IdCli > -1 Then
            CargarCliente()
        Else
            Call cmd_Buscar_Click(cmd_Buscar, Nothing)
        End If
        ' The data panel is cleared after the client load, so its fields start empty either way.
        Call mclsVariables.LimpiarControles(PanelDatos)


    End Sub

    Private Sub cmd_salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_salir.Click

        Me.Close()

    End Sub


    Private Sub cmd_Protocolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Protocolo.Click
        ' The PDF name is the protocol label in lower case with its spaces removed, so "Limpieza
        ' Facial" becomes "limpiezafacial.pdf" in the Protocolos folder. The file opens with its
        ' default program only if it exists.
        If System.IO.File.Exists(Application.StartupPath & "\Protocolos\" & _
              LCase(Replace(lblProtocolo.Text, " ", "")) & ".pdf") = True Then

            Dim Proceso1 As Process = Process.Start(Application.StartupPath & "\Protocolos\" & _
                                  LCase(Replace(lblProtocolo.Text, " ", "")) & ".pdf")
        End If
    End Sub


    Private Sub ConfiguracionToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguracionToolStripButton.Click
        Dim frmConfiguracion As New ConfRegional.frm_Principal(mclsVariables.BaseDeDato, mclsVariables.PASS_ADMINISTRADOR, mclsVariables.FechaIngreso, mclsVariables.Recetas, mclsVariables.Usuario)
        frmConfiguracion.Show()
    End Sub

    Private Sub ClientesToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientesToolStripButton.Click

        Using frmClientes As New Clientes.frm_Principal(mclsVariables.BaseDeDato, mclsVariables.PASS_ADMINISTRADOR, mclsVariables.FechaIngreso, mclsVariables.Recetas, mclsVariables.Usuario)
            ' The dialog is modal, and the Using block disposes it after it closes.
            If frmClientes.ShowDialog <> Windows.Forms.DialogResult.None Then Exit Sub
        End Using

    End Sub

    '--------------------------------------------------------------------

    Private Sub cmd_Buscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Buscar.Click
        Dim frmBuscar As New Buscar.Clientes
        Dim Cliente As String = frmBuscar.Buscar(mclsVariables.BaseDeDato)
        ' An empty result means the search was cancelled, and the current client stays.
        If Cliente <> "" Then
            ' The result has the form "id-name", so "42-Name" sets IdCli to 42. Only the text
            ' after the first dash and before the next one counts as the name.
            mclsVariables.IdCli = CLng(Split(Cliente, "-")(0))
            Dim NombreCliente As String = Split(Cliente, "-")(1)
            CargarCliente()

        End If

    End Sub

    '---------------------------------------------------------------------

    '------------------------------------------------------------------------
    Private Sub CargarCliente()

        mclsVariables.CargarDatosCliente(CnnBD, picCliente, lblCliente)
        CargarDatos()

    End Sub
#Region "Tabla Análisis Facial"

    Public Sub CargarDatos()

        ' Resetting to 0 means no protocol row is selected after a reload.
        Id_Protocolo = 0

        cmd_editar.Visible = 0

        PanelTabla.Visible = 1
        cmd_nuevatabla.Visible = 1
        Dim Sql As String
        ' Sorting newest first puts the latest table at row 0 for CargarProtocoloEnPantalla.
        Sql = "Select *From TBL_TABLAPROTOCOLOFACIAL Where ID_Cliente=" & mclsVariables.IdCli & " Order By  FechaTablaProtocolo DESC"
        TablaProtocolo = New OleDb.OleDbDataAdapter(Sql, mclsVariables.BaseDeDato)
        Dt_TablaProtocolo = New DataTable

        Dt_TablaProtocolo.Reset()

        Dim cbd = New OleDbCommandBuilder(TablaProtocolo)
        ' The builder derives the INSERT from the SELECT. With True, the parameters are named
        ' after the columns.
        TablaProtocolo.InsertCommand = cbd.GetInsertCommand(True)
        TablaProtocolo.Fill(Dt_TablaProtocolo)

        If Dt_TablaProtocolo.Rows.Count > 0 Then
            Call CargarProtocoloEnPantalla()
        Else

            'no hay ficha clinica para mostrar, debemos generar una nueva
            'PROTOCOLAR LAS OPCIONES PARA PROCEDER NUEVA FICHA CLINICA
            Label9.Text = "No hay tabla de protocolo para mostrar"
            cmd_editar.Visible = False
            lblIniciarTabla.Text = "Haga click para iniciar una tabla"

            ' Marks that this client has no protocol table yet, so a new one must be created.
            SinFichas = True

        End If
    End Sub


#End Region
End Class
