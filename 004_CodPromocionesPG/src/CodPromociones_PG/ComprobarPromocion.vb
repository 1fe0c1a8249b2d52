' Manages a promotion stored in the PostgreSQL tables Promocion, PromoDesc and PromoHoraInicio,
' keyed by the company value joined with the article code. EsDiaPromocion writes a fresh set of
' rows on day 27 or 28. HayPromocionActiva reads those rows back to decide whether the hour window
' is still open. BorrarPromocion removes the Promocion row. All SQL goes through a ConexionBD
' built on the same connection, and MostrarPromocion opens the promotion form modally.
Imports Npgsql

Namespace CodPromociones_PG
Public Class ComprobarPromocion
    Private _MiConexion As ConexionBD
    Private _Empresa As String
    Private _CodArticulo As String
    ''' <summary>
    ''' Hour limit read from PromoHoraInicio; it starts at 0 and keeps its last value between calls
    ''' when no row is found, so a new instance with no row reports no active promotion.
    ''' </summary>
    Private Acumulada As Long = 0
    Private _Block1Colores As String
    Private _Conexion As NpgsqlConnection

    Sub New(ByVal con As NpgsqlConnection, ByVal disco_num As String, ByVal procAzure As String, ByVal codPromo As String)
        _Conexion = con
        _MiConexion = New ConexionBD(con, -1, -1)
        _Empresa = disco_num
        _CodArticulo = procAzure
        _Block1Colores = codPromo
    End Sub

    Public Sub MostrarPromocion(ByVal pos As Point, ByVal tamaño As Size)
        Dim fc As Redimensionar
        Dim frmPromo As frmPromocion
        Dim dr As DialogResult
        tamaño = New Size(CInt(502), CInt(212))
        ' The incoming position and size are replaced: the form is always 502x212 in the
        ' bottom-right corner, 15 px from the right and 20 px from the bottom; a 1920x1040 working
        ' area gives pos (1403, 808).
        pos = New Point(CInt(Screen.PrimaryScreen.WorkingArea.Width - 502 - 15), CInt(Screen.PrimaryScreen.WorkingArea.Height - 212 - 20))
        fc = New Redimensionar
        frmPromo = New frmPromocion(_Conexion, _Empresa, _CodArticulo, fc, pos, tamaño, "", _Block1Colores)
        dr = frmPromo.ShowDialog
    End Sub

    Public Sub BorrarPromocion()
        Dim Ok As Integer
        Ok = _MiConexion.GrabacionBD("delete from Promocion where empresa = " & ClaveEmpresaSql())
    End Sub

    Private Function ClaveEmpresaSql() As String
        ' Builds a quoted SQL literal from company plus article code, doubling single quotes;
        ' "A'1" and "X" give 'A''1X'.
        Return "'" & (_Empresa & _CodArticulo).Replace("'", "''") & "'"
    End Function

    Public Function EsDiaPromocion(ByVal Fecha As DateTime) As Boolean
        Dim EsPromo As Boolean = False

        ' Only the 27th or 28th of Fecha qualifies, while the dates written below come from the
        ' clock, not from Fecha.
        If Fecha.Day = 27 Or Fecha.Day = 28 Then
            EsPromo = True
        End If

        If EsPromo Then
            Dim dFechaDesde As String
            Dim dFechaHasta As String
            Dim Servidor_ID As Long
            Dim PvP As Double
            Dim Duracion As Long
            Dim TimeInterval As Integer

            dFechaDesde = Date.Now.ToString("yyyy/MM/dd")
            dFechaHasta = Date.Now.AddDays(1).ToString("yyyy/MM/dd")
            Servidor_ID = 1
            PvP = 20.0
            Duracion = 48
            TimeInterval = 2

            ' With Monday as day 1, the value 7 is Sunday, so the window ends today and lasts 24
            ' hours instead of 48 hours ending tomorrow.
            If Weekday(Fecha, Microsoft.VisualBasic.FirstDayOfWeek.Monday) = 7 Then
                dFechaHasta = Date.Now.ToString("yyyy/MM/dd")
                Duracion = 24
            End If

            ' Deleting first keeps a single Promocion row per key; the insert results are not
            ' checked, so the return value reflects only the day test.
            Dim Ok As Integer = _MiConexion.GrabacionBD("delete from Promocion where empresa = " & ClaveEmpresaSql())

            Dim OkPromocion As Integer = _MiConexion.GrabacionBD("insert into Promocion values (" & CStr(Servidor_ID) & ", " & CStr(TimeInterval) & ", DATE '" & dFechaDesde & "', " & ClaveEmpresaSql() & ")")

            Dim OkDesc As Integer = _MiConexion.GrabacionBD("insert into PromoDesc values (" & CStr(Servidor_ID) & ", '" & CStr(PvP) & "', " & ClaveEmpresaSql() & ")")

            Dim OkHoraInicio As Integer = _MiConexion.GrabacionBD("insert into PromoHoraInicio values (" & CStr(Servidor_ID) & ", '" & dFechaHasta & "', " & ClaveEmpresaSql() & ", " & CStr(Duracion) & ")")

        End If

        Return EsPromo

    End Function


    Public Function HayPromocionActiva() As Boolean
        Dim Existe As Boolean = False
        Dim CodPromo As String = ""
        Dim Fecha As DateTime = Nothing
        Dim FechaDesde As DateTime
        Dim PrecioPromo As Double = 0
        Dim TiempoServidor As Long = -1
        Dim Select1 As String
        Dim oReader As System.Data.DataTableReader
        Dim TiempoTranscurridoHoras As Integer
        Dim FechaDesdeInicio As DateTime

        HayPromocionActiva = False

        Select1 = "select * from Promocion where empresa = " & ClaveEmpresaSql()
        oReader = _MiConexion.ConsultaBD_DataTableReader(Select1)
        If oReader.Read Then
            Existe = True
            CodPromo = oReader.Item("codpromo")
            Fecha = oReader.Item("fecha_desde")
            Dim Descripcion As String = oReader.Item("descripcion")
            Descripcion = Descripcion.Replace("No borrar ", "")
            Descripcion = Descripcion.Replace(" Servidores HoraInicio", "")
            ' After the two fixed phrases are removed, the description must be a whole number, or
            ' CLng throws.
            TiempoServidor = CLng(Descripcion)
        End If
        oReader.Close()

        If Existe Then

            ' The window is counted from 10:00 on the Promocion start date.
            FechaDesdeInicio = New Date(Fecha.Year, Fecha.Month, Fecha.Day, 10, 0, 0)

            ' Buscar Precio de la promoción
            Select1 = "select * from PromoDesc where empresa = " & ClaveEmpresaSql()
            oReader = _MiConexion.ConsultaBD_DataTableReader(Select1)
            If oReader.Read Then
                PrecioPromo = oReader.Item("fecha_desde")
            End If
            oReader.Close()

            ' Buscar Fecha Inicio
            Select1 = "select * from PromoHoraInicio where empresa = " & ClaveEmpresaSql()
            oReader = _MiConexion.ConsultaBD_DataTableReader(Select1)
            If oReader.Read Then
                FechaDesde = oReader.Item("fecha_desde")
                Acumulada = oReader.Item("codpromo")
            End If
            oReader.Close()

            ' The price is taken from the fecha_desde column of the first PromoDesc row, and a
            ' start still in the future means inactive.
            If PrecioPromo > 0 And FechaDesdeInicio <= Date.Now Then
                TiempoTranscurridoHoras = CInt(DateDiff(DateInterval.Hour, FechaDesdeInicio, Date.Now))

                ' Elapsed time is counted in whole hours and must stay below Acumulada; with a
                ' 48-hour limit and a start on the 27th at 10:00, it is active until the 29th at
                ' 09:59 and inactive from 10:00.
                If TiempoTranscurridoHoras < Acumulada Then
                    HayPromocionActiva = True
                End If
            End If

        End If
    End Function

End Class

End Namespace
