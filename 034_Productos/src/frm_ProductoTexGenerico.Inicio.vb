' Builds a product form, wiring up its database connections, colour theme, sizing and language
' before the form is shown. Both constructors set the main connection, the disk and processor
' strings, the resize helper and a combined key from those strings, then open the reports
' connection and read the database name. After that they call lanzarPrincipal and then
' CargarIdiomaSeleccionado. lanzarPrincipal fills the controls with events switched off, applies
' the colour theme and rescales the form. The shared Instance property hands out one form,
' creating it on the first request and reactivating it on later ones.
Imports Utilidades

Partial Public Class frm_ProductoTexGenerico
    Inherits System.Windows.Forms.Form

    Dim miPrincipal As New Principal
    ''' <summary>
    ''' Backing field for Instance; once set, later requests get this same form back.
    ''' </summary>
    Shared instancia As frm_ProductoTexGenerico

#Region "PRIVATE PROPERTIES"
    ''' <summary>
    ''' Main OleDb connection, taken from Principal or from the caller; the resize, colour and
    ''' translation helpers and the database-name lookup all use it.
    ''' </summary>
    Private c16ddb025bab8dd7bed06e7bc6ff5b905 As OleDb.OleDbConnection
    Private conexionInformes As OleDb.OleDbConnection
    Private nombreBD As String
    Private traductor As Utilidades.Idiomas
    Private c010df4054a3440f976116b4e82a67aac As Redimensionar
    Private temaColores As Utilidades.Colorear
    Private c58d2b07892fed036f78fd1831ce8dd42 As New Utilidades.VariablesIniciales
    Private c15b4880dfa85a9a37665ac210beea30f As String
    Private c11f2a664e08cfb0fc71385b86c2bdddf As String
    ''' <summary>
    ''' Baseline size: loaded by ObtenerDimensiones, then replaced with the form's size after
    ''' rescaling.
    ''' </summary>
    Private anchoAnterior As Double
    Private altoAnterior As Double
    ''' <summary>
    ''' Disk string followed by processor string, so "AB" for disk "A" and processor "B".
    ''' </summary>
    Private cfd2c65622062bdc3fe60a316b92fd346 As String
    ''' <summary>
    ''' Language key, set only by the parameterized constructor; the parameterless one leaves it
    ''' Nothing.
    ''' </summary>
    Private c1f0f05b2cad43004687908cb6a642499 As String
    Private c90c9111b9432d84dfeecaec381e0accb As System.ComponentModel.IContainer
#End Region

#Region "PUBLIC PROPERTIES"
#End Region

#Region "LOCAL PROPERTIES"

    ''' <summary>
    ''' Cleared while controls are filled or translated in code, and set back afterwards, so code
    ''' that tests it can ignore those changes.
    ''' </summary>
    Dim eventosActivos As Boolean = True
    Dim ca7b8cba6c91d3edb9999d9623a5fcba3 As Boolean = True
    Dim migracion As Boolean = False
    Private nomTienda As String = ""
    Dim ce1d0cbd4785a8585240227742e9656f1 As Integer = 2
    Dim c455a2a71dab9b47667166a992cf3ec1c As String = -1
    Dim cd789e8370335b511fa84917859a05901 As String = -1
    Dim c2ac3e94c3a9082d0bfc84ce123309199 As String = ""
    Dim cf5cc08b24fcc734b55a3b6eed25b3eeb As String = ""
    Dim c0478ff9b4d2b468be3cb50249c48456f As Long = -1
    Dim bsGridProductos As New BindingSource
    Dim c95b7dd8f4e6fc3bcd06544817115608a As New List(Of Object)
    Dim cb3298fcc02eb800b0793c371046b98aa As New List(Of Object)
    Dim cf9a68c8338bd2276acf7cdad3cd440dc As Boolean = True
    Dim caa884dc026330d21d7b0f07a647f6bf3 As New List(Of c2dc1fbf44b3240927e16cfc3987cd698)

#End Region


#Region "INITIALIZE"
    Public Sub New()
        MyBase.New()

        ' Supplies the disk and processor arguments before the combined key and Redimensionar use
        ' them.
        Me.miPrincipal.ObtenerDisco_Procesador(c15b4880dfa85a9a37665ac210beea30f, c11f2a664e08cfb0fc71385b86c2bdddf)

        cfd2c65622062bdc3fe60a316b92fd346 = c15b4880dfa85a9a37665ac210beea30f & c11f2a664e08cfb0fc71385b86c2bdddf

        '---------------------------------------------------------
        ' Abrimos conexión con la base de datos de Informes
        '---------------------------------------------------------

        Me.conexionInformes = miPrincipal.AbroConexionInformes()


        'hacemos instancia de la conexion con la base de datos
        Me.c16ddb025bab8dd7bed06e7bc6ff5b905 = Me.miPrincipal.ObtenerConexionManual

        'Obtenemos el nombre de la base de datos que esta abierta
        ' para posteriormentela utilizacion en el titulo del form
        Me.nombreBD = miPrincipal.obtenerNombreBD(Me.c16ddb025bab8dd7bed06e7bc6ff5b905)

        'Fijando las dimensiones del formulario
        Me.c010df4054a3440f976116b4e82a67aac = New Utilidades.Redimensionar(Me.c16ddb025bab8dd7bed06e7bc6ff5b905, Me.c15b4880dfa85a9a37665ac210beea30f, Me.c11f2a664e08cfb0fc71385b86c2bdddf)

        ' Order matters: lanzarPrincipal needs the connection, the disk and processor strings and
        ' the resize helper already set, and translation runs on controls that are already filled.
        lanzarPrincipal()
        CargarIdiomaSeleccionado()

    End Sub

    ''' <summary>
    ''' Constructor used by Instance; it reuses the caller's connection and resize helper instead of
    ''' getting them from Principal.
    ''' </summary>
    Public Sub New(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String,
              ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)
        MyBase.New()

        '_____________________________________________________
        ' PASAMOS LAS VARIABLES QUE NOS LLEGAN DEL PEDIDO
        ' A LAS PROPIAS DE ESTE FORMULARIO
        '_____________________________________________________

        Me.c16ddb025bab8dd7bed06e7bc6ff5b905 = conexion
        Me.c15b4880dfa85a9a37665ac210beea30f = disco
        Me.c11f2a664e08cfb0fc71385b86c2bdddf = proc
        Me.c010df4054a3440f976116b4e82a67aac = tamaño
        Me.c1f0f05b2cad43004687908cb6a642499 = idiomaTrad

        '---------------------------------------------------------
        ' Abrimos conexión con la base de datos de Informes
        '---------------------------------------------------------

        cfd2c65622062bdc3fe60a316b92fd346 = Me.c15b4880dfa85a9a37665ac210beea30f & Me.c11f2a664e08cfb0fc71385b86c2bdddf

        ' The reports connection is opened here even though the main connection comes from the
        ' caller.
        Me.conexionInformes = miPrincipal.AbroConexionInformes()

        'Obtenemos el nombre de la base de datos que esta abierta
        ' para posteriormentela utilizacion en el titulo del form
        Me.nombreBD = miPrincipal.obtenerNombreBD(Me.c16ddb025bab8dd7bed06e7bc6ff5b905)

        lanzarPrincipal()
        CargarIdiomaSeleccionado()

    End Sub

    'PROCEDIMIENTO PARA LANZAR EVENTOS Y DEMÁS DESDE AHÍ
    Public Sub lanzarPrincipal()

        eventosActivos = False

        ' Runs with eventosActivos False, so changes made while filling controls can be told apart
        ' from user actions.
        Me.InicializarControles()

        eventosActivos = True

        '---------------------------
        ' LLamada a la clase colorear
        '---------------------------
        Me.temaColores = New Utilidades.Colorear(Me.c16ddb025bab8dd7bed06e7bc6ff5b905, Me.c15b4880dfa85a9a37665ac210beea30f, Me.c11f2a664e08cfb0fc71385b86c2bdddf, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & ".Formularios." & Me.GetType.ToString)
        ' The colour key is built as "<assembly name>.Formularios.<type name>" and passed to
        ' Colorear together with the connection and the disk and processor strings.
        Me.temaColores.ColorearFormulario(Me)

        Me.c010df4054a3440f976116b4e82a67aac.ObtenerDimensiones(Me.anchoAnterior, Me.altoAnterior)
        ' Rescales the form from the stored dimensions to its current width and height.
        Me.c010df4054a3440f976116b4e82a67aac.CambiarTamaño(Me, Me.Width, Me.Height, Me.anchoAnterior, Me.altoAnterior, True)

        ' The size after rescaling becomes the new baseline for later resizes.
        Me.anchoAnterior = Me.Width
        Me.altoAnterior = Me.Height

    End Sub



#End Region

#Region "FINALIZE"
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component container is released only on an explicit dispose; the base Dispose
            ' runs in every case because it sits in Finally.
            If disposing AndAlso c90c9111b9432d84dfeecaec381e0accb IsNot Nothing Then
                c90c9111b9432d84dfeecaec381e0accb.Dispose()
            End If

        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' Instance singleton form...
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String) As frm_ProductoTexGenerico
        Get
            ' Only the first call uses the arguments; later calls ignore them and bring the
            ' existing form forward.
            If (instancia Is Nothing) Then
                instancia = New frm_ProductoTexGenerico(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                instancia.Activate()
            End If

            Return instancia
        End Get
    End Property

#End Region

#Region "SPECIFIC METHODS"


    Public Sub CargarIdiomaSeleccionado()
        ' Translation is skipped only for exactly "IDIOMA_ESPAÑOL"; any other value, including
        ' Nothing, which VB compares as an empty string, leads to translation.
        If c1f0f05b2cad43004687908cb6a642499 <> "IDIOMA_ESPAÑOL" Then
            ' Events stay off while TraducirFormulario changes control text.
            eventosActivos = False
            Me.traductor = New Utilidades.Idiomas
            Me.traductor.TraducirFormulario(Me.c16ddb025bab8dd7bed06e7bc6ff5b905, Me)
            eventosActivos = True
        End If
    End Sub


#End Region

End Class
