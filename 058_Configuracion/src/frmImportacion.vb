' A Windows Forms form for importing data, built around the designer-declared picture boxes and
' buttons grouped into products, services and customers panels. The constructor takes an open
' OleDb connection, a source file path, a destination table name and two helper objects, and keeps
' the first four in private fields. It then builds the controls, colors the form and rescales it.
' Dispose releases only the designer's component container.
Imports System.Data.OleDb
Imports System.IO.File
Imports UtilidadesNet.BaseDeDatos

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

#Region "DECLARACION DE VARIABLES PRIVADAS"
    ''' <summary>
    ''' Holds the archivoOrigen constructor argument; it is set only in the constructor.
    ''' </summary>
    Private DatabasePath As String
    Private DestinationTable As String
    ''' <summary>
    ''' Received from the caller and never opened, closed or disposed in this class, so the caller
    ''' keeps ownership of the connection.
    ''' </summary>
    Private _dbConnection As OleDbConnection
    ''' <summary>
    ''' Stored for later use and also used once in the constructor to color the form.
    ''' </summary>
    Private _colorHelper As UtilidadesNet.ColorearNet
#End Region

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Fields declared WithEvents let handler methods attach with Handles clauses; each field is
    ''' Nothing until an instance is assigned to it.
    ''' </summary>
    Friend WithEvents barcodeNoPicture As PictureBox
    Friend WithEvents barcodeOkPicture As PictureBox
    Friend WithEvents barcodeButton As Button
    Friend WithEvents stockNoPicture As PictureBox
    Friend WithEvents stockOkPicture As PictureBox
    Friend WithEvents stockButton As Button
    Friend WithEvents costNoPicture As PictureBox
    Friend WithEvents costOkPicture As PictureBox
    Friend WithEvents costButton As Button
    Friend WithEvents taxNoPicture As PictureBox
    Friend WithEvents taxOkPicture As PictureBox
    Friend WithEvents taxButton As Button
    Friend WithEvents priceNoPicture As PictureBox
    Friend WithEvents priceOkPicture As PictureBox
    Friend WithEvents priceButton As Button
    Friend WithEvents nameNoPicture As PictureBox
    Friend WithEvents nameOkPicture As PictureBox
    Friend WithEvents titleLabel As Label
    Friend WithEvents nameButton As Button
    Friend WithEvents progressBar As ProgressBar
    Friend WithEvents originListBox As ListBox
    Friend WithEvents progressFrame As Panel
    Friend WithEvents customersFrame As Panel
    Friend WithEvents postalCodeButton As Button
    Friend WithEvents provinceNoPicture As PictureBox
    Friend WithEvents provinceOkPicture As PictureBox
    Friend WithEvents provinceButton As Button
    Friend WithEvents townNoPicture As PictureBox
    Friend WithEvents townOkPicture As PictureBox
    Friend WithEvents townButton As Button
    Friend WithEvents addressNoPicture As PictureBox
    Friend WithEvents addressOkPicture As PictureBox
    Friend WithEvents addressButton As Button
    Friend WithEvents emailNoPicture As PictureBox
    Friend WithEvents emailOkPicture As PictureBox
    Friend WithEvents emailButton As Button
    Friend WithEvents mobileNoPicture As PictureBox
    Friend WithEvents mobileOkPicture As PictureBox
    Friend WithEvents mobileButton As Button
    Friend WithEvents phoneNoPicture As PictureBox
    Friend WithEvents phoneOkPicture As PictureBox
    Friend WithEvents cmdClienteTelefono As Button
    Friend WithEvents TaxIdNoIcon As PictureBox
    Friend WithEvents TaxIdOkIcon As PictureBox
    Friend WithEvents cmdClienteCif As Button
    Friend WithEvents picNoComercial As PictureBox
    Friend WithEvents picOkComercial As PictureBox
    Friend WithEvents cmdClienteApellidos As Button
    Friend WithEvents firstNameNoPicture As PictureBox
    Friend WithEvents firstNameOkPicture As PictureBox
    Friend WithEvents cmdClienteNombre As Button
    Friend WithEvents panel4 As Panel
    Friend WithEvents label6 As Label
    Friend WithEvents cmdNoServImpuesto As PictureBox
    Friend WithEvents cmdOkServImpuesto As PictureBox
    Friend WithEvents cmdServImpuesto As Button
    Friend WithEvents cmdNoServPrecio As PictureBox
    Friend WithEvents cmdOkServPrecio As PictureBox
    Friend WithEvents cmdServPrecio As Button
    Friend WithEvents cmdNoServDescripcion As PictureBox
    Friend WithEvents cmdOkServDescripcion As PictureBox
    Friend WithEvents cmdServDescripcion As Button
    Friend WithEvents productsFrame As Panel
    Friend WithEvents panel3 As Panel
    Friend WithEvents panel5 As Panel
    Friend WithEvents servicesFrame As Panel
    Friend WithEvents label2 As Label
    Friend WithEvents importButton As Button
    Friend WithEvents exitButton As Button
    Friend WithEvents importDoneLabel As Label
    Friend WithEvents panel2 As Panel
    Friend WithEvents horizontalLine As LineaHorizontal.LineaHorizontal
    ''' <summary>
    ''' Declared without WithEvents, so Handles clauses cannot bind to this button's events.
    ''' </summary>
    Private _actionButton As Button

#Region "CONSTRUCTOR DE CLASE"
    ''' <summary>
    ''' The tam helper is used only during construction and is not stored. The fields are assigned
    ''' before InitializeComponent, so they already hold values while the controls are being built.
    ''' </summary>
    Public Sub New(con As OleDbConnection, archivoOrigen As String, tablaDestino As String, col As UtilidadesNet.ColorearNet,
                   tam As UtilidadesNet.RedimensionarNet)

        _dbConnection = con
        DatabasePath = archivoOrigen
        DestinationTable = tablaDestino
        _colorHelper = col

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Añada cualquier inicialización después de la llamada a InitializeComponent().
        Dim ancho, alto As Double
        ' Coloring and resizing run after InitializeComponent, so the form and its controls
        ' already exist when these helpers act on them.
        col.ColorearFormulario(Me)
        ' ancho and alto start at 0. Whatever they hold after this call is passed as the target
        ' size, together with the form's current Width and Height, to CambiarTamaño.
        tam.ObtenerDimensiones(ancho, alto)
        tam.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
        ancho = Me.Width
        alto = Me.Height
    End Sub
#End Region

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the component container
        ' throws.
        Try
            ' Components are released only on an explicit Dispose call, where disposing is True,
            ' and only when a container was created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
