' Draws a twelve-month chart of how many rows in the consultas table match a given violacion
' value, on a form that is coloured, resized and translated when it is built. The constructor
' stores the connection, the window size it should scale from and the disc and processor values,
' then calls lanzarPrincipal, which creates the controls and applies the shared utilities. On
' Load, ponergrafico runs a count query per month through ConexionBD and binds the results to the
' chart.
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting

Public Class FrmGrafico
    Private conexionActual As OleDbConnection
    Private anchoAnterior As Double
    Private altoAnterior As Double
    Private coloreador As Utilidades.Colorear
    Private identificadorEquipo As String
    Private discoNum As String
    Private procesador As String
    Private redimensionador As Utilidades.Redimensionar
    Private idiomaActual As String
    Private traductor As Utilidades.Idiomas
    Private baseDatos As Utilidades.ConexionBD

    ''' <summary>
    ''' The fields and redimensionador are set before lanzarPrincipal because it reads
    ''' conexionActual, discoNum and procesador and calls redimensionador.
    ''' </summary>
    Public Sub New(conexion As OleDbConnection, ancho As Double, alto As Double, _disco_num As String, _procesador As String)

        Me.anchoAnterior = ancho
        Me.altoAnterior = alto
        Me.discoNum = _disco_num
        Me.procesador = _procesador
        Me.conexionActual = conexion
        baseDatos = New Utilidades.ConexionBD(conexionActual)
        identificadorEquipo = discoNum + procesador
        redimensionador = New Utilidades.Redimensionar(conexionActual, discoNum, procesador)
        lanzarPrincipal()

    End Sub

    Public Sub lanzarPrincipal()
        InitializeComponent()
        ' The colouring key is the assembly name plus the full type name, so each form class gets
        ' its own colour settings.
        coloreador = New Utilidades.Colorear(conexionActual, discoNum, procesador, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name + "." & Me.GetType.ToString)
        coloreador.ColorearFormulario(Me)
        ' Scales the controls from the passed-in size to the designer size; storing the new size
        ' afterwards gives the next scale step its starting point.
        redimensionador.CambiarTamaño(Me, Me.Width, Me.Height, anchoAnterior, altoAnterior, False)
        anchoAnterior = Me.Width
        altoAnterior = Me.Height
        poneridioma()
    End Sub

    Private Sub poneridioma()
        ' Translation runs whenever idiomaActual is anything other than exactly "Español",
        ' including when it was never set.
        If Not idiomaActual = "Español" Then
            traductor = New Utilidades.Idiomas
            traductor.TraducirFormulario(conexionActual, Me)
        End If
    End Sub

    Private Sub FrmGrafico_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin

    End Sub

    Private Sub FrmGrafico_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

    End Sub


    Private Sub FrmGrafico_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub

    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick

        ' Disabling the timer inside its own Tick makes it fire at most once per enable.
        tmrIdiomas.Enabled = False
    End Sub

    Private Sub FrmGrafico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        baseDatos = New Utilidades.ConexionBD(conexionActual)
        ' Places the bottom separator near the bottom of the primary screen's working area,
        ' measured from its own height.
        SeparacionPanelInferior.Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - SeparacionPanelInferior.Size.Height - 47
        ' Only the meses=True branch fills the table, so without that flag the chart binds to an
        ' empty table.
        ponergrafico("Correos", Year(Date.Now), Month(Date.Now), grafico, True)
    End Sub

    Private Sub ponergrafico(selec As String, sel_year As String, sel_mes As String, _grafico As Chart, Optional meses As Boolean = False)
        Dim strSQL As String = ""
        Dim total_cidadano As Double = 0
        Dim valor_carga As Boolean = True
        Dim titulo As String = ""
        Dim _defecto As Integer = 0
        Dim _pendiente As Integer = 0


        Dim diadeTabla As New DataTable
        Dim c1 = diadeTabla.Columns.Add("Total")
        diadeTabla.Columns.Add("Ordenado")
        Dim c2 = diadeTabla.Columns.Add("Fecha")


        If meses Then
            titulo &= ""

            ' Runs i from 12 down to 1, so fecha moves from 11 months before now up to the current
            ' month, giving rows oldest first.
            For i As Integer = 12 To 1 Step -1
                Dim fecha = DateAdd(DateInterval.Month, 1 - i, Date.Now)
                Dim mes_titulo = MonthName(Month(fecha), True)
                Dim consultaFecha = ""
                ' The LIKE pattern matches dates ending in year-month with no zero padding, e.g.
                ' month 3 ends in "-3". Quotes in selec are doubled.
                strSQL = "select count(violacion) cuenta from consultas " &
                         "where violacion='" & Replace(selec, "'", "''") & "'and fecha like'%" & fecha.Year & "-" & fecha.Month & "'"
                _defecto = 0
                _pendiente = 0
                Dim consulta = baseDatos.ConsultaBD_DataTableReader(strSQL)
                ' A COUNT with no GROUP BY yields one row, so each month adds 1 to _defecto when
                ' the count is exactly 1, otherwise to _pendiente.
                While consulta.Read
                    If IsDBNull(consulta("cuenta")) = False Then
                        If consulta("cuenta") = 1 Then
                            _defecto += 1
                        Else
                            _pendiente += 1
                        End If
                    End If
                End While
                consulta.Close()
                diadeTabla.Rows.Add(_defecto, _pendiente, mes_titulo)
            Next
        End If
        ' Unbinding and clearing the series first lets the method be called again without stacking
        ' old series.
        _grafico.DataSource = Nothing
        _grafico.Series.Clear()
        ' Series 0, named "Pendiente", plots the Total column (the _defecto values). Series 1,
        ' named "Defecto", plots Ordenado.
        Dim dia As Series = _grafico.Series.Add("Pendiente")
        Dim mes As Series = _grafico.Series.Add("Defecto")
        _grafico.DataSource = diadeTabla
        _grafico.Series(0).XValueMember = "Fecha"
        _grafico.Series(0).YValueMembers = "Total"
        _grafico.Series(0).IsValueShownAsLabel = valor_carga
        _grafico.Series(0).LabelForeColor = Color.Black
        _grafico.Series(1).XValueMember = "Fecha"
        _grafico.Series(1).YValueMembers = "Ordenado"
        _grafico.Series(1).IsValueShownAsLabel = valor_carga
        _grafico.Series(1).LabelForeColor = Color.Black


        _grafico.ChartAreas(0).BackColor = Color.Transparent
        _grafico.ChartAreas(0).BorderColor = Color.Transparent
        _grafico.ChartAreas(0).AxisX.MajorGrid.Enabled = False
        _grafico.ChartAreas(0).AxisX.MajorTickMark.Enabled = False
        _grafico.ChartAreas(0).AxisX.LabelStyle.Enabled = False
        ' An interval of 1 gives every monthly row its own slot on the hidden X axis.
        _grafico.ChartAreas(0).AxisX.Interval = 1
        _grafico.ChartAreas(0).AxisY.MajorGrid.Enabled = False
        _grafico.ChartAreas(0).AxisY.MajorTickMark.Enabled = False
        _grafico.ChartAreas(0).AxisY.LabelStyle.Enabled = False
        _grafico.ChartAreas(0).AxisY2.Enabled = False
        _grafico.ChartAreas(0).AxisY2.LabelStyle.Enabled = False


        ' Clearing titles stops repeated calls from adding more. The added text is then replaced
        ' by titulo.
        _grafico.Titles.Clear()
        _grafico.Titles.Add("Tipología de infracciones por meses")
        _grafico.Titles(0).Text = titulo
    End Sub

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        Close()
    End Sub
End Class
