' On load, the form picks an OLE DB connection string from the configured database type, creates
' two connection objects, connects the first and then builds the initial screen. The initial
' screen shows only the treatment list panel. It loads either the treatments for one medication or
' all treatments, depending on idMedicamento. Two click handlers close the form and open a PDF
' manual named after the title label.
Imports Utilidades

Partial Public Class frmTratamiento
    Inherits System.Windows.Forms.Form

    Friend WithEvents dtFecha1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtFecha2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents rdbForzado As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPautado As System.Windows.Forms.RadioButton
    Friend WithEvents txtCtdad As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMedicamento As System.Windows.Forms.TextBox
    Friend WithEvents txtVia As System.Windows.Forms.TextBox
    Friend WithEvents btnAnadirMedicamento As System.Windows.Forms.Button
    Friend WithEvents pnlTratamiento As System.Windows.Forms.Panel
    Friend WithEvents dgvTratamiento As System.Windows.Forms.DataGridView
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents btnNuevo1 As System.Windows.Forms.Button
    Friend WithEvents colFInicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMedicamento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCantidad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnModificar1 As System.Windows.Forms.Button
    Friend WithEvents btnBorrar1 As System.Windows.Forms.Button
    Friend WithEvents txtMedico As System.Windows.Forms.TextBox
    Friend WithEvents btnImprimir1 As System.Windows.Forms.Button
    Friend WithEvents colTipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnCerrarTratamiento As System.Windows.Forms.Button

#Region "Pantalla Inicial"
    Private Sub frmTratamiento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any value other than "SQLServer" falls to the Jet provider, where BD serves as a file
        ' path instead of a catalog name.
        If tipoBBDD = "SQLServer" Then
            ' SSPI signs in with the current Windows account, and Connect Timeout=10 caps the
            ' connection wait at ten seconds.
            rutaConexionWin = "Provider=SQLOLEDB.1;Integrated Security=SSPI;Persist Security Info=False;" & _
                "Initial Catalog=" & BD & ";Data Source=" & servidorBD & ";Connect Timeout=10"
        Else
            rutaConexionWin = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;" & _
                "Data Source=" & BD
        End If
        cBD = New ConexionBD(rutaConexion)
        cDBMan = New ConexionBD(rutaConexionDBMan)

        ' Runs before PantallaInicial, so the connection step is done before either load routine
        ' starts.
        conectarBD(cBD)
        PantallaInicial()
    End Sub

    Public Sub PantallaInicial()
        'Definimos el panel y mostramos el primer panel, listado de tratamientos 
        pnlTratamiento.Location = pnlMedicamento.Location
        pnlTratamiento.Visible = True
        pnlMedicamento.Visible = False
        dgvMedicamentos.Visible = False
        btnAnadirMedicamento.Visible = False
        btnNuevoTrat.Visible = False
        'Definimos si traemos un medicamento concreto o lo cargamos todos 
        If idMedicamento > -1 Then
            cargarTratamiento2Medicamento()
        Else : cargarTratamientos(btnCargar, Nothing)
        End If

        activarFuente(pnlPrincipal)

    End Sub
#End Region
    Private Sub btnSalir_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub btnManual_Click(sender As Object, e As EventArgs)
        ' Removes ": " from the title and lowercases it, so "Ficha: Tratamiento" becomes
        ' "fichatratamiento.pdf" under Manuales, and a missing file does nothing.
        If IO.File.Exists(Application.StartupPath & "\Manuales\" & LCase(Replace(lblTitulo.Text, ": ", "")) & ".pdf") Then
            Process.Start(Application.StartupPath & "\Manuales\" & LCase(Replace(lblTitulo.Text, ": ", "")) & ".pdf")
        End If
    End Sub

End Class
