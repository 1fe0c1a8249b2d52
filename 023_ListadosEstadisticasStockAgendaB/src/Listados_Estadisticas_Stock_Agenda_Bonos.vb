' Builds report context for the statistics listings and then displays a named report. The
' constructor stores two connections, wrapping one for queries and the other for the report data
' that MostrarInforme checks. It reads company title, address, city and a tax-included flag from
' the first row of a settings query, and switches the date format when the connection string
' matches certain text. It may also read an expiry date that sets MaxDate and enables
' ComputeLostClients. ConcatenarDescripciones caches grouped descriptions on first use, and
' MostrarInforme shows a modal wait form before choosing the report viewer or a no-data notice.
Imports Listados_Caja_Ventas_Tpv
Imports System.Globalization
Imports Helpers
Imports Helpers.Strings2

Partial Public Class Listados_Estadisticas

#Region "Declaraciones"
    Dim ReportTitle As String = ""
    Dim _direccionEmpresa As String = ""
    Dim _ciudadEmpresa As String = ""
    Public espacio As String = ""
    Dim _idArticuloDesde As Long = -1
    Dim _idArticuloHasta As Long = -1
    Dim _idClienteDesde As Long = -1
    Dim _idClienteHasta As Long = -1
    Dim _textoDesde As String = ""
    Dim _textoHasta As String = ""
    Dim _idProveedorDesde As Long = -1
    Dim _idProveedorHasta As Long = -1
    Dim _pantallaPadre As Listados_Estadisticas
    ''' <summary>
    ''' Starts as one translated format and is replaced in the constructor when the query connection
    ''' string matches either checked text.
    ''' </summary>
    Dim _dateFormat As String = Traducir(36666)
    Dim _esAccess As Boolean = False
    Dim ComputeLostClients As Boolean = False
    ''' <summary>
    ''' Defaults to True and is overwritten only if the settings query returns a row.
    ''' </summary>
    Public impuestoincluido As Boolean = True
    Public FacturacionSuperior As Double = 0

#End Region

    '***********************************************************
    '*** Constructor que recibe la conexion
    '***********************************************************

    Public Sub New(ByVal _conexion As OleDb.OleDbConnection, ByVal _conexionInformes As OleDb.OleDbConnection, ByVal _posicionEspera As Point, ByVal _tamañoEspera As Size, ByVal _colorEspera As Utilidades.Colorear, ByVal _tamEspera As Utilidades.Redimensionar, ByVal _idiomaTrad As String, ByVal _tipo_programa As String, ByVal _migracion As Boolean)
        ' QueryDatabase reads from the first connection. WriteDatabase wraps the report
        ' connection, and MostrarInforme tests it for data.
        QueryDatabase = New Utilidades.ConexionBD(_conexion)
        WriteDatabase = New Utilidades.ConexionBD(_conexionInformes)
        _oleDbConnection = _conexionInformes
        ExtraFilter = _tipo_programa
        IncludeDetails = _migracion
        ReportConnection = _conexion
        _location = _posicionEspera
        _parentSize = _tamañoEspera
        Me._colorEspera = _colorEspera
        _progressResizer = _tamEspera
        CodeFilter = _idiomaTrad


        Dim BD_Observaciones As DataTableReader
        BD_Observaciones = QueryDatabase.ConsultaBD_DataTableReader(Traducir(96457))
        ' Only the first row is used. With no row, the title, address, city and tax flag all keep
        ' their declared defaults.
        If BD_Observaciones.Read Then
            ReportTitle = IIf(IsDBNull(BD_Observaciones.Item(Traducir(35906))), "", BD_Observaciones.Item(Traducir(35906)))
            _direccionEmpresa = IIf(IsDBNull(BD_Observaciones.Item(Traducir(36806))), "", BD_Observaciones.Item(Traducir(36806)))
            _ciudadEmpresa = IIf(IsDBNull(BD_Observaciones.Item(Traducir(96587))), "", BD_Observaciones.Item(Traducir(96587)))
            ' A null column falls back to a translated string, which is then converted to Boolean
            ' on assignment.
            impuestoincluido = IIf(IsDBNull(BD_Observaciones.Item(Traducir(96594))), Traducir(96601), BD_Observaciones.Item(Traducir(96594)))
        End If

        ' If both city and address are empty, espacio is just the separator text.
        espacio = _ciudadEmpresa & Traducir(36832) & _direccionEmpresa
        ' LCase makes the match case-insensitive. Or evaluates both Contains calls.
        If LCase(QueryDatabase._conexion.ConnectionString).Contains(Traducir(36841)) Or LCase(QueryDatabase._conexion.ConnectionString).Contains(Traducir(36850)) Then
            _esAccess = True
            _dateFormat = Traducir(36865)
        End If

        ' The expiry lookup runs only when ExtraFilter equals the translated value and the
        ' connection string lacks the checked text.
        If ExtraFilter = Traducir(96610) Then
            If Not LCase(QueryDatabase._conexion.ConnectionString).Contains(Traducir(96617)) Then
                Dim BD_Observaciones_RangoCaducidad As DataTableReader
                BD_Observaciones_RangoCaducidad = QueryDatabase.ConsultaBD_DataTableReader(Traducir(96626))
                If BD_Observaciones_RangoCaducidad.Read Then
                    If Not IsDBNull(BD_Observaciones_RangoCaducidad.Item(Traducir(96749))) Then
                        ' An empty value is skipped, so ParseExact never sees it. Non-empty text
                        ' in another format makes ParseExact throw a FormatException.
                        If BD_Observaciones_RangoCaducidad.Item(Traducir(96749)).ToString.Length > 0 Then
                            MaxDate = DateTime.ParseExact(BD_Observaciones_RangoCaducidad.Item(Traducir(96749)), Traducir(32808), DateTimeFormatInfo.InvariantInfo)
                            ComputeLostClients = True
                        End If
                    End If
                End If
                BD_Observaciones_RangoCaducidad.Close()
            End If
        End If

    End Sub

#Region "Funciones Privadas"

    Dim _descripcionesPorId As Dictionary(Of Long, String)

    ''' <summary>
    ''' The first call loads every row into _descripcionesPorId and reuses it for the instance's
    ''' lifetime. For example, rows (5,"A") and (5,"B") become "A"+sep+"B", and a call with strParam
    ''' "X" returns "X"+sep+"A"+sep+"B". An unknown id returns strParam unchanged.
    ''' </summary>
    Private Function ConcatenarDescripciones(ByVal id As Long, ByVal strParam As String) As String

        If _descripcionesPorId Is Nothing Then
            _descripcionesPorId = New Dictionary(Of Long, String)()
            Dim _str As String = Traducir(36882)
            Dim _dbr As DataTableReader
            _dbr = QueryDatabase.ConsultaBD_DataTableReader(_str)

            While _dbr.Read()
                Dim _id As Long = _dbr.Item(Traducir(37384))
                Dim _val As String = _dbr.Item(Traducir(37413)).ToString()

                ' Repeated ids are joined in the order the reader returns them.
                If _descripcionesPorId.ContainsKey(_id) Then
                    _descripcionesPorId(_id) = _descripcionesPorId(_id) + Traducir(33843) + _val
                Else
                    _descripcionesPorId.Add(_id, _val)
                End If
            End While

            _dbr.Close()

        End If


        If _descripcionesPorId.ContainsKey(id) Then
            If strParam.Length > 0 Then

                Return strParam + Traducir(33843) + _descripcionesPorId(id)
            Else

                Return _descripcionesPorId(id)
            End If

        End If
        Return strParam

    End Function

    Private Sub MostrarInforme(ByVal nombreinforme As String)
        Dim espera As frmEspera
        espera = New frmEspera(ReportConnection, _location, _parentSize, _colorEspera, _progressResizer, CodeFilter)
        ' ShowDialog blocks until the wait form closes, so the data check below runs only
        ' afterwards.
        espera.ShowDialog()
        If ConnectionCheck.hayDatos(WriteDatabase) Then
            Dim mostrargrafico As New frmGrafico
            ' The embedded resource name must be set before Show so the viewer loads that report.
            mostrargrafico.Viewer.LocalReport.ReportEmbeddedResource = nombreinforme
            mostrargrafico.Show()
        Else
            Dim hayDatos As New frmNoHayDatos
            ' Centres the notice over the parent area. For example, location (100,50), parent
            ' 800x600 and notice 300x200 give Top 250 and Left 350.
            hayDatos.Top = _location.Y + (_parentSize.Height / 2 - hayDatos.Height / 2)
            hayDatos.Left = _location.X + (_parentSize.Width / 2 - hayDatos.Width / 2)
            hayDatos.BackColor = _colorEspera.ObtenercolorHijo
            hayDatos.Show()
        End If

    End Sub
#End Region

End Class
