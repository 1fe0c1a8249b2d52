' Main window of an expense tracker backed by an Access database file in the program folder. The
' constructor builds the connection string, opens one shared OleDbConnection, wraps it in
' ConexionBD, fills month headings, and then hands the same connection to Redimensionar and
' Colorear to apply stored colours and sizing. Any failure during that setup is shown in a message
' box instead of stopping the form. The Load handler then sets the date picker and loads data only
' when the ConexionBD wrapper exists, so setup must finish before Load runs.
Imports System.Data.OleDb
Imports System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appended to the end of the connection string by BuildConnectionString, together with
    ''' _password.
    ''' </summary>
    Dim _userName As String = ""
    Dim _password As String = ""
    ''' <summary>
    ''' Opened once in the constructor and shared by ConexionBD, Redimensionar and Colorear, so all
    ''' of them use the same open connection.
    ''' </summary>
    Public con As OleDbConnection
    ''' <summary>
    ''' Stays Nothing when con.Open throws, because the assignment is skipped. OnFormLoad uses that
    ''' to decide whether to load data.
    ''' </summary>
    Dim _connection As ConexionBD
    Dim _connectionString As String
    Dim _currentRecordId As Long = 0
    Dim _selectedDate As Date
    Dim _lastConcept As String = ""
    Dim _colorizer As Colorear
    Private _widthRatio, _heightRatio As Double
    Dim _selectedDescription As String
    Public disco_num As String 'Número de serie del disco duro
    Public procesador As String  'Sección identificadora del procesador
    Public tam As Redimensionar

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents gridGastos As System.Windows.Forms.DataGridView
    Friend WithEvents cmdSalir As System.Windows.Forms.Button
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdSiguiente As System.Windows.Forms.Button
    Friend WithEvents lblNumMeses As System.Windows.Forms.Label
    Friend WithEvents txtImporte As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmdGuardar As System.Windows.Forms.Button
    Friend WithEvents txtConcepto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdNuevoGasto As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnGuardarDescrip As System.Windows.Forms.Button
    Friend WithEvents gridTotales As System.Windows.Forms.DataGridView
    Friend WithEvents txtTotalGeneral As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Eliminar As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Concepto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fecha_3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fecha_12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Importe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codigo_indice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents texto_Totales As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents total_12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn

#Region "FUNCIONES DEL FORMULARIO"

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.inicializarFormulario()
        ' Built only after InitializeComponent and inicializarFormulario, so the controls exist
        ' before any database-driven setup touches them.
        _connectionString = BuildConnectionString()
        con = New OleDbConnection(_connectionString)
        Try
            con.Open()
            ' Created only after Open succeeds. The month headings and the helpers below all
            ' depend on a working connection.
            _connection = New ConexionBD(con)
            Me.colocarMeses1()
            tam = New Redimensionar(con, disco_num, procesador)
            ' The last argument is the current year joined directly to the trimmed form name, for
            ' example the four-digit year followed immediately by frmPrincipal, with no separator.
            _colorizer = New Colorear(con, disco_num, procesador, CStr(Year(Now())) & "" & Trim(Me.Name))

            _colorizer.aplColorFormulario(Me)
            ' Receives the form's current size and the primary screen's working area, which leaves
            ' out the taskbar.
            tam.Redimensionar(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height, True)
        Catch ex As Exception
            ' Any step that throws skips every later step. If Open fails, no colours or resizing
            ' are applied. If a later step fails, _connection is already set, so OnFormLoad still
            ' loads data.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function BuildConnectionString() As String
        ' Uses the ACE OLEDB 12.0 provider with the database file GastosCasa.mdb in the
        ' executable's startup folder, opened read-write.
        BuildConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;" &
                    "Data Source=" & Application.StartupPath() & "\GastosCasa.mdb;Mode=ReadWrite" &
                    _userName & "" & _password & ""

    End Function

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Set before the connection check, so the picker shows the current date even when the
        ' database could not be opened.
        Me.dtpFecha.Value = Now()
        ' Prevents cargarDatos from running without a database when the constructor caught an
        ' exception before ConexionBD was created.
        If _connection Is Nothing Then Exit Sub
        Me.cargarDatos()
    End Sub

#End Region

End Class
