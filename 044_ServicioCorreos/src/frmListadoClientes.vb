' On load, builds a new dataset, fills the client grid and data, arranges the controls, then reads
' the HTML template named by _templateName from the Html folder beside the executable into
' _currentFilter, or closes the form if that file is missing.
Imports BotonAyuda
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Directory
Imports System.Threading

Partial Public Class frmListadoClientes
    Inherits System.Windows.Forms.Form

    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'UTILIDAD REAL - ELIGE CLIENTES
        _clientsDataSet = New DataSet
        Call cargarGridClientes()
        Call CargarDatos()
        Call ArreglarFormulario()
        ' Leaves a 20-pixel gap after Label1, e.g. Left 10 and Width 100 give 130.
        txtCantidad.Left = Label1.Left + Label1.Width + 20
        txtEmailsSeleccionados.Left = txtCantidad.Left
        ' Puts the waiting frame exactly over the buttons panel.
        frEspera.Left = botones.Left
        frEspera.Top = botones.Top

        _lastSearch = ObtenerUltimaBusqueda()

        Dim fichero As String = Application.StartupPath + "\Html\" + _templateName + ".html"

        If (File.Exists(fichero)) = True Then
            _currentFilter = File.ReadAllText(fichero)
        Else
            MsgBox("No hay plantilla de envío para esta selección." + vbCrLf & "No se puede continuar. Volviendo a página principal.", 20, "Plantilla")
            Me.Close()
        End If

    End Sub

End Class
