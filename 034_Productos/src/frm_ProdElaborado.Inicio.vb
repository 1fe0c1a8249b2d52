Imports System.Data.OleDb

Partial Public Class frm_ProdElaborado
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"
    Dim VI As New Principal
    Private conn As System.Data.OleDb.OleDbConnection
    Private conn_Inf As System.Data.OleDb.OleDbConnection
    Private RecursosRed As Utilidades.Redimensionar
    Dim refresColores As Utilidades.Colorear
    Dim VariablesIniciales As New Utilidades.VariablesIniciales
    Dim Disco As String
    Dim Procesador As String
    Dim Ancho_Act As Double
    Dim Alto_Act As Double
    Dim BD As String
    Dim ConexBD As String
    Dim nom_bd As String
    Dim Traduc As Utilidades.Idiomas
    Shared _instance As frm_ProdElaborado
    'Requerido por el Diseñador de Windows Forms
    Dim Actualizado As Boolean = True, Cargando As Boolean = True, ModoBusqueda As Boolean = False,
        Ruta_bd_actual As String = "", DecimalesMoneda As Integer = 2,
        conta_lineas As Long = -1, numfras_ventas As String = ""
    Dim blogs As New BindingSource
    Dim blogsB As New BindingSource
#End Region

#Region "Inicializaciones"
    'Funciones para limitar a solo 1 ventana del formulario
    Public Shared ReadOnly Property Instance(ByVal conexion As System.Data.OleDb.OleDbConnection,
                              ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar,
                              ByVal idiomaTrad As String) _
                              As frm_ProdElaborado
        Get
            ' When a form already exists, the arguments are ignored and the existing window is
            ' only brought to the front.
            If _instance Is Nothing Then
                _instance = New frm_ProdElaborado(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property

    Public Sub New()
        VI.ObtenerDisco_Procesador(Disco, Procesador)
        ConexBD = Disco + Procesador

        ' The report connection is opened separately from conn in both constructors.
        conn_Inf = VI.AbroConexionInformes

        ' conn must be obtained before nom_bd and RecursosRed, which both take it.
        conn = VI.ObtenerConexionManual
        nom_bd = VI.obtenerNombreBD(conn)
        'Empieza creando una ventana para poder recibir todo el tamaño de la pantalla del usuario
        RecursosRed = New Utilidades.Redimensionar(conn, Disco, Procesador)
        lanzarPrincipal()
        CargarIdiomaSeleccionado()
    End Sub
    'Función con la que le llegan tf_ProdElaborado de la conexión y deposito en los Discos Duros del cliente
    Public Sub New(ByVal conexion As System.Data.OleDb.OleDbConnection,
                   ByVal discoDuro As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar,
                   ByVal idiomaTrad As String)
        conn = conexion
        Disco = discoDuro
        Procesador = proc
        ' The caller's resizer is reused rather than building a new one from conn.
        RecursosRed = tamaño
        BD = idiomaTrad
        ConexBD = Disco + Procesador

        conn_Inf = VI.AbroConexionInformes

        nom_bd = VI.obtenerNombreBD(conn)

        ' Must run after conn, Disco, Procesador and RecursosRed are set, since colouring and
        ' resizing read them.
        lanzarPrincipal()
        CargarIdiomaSeleccionado()
    End Sub

    Public Sub lanzarPrincipal()
        ' Cargando stays False only while inicializarDatos runs.
        Cargando = False
        inicializarDatos()
        Cargando = True
        'Empieza creando una ventana para poder recibir todo el tamaño de la pantalla del usuario
        refresColores = New Utilidades.Colorear(conn, Disco, Procesador, My.Application.Info.AssemblyName + InisMensajes.Etiq_Modulos.Formularios + Me.GetType.ToString)
        refresColores.ColorearFormulario(Me)
        'Mirar el tamaño que ha usado el usuario, y actualizar ese tamaño en la var. privada
        RecursosRed.ObtenerDimensiones(Me.Ancho_Act, Me.Alto_Act)

        'Cambiar de tamaño a la ventana
        RecursosRed.CambiarTamaño(Me, Me.Width, Me.Height, Ancho_Act, Alto_Act)

        'Comparto el tamaño final pactado para que el resto pueda caer bien.
        Ancho_Act = Me.Width
        Alto_Act = Me.Height
    End Sub

    Public Sub CargarIdiomaSeleccionado()
        ' BD holds the language passed as idiomaTrad; the parameterless constructor never assigns
        ' it.
        If BD <> Etiq_Modulos.Nombre_Idioma.Español Then
            ' Cargando is held False while the translator rewrites the form, and set back to True
            ' afterwards.
            Cargando = False
            Traduc = New Utilidades.Idiomas
            Traduc.TraducirFormulario(conn, Me)
            Cargando = True
        End If
    End Sub
#End Region

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
