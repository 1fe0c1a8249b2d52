Imports System.Data.OleDb
Imports Utilidades
Imports System.Reflection

''' <summary>
''' Statistics screen. It lists the messages between FechaDesde and FechaHasta, counts the rejected
''' and received ones, and reads the notification record for this disk and processor pair.
''' </summary>
Public Class FrmEstadisticas
    Dim _basedatos As OleDbConnection

    'Variables utilizadas para redimensionar el formulario
    Dim _ancho As Double
    Dim _alto As Double
    Dim _miColorear As Utilidades.Colorear
    Dim _coincidencia_disco_num_procesador As String
    Dim _disco_num As String
    Dim _procesador As String
    Dim _miRedimensionador As Utilidades.Redimensionar
    Dim _idioma As String
    Dim _miIdioma As Utilidades.Idiomas
    Public FechaDesde As Date
    Public FechaHasta As Date

    Dim _conexion_BD As ConexionBD

    ''' <summary>
    ''' Constructor de esta ventana
    ''' </summary>
    ''' <param name="conexion"></param>
    ''' <param name="ancho">Ancho del formulario: Utilizado para redimensionar</param>
    ''' <param name="alto">Alto del formulario: Utilizado para redimensionar</param>
    ''' <param name="_disco_num">Disco duro asociado a la licencia instalada</param>
    ''' <param name="_procesador">procesador asociado a la licencia instalada</param>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal ancho As Double, ByVal alto As Double, _disco_num As String, _procesador As String)
        'Variables utilizadas para redimensionar el formulario
        _ancho = ancho
        _alto = alto
        Me._disco_num = _disco_num
        Me._procesador = _procesador
        Me._basedatos = conexion
        _conexion_BD = New ConexionBD(_basedatos)
        _coincidencia_disco_num_procesador = Me._disco_num & Me._procesador

        _miRedimensionador = New Utilidades.Redimensionar(_basedatos, Me._disco_num, Me._procesador)
        ' lanzarPrincipal builds the controls and uses _miRedimensionador, so every field above
        ' must be set before this call.
        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' Constructor de esta ventana
    ''' </summary>
    ''' <param name="conexion"></param>
    ''' <param name="ancho">Ancho del formulario: Utilizado para redimensionar</param>
    ''' <param name="alto">Alto del formulario: Utilizado para redimensionar</param>
    ''' <param name="_disco_num">Disco duro asociado a la licencia instalada</param>
    ''' <param name="_procesador">procesador asociado a la licencia instalada</param>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal ancho As Double, ByVal alto As Double, _disco_num As String, _procesador As String, _fecha_desde As Date, _fecha_hasta As Date)
        'Variables utilizadas para redimensionar el formulario
        _ancho = ancho
        _alto = alto
        Me._disco_num = _disco_num
        Me._procesador = _procesador
        Me._basedatos = conexion
        _conexion_BD = New ConexionBD(_basedatos)
        _coincidencia_disco_num_procesador = Me._disco_num & Me._procesador

        _miRedimensionador = New Utilidades.Redimensionar(_basedatos, Me._disco_num, Me._procesador)

        FechaDesde = _fecha_desde
        FechaHasta = _fecha_hasta

        lanzarPrincipal()

    End Sub

    Public Sub lanzarPrincipal()
        Me.InitializeComponent()
        _miColorear = New Colorear(_basedatos, _disco_num, _procesador, String.Concat(Assembly.GetExecutingAssembly().GetName().Name, "", Me.GetType().ToString())) 'Utilizado para colorear los controles de la ventana
        _miColorear.ColorearFormulario(Me)

        _miRedimensionador.CambiarTamaño(Me, Me.Width, Me.Height, _ancho, _alto, AplicarRedimensionFormularios)
        ' After resizing, _ancho and _alto hold the form's real size, not the values the caller
        ' passed in.
        _ancho = Me.Width
        _alto = Me.Height

        'Traducimos el formulario en caso de que el usuario tenga un idioma diferente al español
        TraducirFormulario()
    End Sub


    Private Sub TraducirFormulario()

        ' The designer texts are in Spanish, so only other languages go through Idiomas.
        If _idioma <> "es" Then 'Si el idioma no es español
            _miIdioma = New Idiomas 'Usamos la clase Idiomas de la librería Utilidades
            _miIdioma.TraducirFormulario(_basedatos, Me)
        End If

    End Sub

    Private Sub FrmEstadisticas_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin

    End Sub

    Private Sub FrmEstadisticas_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub FrmEstadisticas_Resize(sender As Object, e As EventArgs) Handles Me.Resize


    End Sub

    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs) Handles tmrIdiomas.Tick
        If AplicarTraduccionFormularios Then tmrIdiomas.Enabled = True Else tmrIdiomas.Enabled = False
    End Sub

    Private Sub FrmEstadisticas_Load(sender As Object, e As EventArgs) Handles Me.Load
        _conexion_BD = New ConexionBD(_basedatos)
        PantallaInicial()
    End Sub

    Sub PantallaInicial()


        ' Keeps the lower panel 20 px above the bottom of the primary screen's working area, e.g.
        ' height 1040 - panel 45 - 20 = Top 975.
        SeparacionPanelInferior.Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - SeparacionPanelInferior.Size.Height - 20


        lblDesde.Text = FechaDesde.ToShortDateString
        lblHasta.Text = FechaHasta.ToShortDateString

        ' The grid must be filled before ColorearFilas walks its rows.
        CargarColumnasGrid()
        ColorearFilas()
        CargarDatos()
    End Sub

    Sub CargarDatos()


        Dim consulta As String
        Dim reader As DataTableReader


        ' Single quotes are doubled so each value stays inside its SQL literal, e.g. a'b becomes
        ' a''b.
        consulta = "Select * From Notificaciones Where disco_num='" & Replace(_disco_num, "'", "''") & "' AND procesador='" & Replace(_procesador, "'", "''") & "'"
        reader = _conexion_BD.ConsultaBD_DataTableReader(consulta)

        ' Only the first matching record is used. If none matches, the labels keep their designer
        ' text.
        If reader.Read Then
            ' Columns are read by position (0, 2, 14), so changing the column order in
            ' Notificaciones changes what is shown.
            lblID.Text = IIf(IsDBNull(reader(0)), "", reader(0))
            lblDisponibles.Text = IIf(IsDBNull(reader(2)), "_", reader(2)) 'Disponibles
            Label4.Text = IIf(IsDBNull(reader(14)), "_", reader(14))


            'Ocultamos los labels que contienen los datos que no queremos que el usuario vea a través de esos labels.
            lblID.Visible = 0 'ID
            Label4.Visible = 0
            lblDisponibles.Visible = 0
            ' When a record exists, the rejected count is hidden as well.
            lblRechazados.Visible = 0
            Label7.Visible = 0
            Label9.Visible = 0

        End If

        reader.Close()

    End Sub


    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        Me.Close()
    End Sub

    Private Sub CargarColumnasGrid()
        Dim consulta As String

        ' Between includes both end dates. Access date literals go between # marks.
        consulta = "SELECT" & " " & "*" & " " & "FROM Mensajes Where Fecha " & " Between #" & Format(FechaDesde, "") & "# and " & "#" & Format(FechaHasta, "") & "#" 'Seleccionamos los datos de la base de datos que nos interesan para mostrarlos en el grid

        gridEstadisticas.DataSource = _conexion_BD.ConsultaBD_DataTable(consulta)
    End Sub

    Private Sub ColorearFilas()
        Dim enviados As Integer = 0
        Dim rechazados As Integer = 0

        ' An empty Estado counts as rejected and any other value counts as received. A label is
        ' only written when its count reaches 1, so a zero count leaves "_".
        For Each fila As DataGridViewRow In gridEstadisticas.Rows
            If fila.Cells("Estado").Value = "" Then
                rechazados += 1
                lblRechazados.Text = CStr(rechazados)
                fila.DefaultCellStyle.BackColor = Color.MistyRose
            Else
                enviados += 1
                lblEnviados.Text = CStr(enviados)
            End If
        Next
    End Sub
End Class
