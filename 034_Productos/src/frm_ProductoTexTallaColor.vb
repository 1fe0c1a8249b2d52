' Windows form for product size and colour data. Either constructor sets up the database
' connection, the reports connection and the sizing helper, then calls lanzarPrincipal before
' CargarIdiomaSeleccionado, so combos are filled before any translation. The shared Instance
' property hands out one form: it creates it on first access and otherwise just activates the
' existing one. CargandoIdioma is held False while combos load or translation runs, and is set
' back to True afterwards.
Imports System.Reflection
Imports ConfRegional
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports Utilidades
Imports PanelTactil

Partial Public Class frm_ProductoTexTallaColor
    Inherits System.Windows.Forms.Form

    Dim VariablesGlobales As New Principal
    Dim conexion, conexionInformes As OleDbConnection
    Dim nombreBD As String
    Dim diferenciaX, diferenciaY As Double
    Dim idiomaTraducido As String
    Dim gRedimensionar As Utilidades.Redimensionar
    Dim gestorIdiomas As Idiomas
    Dim gColorear As Colorear
    Dim gVariablesIniciales As New VariablesIniciales
    Dim disco As String
    Dim proc As String
    Dim procesador As String
    Dim TipoVentaSeleccionada As Integer = 1
    Dim cargandoPrecio As Boolean = True
    Dim CargandoIdioma As Boolean = True
    Dim SeAplicaCambioTalla As Boolean = False
    Dim idFacturaCabeceraEnHistorial As String = ""
    Dim idFacturaLineaEnVisualizar As Integer = 2
    Dim idTallaSeleccionada As String = CStr(-1)
    Dim idColorSeleccionado As String = CStr(-1)
    Dim preciodilp As String = ""
    Dim cporcentajedilp As String = ""
    Dim codigoTallaSeleccionada As Long = -1
    Private ostall As New BindingSource
    Dim stock As New List(Of Object)
    Dim fechasstock As New List(Of Object)
    Dim cambio_a_fila_productos_asociados As Boolean = True
    Dim lineasTallaColor As New List(Of frm_ProductoTexTallaColor.LineaTallaColor)

    Public Shared ReadOnly Property Instance(conexion As System.Data.OleDb.OleDbConnection, disco As String, proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_ProductoTexTallaColor
        Get
            ' Once the form exists, the arguments are ignored, so a later call with another
            ' connection or language only brings the first form forward.
            If instancia Is Nothing Then
                instancia = New frm_ProductoTexTallaColor(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                instancia.Activate()
            End If
            Return instancia
        End Get
    End Property

    'Constructor de la clase, inicializamos variables y propiedades
    Public Sub New()
        ' disco and proc are set here before being joined into procesador and passed to
        ' Redimensionar.
        VariablesGlobales.ObtenerDisco_Procesador(disco, proc)
        procesador = disco & proc
        conexionInformes = VariablesGlobales.AbroConexionInformes()
        ' Unlike the other constructor, this one builds its own connection and sizing helper
        ' instead of receiving them.
        conexion = VariablesGlobales.ObtenerConexionManual
        nombreBD = VariablesGlobales.obtenerNombreBD(conexion)
        gRedimensionar = New Utilidades.Redimensionar(conexion, disco, proc)
        lanzarPrincipal()
        CargarIdiomaSeleccionado()
    End Sub

    'Constructor que tiene la propiedad de pasarle diversas propiedades como la conexion, el disco, el proc, un tamaño y el idioma traducido
    Public Sub New(conexion As System.Data.OleDb.OleDbConnection, disco As String, proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
        Me.conexion = conexion
        Me.disco = disco
        Me.proc = proc
        gRedimensionar = tamaño
        ' idiomaTraducido is only set here; in the parameterless constructor it stays Nothing.
        Me.idiomaTraducido = idiomaTrad
        procesador = Me.disco & Me.proc
        conexionInformes = VariablesGlobales.AbroConexionInformes()
        nombreBD = VariablesGlobales.obtenerNombreBD(Me.conexion)
        lanzarPrincipal()
        CargarIdiomaSeleccionado()
    End Sub

    'Cargamos el idiomaSeleccionado del usuario pasandole la conexion y todos los objetos a traducir en este caso
    'el formulario
    Public Sub CargarIdiomaSeleccionado()
        ' VB compares a Nothing string as empty, so an unset language also differs from "Español"
        ' and triggers translation.
        If idiomaTraducido <> "Español" Then
            CargandoIdioma = False
            gestorIdiomas = New Idiomas
            gestorIdiomas.TraducirFormulario(conexion, Me)
            CargandoIdioma = True
        End If
    End Sub

    'Configuramos el formulario con un ColorearFormulario y un ObtenerDimensiones para obtener la resolucion de la pantalla
    Public Sub lanzarPrincipal()
        CargandoIdioma = False
        CargarCombos()
        CargandoIdioma = True
        ' The colouring key is the assembly name, the AN1() result and the form's full type name,
        ' joined in that order.
        gColorear = New Utilidades.Colorear(conexion, disco, proc, Assembly.GetExecutingAssembly().GetName().Name & AN1() & Me.GetType().ToString())
        gColorear.ColorearFormulario(Me)
        gRedimensionar.ObtenerDimensiones(diferenciaX, diferenciaY)
        gRedimensionar.CambiarTamaño(Me, Me.Width, Me.Height, diferenciaX, diferenciaY, True)
        ' After resizing, both fields are overwritten with the form's new width and height, so
        ' from here on they hold sizes rather than the values returned by ObtenerDimensiones.
        diferenciaX = Me.Width
        diferenciaY = Me.Height
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is disposed only on an explicit dispose, and the Finally makes sure the
            ' base form is always disposed.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
