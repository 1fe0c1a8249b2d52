' El estado de Listados_Caja: un constructor con lo que leen los listados, y los nombres con
' que Listados_Caja.vb y Listados_Caja.CajaDiaria.vb llaman a la misma base de informes, título y tipo de instalación.
Imports Utilidades

Partial Public Class Listados_Caja

    Private _localDatabase As ConexionBD
    Private _localConnectionString As String
    Private _reportTitle As String = ""
    Private _installationType As String = ""
    Private _reportType As String = ""
    Private _filterBySeries As Boolean
    Private _includeMovements As Boolean
    Private espacio As String = " "

    ''' <param name="baseDatos">La base principal (ventas, movimientos de caja).</param>
    ''' <param name="baseInformes">La base de informes, donde se llena la tabla temporal del listado.</param>
    ''' <param name="cadenaInformes">La cadena de conexión de esa base (el adaptador que llena la tabla la abre).</param>
    Public Sub New(ByVal baseDatos As ConexionBD, ByVal baseInformes As ConexionBD, ByVal cadenaInformes As String, ByVal desde As Date, ByVal hasta As Date,
                   Optional ByVal serie As String = "", Optional ByVal caja As Integer = -1, Optional ByVal desdeFactura As Long = -1,
                   Optional ByVal decimales As Integer = 2, Optional ByVal formatoFecha As String = "yyyy-MM-dd", Optional ByVal titulo As String = "",
                   Optional ByVal tipoInstalacion As String = "", Optional ByVal tipoListado As String = "", Optional ByVal filtrarSerie As Boolean = False,
                   Optional ByVal conMovimientos As Boolean = False)
        _database = baseDatos
        _localDatabase = baseInformes
        _localConnectionString = cadenaInformes
        DateFrom = desde
        DateTo = hasta
        _seriesFilter = serie
        _cashRegisterId = caja
        _fromInvoiceNumber = desdeFactura
        _decimalPlaces = decimales
        _dateFormat = formatoFecha
        _reportTitle = titulo
        _installationType = tipoInstalacion
        _reportType = tipoListado
        _filterBySeries = filtrarSerie
        _includeMovements = conMovimientos
        _taxTotals = New Dictionary(Of String, Double)
    End Sub

    Private ReadOnly Property ConexionBD_2 As ConexionBD
        Get
            Return _localDatabase
        End Get
    End Property
    Private ReadOnly Property CadenaConexion_2 As String
        Get
            Return _localConnectionString
        End Get
    End Property
    Private ReadOnly Property NombreListado As String
        Get
            Return _reportTitle
        End Get
    End Property
    Private ReadOnly Property CodigoVentaCOB As String
        Get
            Return _installationType
        End Get
    End Property
    Private ReadOnly Property CBTP As Boolean
        Get
            Return _includeMovements
        End Get
    End Property
    Private ReadOnly Property CBEMPRESA As Boolean
        Get
            Return _filterBySeries
        End Get
    End Property

    ''' <summary>Una línea de texto de ancho fijo del resumen: clave, concepto e importe con sus decimales.</summary>
    Private Function TextoDetalle(ByVal clave As Object, ByVal texto As Object, ByVal importe As Double, ByVal decimales As Integer, ByVal negrita As Boolean) As String
        Return (clave & "").ToString.PadRight(8) & (texto & "").ToString.PadRight(24) & FormatNumber(importe, decimales).PadLeft(14)
    End Function

End Class
