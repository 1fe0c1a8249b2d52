' A Windows form whose buttons open maintenance screens for catalogs such as products, clients,
' employees, sizes and colors. Each constructor fills the machine fields and the database key,
' reads the database name, then calls lanzarPrincipal and TranslateFormIfNeeded in that order.
' Callers can reuse one shared form through Instance. GetTitle turns the stored database name into
' a display name. The import lets shared members of VariablesIniciales be used without qualifying
' them.
Imports Utilidades.VariablesIniciales

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form

    Private _dbConnection As OleDb.OleDbConnection
    Private _resizer As Utilidades.Redimensionar
    Private _colorer As Utilidades.Colorear
    Private _initialVariables As New Utilidades.VariablesIniciales()
    Private _diskName As String
    Private _processor As String
    Private _lastWidth As Double
    Private _lastHeight As Double
    ''' <summary>
    ''' Language code received by the first constructor; the parameterless constructor leaves it
    ''' unset.
    ''' </summary>
    Private _idioma As String
    ''' <summary>
    ''' Starts as "" so GetTitle never receives Nothing before the database name is read.
    ''' </summary>
    Private _nombreBD As String = ""
    Private _languages As Utilidades.Idiomas
    ''' <summary>
    ''' Key built by Support.KeyGenerator.Combine from the disk and processor values, so it is only
    ''' valid once both of those fields are filled.
    ''' </summary>
    Private _bd As String
    ''' <summary>
    ''' One form shared by every caller of Instance, because the field is Shared.
    ''' </summary>
    Private Shared _savedInstance As frm_PrincipalTPV
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents SeparacionH2 As Panel
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents SeparacionH1 As Panel
    Friend WithEvents lblTitulo As Label
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PanelTPV As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btFormasPago As Button
    Friend WithEvents btSecciones As Button
    Friend WithEvents btProveedores As Button
    Friend WithEvents btProductos As Button
    Friend WithEvents btEmpleados As Button
    Friend WithEvents btClientes As Button
    Friend WithEvents btArreglos As Button
    Friend WithEvents btColores As Button
    Friend WithEvents btTallas As Button
    Friend WithEvents btTalleres As Button
    Friend WithEvents btMarcas As Button
    Friend WithEvents btServicios As Button
    Friend WithEvents btPackSpa As Button
    Friend WithEvents btPackServicios As Button
    Friend WithEvents btnTemporadas As Button
    Friend WithEvents PanelMelsaRex As Panel
    Friend WithEvents Label15 As Label
    Friend WithEvents lblNomComercialGS As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents btEditoriales As Button
    Friend WithEvents btLenguas As Button
    Friend WithEvents btGeneros As Button
    Friend WithEvents btAutores As Button
    Friend WithEvents bt_razas As Button
    Friend WithEvents fr_SeparacionPaneles As Panel
    Friend WithEvents cmdAsistenteIA As Button
    Friend WithEvents lblDll As Label
    Friend WithEvents cmdImportarSinli As Button

    Private _connectionHelper As Utilidades.ConexionBD
    Private _menuForm As Productos.frmMenuSinli

    ''' <summary>
    ''' Takes an already existing connection and resizer from the caller instead of creating them.
    ''' It stores the machine values before combining them into the key.
    ''' </summary>
    Public Sub New(conexion As OleDb.OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String)

        ' The helper wraps the same connection object that is stored in _dbConnection just below.
        _connectionHelper = New Utilidades.ConexionBD(conexion)

        _dbConnection = conexion
        _diskName = disco
        _processor = proc
        _resizer = tamaño
        _idioma = idiomaTrad
        ' This must come after _diskName and _processor are assigned above, or Combine would
        ' receive Nothing.
        _bd = Support.KeyGenerator.Combine(_diskName, _processor)

        _nombreBD = obtenerNombreBD()

        lanzarPrincipal()

        TranslateFormIfNeeded()
    End Sub

    ''' <summary>
    ''' Builds everything itself: it reads the machine values, opens its own connection and creates
    ''' its own resizer from them.
    ''' </summary>
    Public Sub New()
        ' This fills _diskName and _processor, so it must run before the key is combined
        ' from them.
        Me.ObtenerDisco_Procesador(_diskName, _processor)
        _bd = Support.KeyGenerator.Combine(_diskName, _processor)

        ' The resizer below is built from _dbConnection, so the connection has to be opened before
        ' it.
        Me.OpenConnection()
        Me._nombreBD = obtenerNombreBD()

        _resizer = New Utilidades.Redimensionar(_dbConnection, _diskName, _processor)

        lanzarPrincipal()

        TranslateFormIfNeeded()
    End Sub

    ''' <summary>
    ''' Only the first call uses its arguments to build the form. Later calls bring the existing
    ''' form forward and ignore their arguments. For example, a second call with a different
    ''' idiomaTrad still returns the form in the first language.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As OleDb.OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String) As frm_PrincipalTPV
        Get
            If (_savedInstance Is Nothing) Then
                _savedInstance = New frm_PrincipalTPV(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _savedInstance.Activate()
            End If
            Return _savedInstance
        End Get
    End Property

    ''' <summary>
    ''' Maps the table name read from the database to its display constant. Matching is by exact
    ''' string through Select Case.
    ''' </summary>
    Friend Function GetTitle() As String

        Dim nombre As String = _nombreBD
        Select Case nombre
            Case "Usuarios"
                nombre = NOMBRE_USUARIO
            Case "Productos"

                nombre = NOMBRE_PRODUCTO

            Case "Clientes"
                nombre = NOMBRE_CLIENTE
                'PARA CLIENTES
            Case "Servicios"
                nombre = NOMBRE_SERVICIO
            Case "Empleados"
                nombre = NOMBRE_EMPLEADO
            Case "Proveedores"
                nombre = NOMBRE_PROVEEDOR
            Case "PackServicios"
                nombre = NOMBRE_PACK_SERVICIOS
            Case "PackSPA"
                nombre = NOMBRE_PACK_SPA
            Case "Marcas"
                nombre = NOMBRE_MARCA
            Case "Talleres"
                nombre = NOMBRE_TALLER
            Case "Tallas"
                nombre = NOMBRE_TALLA
            Case "Colores"
                nombre = NOMBRE_COLOR
            Case "Arreglos"
                nombre = NOMBRE_Arreglos
            Case "Secciones"
                nombre = NOMBRE_SECCION
            Case "FormasPago"
                nombre = NOMBRE_FORMAS_PAGO
            Case "Temporadas"
                nombre = NOMBRE_TEMPORADA
            ' These four keys are singular, unlike most of the others. A name such as "Generos"
            ' would not match and would be returned as it is.
            Case "Genero"
                nombre = NOMBRE_GENERO
            Case "Autor"
                nombre = NOMBRE_AUTOR
            Case "Editorial"
                nombre = NOMBRE_EDITORIAL
            Case "Lengua"
                nombre = NOMBRE_LENGUA
            Case "Razas"
                nombre = NOMBRE_RAZA
        End Select
        ' Names with no matching case, including the initial empty value, fall through and are
        ' returned unchanged.
        Return nombre
    End Function

End Class
