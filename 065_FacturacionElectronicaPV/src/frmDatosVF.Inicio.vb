' When the form loads it builds its initial screen, then colors the bars and buttons, lines up
' buttons and labels next to their controls, and reads the VeriFactu settings. Building the screen
' first makes sure the emp table exists, clearing it only if it is missing from the connection's
' OleDb table list. It then empties the top-level text boxes, fills the series list and calls
' ObtenerDatos.
Imports System.Data.OleDb
Imports FacturacionElectronicaPV.ModuloVerifactu
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Security.Cryptography.X509Certificates
Partial Public Class frmDatosVF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays False unless a VeriFactu consent exists when the form loads.
    ''' </summary>
    Dim modoOnline As Boolean

    Private Sub frmDatos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs before any coloring or positioning, so the screen's data is in place first.
        PantallaInicial()
        txtNombre.Focus()

        'COLOREAMOS
        BackColor = col.ObtenerColor_Barras
        Panel4.BackColor = col.ObtenerColor_Barras
        Label1.BackColor = col.ObtenerColor_Barras
        Label2.BackColor = col.ObtenerColor_Barras
        Label6.BackColor = col.ObtenerColor_Barras

        cmdLocal.BackColor = col.ObtenerColor_Foco
        cmdNombre.BackColor = col.ObtenerColor_Foco
        cmdNomCert.BackColor = col.ObtenerColor_Foco
        cmdIva.BackColor = col.ObtenerColor_Foco
        cmdDni.BackColor = col.ObtenerColor_Foco
        cmdClaveCert.BackColor = col.ObtenerColor_Foco
        cmdUbicacion.BackColor = col.ObtenerColor_Foco
        cmdModoUso.BackColor = col.ObtenerColor_Foco
        Button4.BackColor = col.ObtenerColor_Foco

        ' Ajustamos a la derecha los botones de electronica
        cmdOnline.Left = rbOnline.Left + rbOnline.Width + 5
        cmdOffline.Left = rbOffLine.Left + rbOffLine.Width + 5


        txtUsuarioHacienda.Left = Label22.Left + Label22.Width + 5
        cmdComprobarImpuestos.BackColor = col.ObtenerColor_Foco
        lblComprobacion.Left = cmdComprobar.Left + cmdComprobar.Width + 5
        cmdAutonomo.Left = rbAutonomo.Left + rbAutonomo.Width + 5
        cmdEmpresa.Left = rbEmpresa.Left + rbEmpresa.Width + 5
        Label5.BackColor = col.ObtenerColor_Foco
        Label8.BackColor = col.ObtenerColor_Foco

        ' The data-check button and the online mode depend only on a stored consent.
        If FuncionesComunes.ExisteConsentimientoVeriFactu(bd) Then
            cmdComprobarDatos.Visible = True
            modoOnline = FuncionesComunes.VeriFactuModoOnline(bd)
        End If


        ' Runs last, after modoOnline has been set.
        resultadoComprobacionImpuestos()
    End Sub


    Public Sub crearTabla()
        Dim sSQL As String = ""

        On Error GoTo 0
        ' Any error in the schema query or the CREATE is skipped, and execution goes on with the
        ' next statement.
        On Error Resume Next
        ' comprobamos si existe la tabla sino la creamos
        Dim schemaTable As DataTable = con.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, sU + "TABLE" + sU})
        Dim existe As Boolean = False
        Dim cor As Integer = 0
        ' The loop stops at the first row whose name equals "emp" wrapped in sU.
        While cor < schemaTable.Rows.Count And existe = False
            If schemaTable.Rows(cor)(sU + "TABLE_NAME" + sU).ToString = sU + "emp" + sU Then
                existe = True
            End If
            cor = cor + 1
        End While
        If existe = False Then
            ' The table's primary key is id, followed by the columns in tFIELDEMP.
            sSQL = "CREATE TABLE emp (id INTEGER64 CONSTRAINT PKID PRIMARY KEY, " & tFIELDEMP & ")"
            bd.GrabacionBD(sSQL)
        End If

        On Error GoTo 0
        On Error Resume Next

    End Sub

    Private Sub PonerVacio()
        Dim _control As Control
        ' Me.Controls holds only the form's direct children, so text boxes inside panels are not
        ' cleared.
        For Each _control In Me.Controls
            If TypeOf (_control) Is TextBox Then
                _control.Text = ""
            End If
        Next
    End Sub

    ' PROCEDMIENTO INICIAL PANTALLA
    Public Sub PantallaInicial()
        ' Text boxes are cleared before ObtenerDatos, so anything it writes into them is not wiped
        ' afterward.
        crearTabla()
        PonerVacio()
        CargarCombo()
        ObtenerDatos()
    End Sub

    Public Sub CargarCombo()
        ' The list is not cleared first, so a second call adds another 99 entries. Series 1 to 9
        ' get the sU prefix and 10 to 99 are added as they are, for example 5 becomes sU & 5 and
        ' 42 becomes 42.
        For nSerie = 1 To 99
            If nSerie < 10 Then
                cmbSerie.Items.Add(sU & nSerie)
            Else
                cmbSerie.Items.Add(CStr(nSerie))
            End If
        Next
    End Sub

End Class
