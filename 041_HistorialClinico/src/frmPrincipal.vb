' Holds the state of a Windows Forms window that shows a clinical record: the codes of the record
' on screen, one list of HistorialTexto entries per record section, lists of Determinaciones and
' HistorialFotografico, connections to the database and to MS Access, and helpers for resizing,
' colouring and languages. The string constants name each section by a text attribute code.
' Controls declared WithEvents come in groups per section (a text box, previous and next buttons,
' a count label and a date label), and Handles clauses can bind to their events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Declaraciones de variables:

    'Códigos de la ficha que se está visualizando:
    Private _patientId As Long
    Private _historyId As Long
    Private _isLoading As Boolean
    ''' <summary>
    ''' Kept as a String, while _patientId holds a Long; the two fields are separate and nothing
    ''' here keeps them in step.
    ''' </summary>
    Private _currentPatientId As String
    Private _fotoPath As String
    Private _codigoUsuario As String

    ' Listas de historiales:
    Private _motivosEntries As List(Of HistorialTexto)
    Private _antecedentEntries As List(Of HistorialTexto)
    Private _alergiasEntries As List(Of HistorialTexto)
    Private _profilaxisEntries As List(Of HistorialTexto)
    Private _situacionEntries As List(Of HistorialTexto)
    Private _exploracionEntries As List(Of HistorialTexto)
    Private _perimeterEntries As List(Of HistorialTexto)
    Private _dateEntries As List(Of HistorialTexto)
    Private _inestetismosEntries As List(Of HistorialTexto)
    ''' <summary>
    ''' A second list of the same type as _inestetismosEntries; the two are distinct fields, so
    ''' filling one does not fill the other.
    ''' </summary>
    Private _inestetismosHistory As List(Of HistorialTexto)
    Private _observacionesEntries As List(Of HistorialTexto)
    Private _fechasEntries As List(Of HistorialTexto)
    Private _determinacionesList As List(Of Determinaciones)
    Private _fotosList As List(Of HistorialFotografico)

    'Conexiones a la base de datos:
    Private _dbConnection As Utilidades.ConexionBD

    ''' <summary>
    ''' Each section is named by one attribute code string. The codes do not always echo the
    ''' constant names: COD_ATRIBUTO_ALERGIAS holds "alergico" and COD_ATRIBUTO_FECHA holds
    ''' "FechaUltima", so search for the value, not the name.
    ''' </summary>
    Private Const COD_ATRIBUTO_MOTIVO As String = "motivos"
    Private Const COD_ATRIBUTO_ANTECEDENTES As String = "antecedentes"
    Private Const COD_ATRIBUTO_ALERGIAS As String = "alergico"
    Private Const COD_ATRIBUTO_PROFILAXIS As String = "profilaxis"
    Private Const COD_ATRIBUTO_SITUACION As String = "situacion"
    Private Const COD_ATRIBUTO_EXPLORACION As String = "exploracion"
    Private Const COD_ATRIBUTO_PERIMETRO As String = "perimetro"
    Private Const COD_ATRIBUTO_FECHA As String = "FechaUltima"
    Private Const COD_ATRIBUTO_PRUEBAS As String = "pruebas"
    Private Const COD_ATRIBUTO_INESTETISMOS As String = "inestetismos"
    Private Const COD_ATRIBUTO_PROPUESTAS As String = "propuestas"
    Private Const COD_ATRIBUTO_OBSERVACIONES As String = "observaciones"
    ''' <summary>
    ''' Attribute key for the photo entry, declared apart from the COD_ATRIBUTO_ series.
    ''' </summary>
    Private Const _fotoKey As String = "foto"
    ' Texto del botón del profesional que se cambia por su nombre, y carpeta de las fotos de los pacientes.
    Private Const RESERVA_SELECCIONARPROFESIONAL As String = "Profesional: "
    Private Const ImagenesClientesVeterinaria As String = "ImagenesClientesVeterinaria"

    'Conexiones a la bd para MS Access:
    Private _accessConnection As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' A second OleDbConnection, distinct from _accessConnection, so each connection can be opened
    ''' and closed on its own.
    ''' </summary>
    Private _conexionInformes As System.Data.OleDb.OleDbConnection

    Private _imageResizer As Utilidades.Redimensionar

    'Colorear formularios:
    Private _colorHelper As Utilidades.Colorear

    Private _initialValues As Utilidades.VariablesIniciales
    Private _connectionString As String
    Private _databasePath As String
    Private _anchoOriginal As Double
    Private _altoOriginal As Double
    Private _currentFilePath As String
    Private _currentPatientName As String
    Private _currentDoctorName As String

    ' Gestión de Idiomas:
    Private _languages As Utilidades.Idiomas
    Private _colorBorde As System.Drawing.Color
    Private _borderColor As System.Drawing.Color
    ''' <summary>
    ''' Shared, so there is one such field for the whole frmPrincipal type, and it holds at most one
    ''' form reference at a time.
    ''' </summary>
    Private Shared _instance As frmPrincipal

    ''' <summary>
    ''' Components added to an IContainer are disposed when the container is disposed.
    ''' </summary>
    Private _componentes As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so its Tick event can be handled through a Handles clause.
    ''' </summary>
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents fr_botones As System.Windows.Forms.Panel
    Friend WithEvents cmd_Ayuda As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents cmdBuscar As System.Windows.Forms.Button
    Friend WithEvents cmdListado As System.Windows.Forms.Button
    Friend WithEvents cmdObservaciones As System.Windows.Forms.Button
    Friend WithEvents cmdNuevo As System.Windows.Forms.Button
    Friend WithEvents cmdProfesional As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' The label, buttons, text box and date label declared from here to txtMotivos form the
    ''' motivos group of Panel1.
    ''' </summary>
    Friend WithEvents lblNumMotivos As System.Windows.Forms.Label
    Friend WithEvents cmdMotivoAnt As System.Windows.Forms.Button
    Friend WithEvents cmdMotivoSig As System.Windows.Forms.Button
    Friend WithEvents txtMotivos As System.Windows.Forms.TextBox
    Friend WithEvents lblFechaMotivo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Panel holding the accept and cancel buttons.
    ''' </summary>
    Friend WithEvents frOKCancel As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelar As System.Windows.Forms.Button
    Friend WithEvents cmdAceptar As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Same control layout as the motivos group, repeated for antecedentes in Panel2.
    ''' </summary>
    Friend WithEvents cmdAntecedenteAnt As System.Windows.Forms.Button
    Friend WithEvents lblFechaAntecedente As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblNumAntecedente As System.Windows.Forms.Label
    Friend WithEvents cmdAntecedenteSig As System.Windows.Forms.Button
    Friend WithEvents txtAntecedentes As System.Windows.Forms.TextBox
End Class
