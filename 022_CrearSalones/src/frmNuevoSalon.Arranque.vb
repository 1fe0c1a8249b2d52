' Startup half of a form that gathers a configuration database connection, the installation's disk
' and processor strings and a translation language, then colors, resizes and translates itself.
' Both constructors build the color and resize helpers from those strings, create the reports
' connection, derive the database name and finish with lanzarPrincipal, which needs the helpers
' already built. The parameterless constructor reads the disk and processor strings and the
' language from the configuration database itself, while the other takes them from its caller. The
' tam_x and tam_y fields carry the last known size from startup into the resize handlers, and
' Instance hands out one shared form.
Partial Public Class frmNuevoSalon

    Inherits System.Windows.Forms.Form

#Region "Variables"

    ''' <summary>
    ''' Main configuration connection; obtenerNombreBD reads its DataSource, and seleccionarBD
    ''' replaces it only after a newly chosen file opens successfully.
    ''' </summary>
    Private cnConfiguracion As Data.OleDb.OleDbConnection
    Private cn_Informes As Data.OleDb.OleDbConnection
    Private RedimNet As UtilidadesNet.RedimensionarNet
    Private ColorNet As UtilidadesNet.ColorearNet
    Private strDisco As String
    Private strProcesador As String
    ''' <summary>
    ''' Width and height as of the last completed resize; ResizeEnd treats them as the old size when
    ''' scaling.
    ''' </summary>
    Private tam_x As Double
    Private tam_y As Double
    Private str_IdiomaTrad As String
    Private str_Proceso As String
    Private str_nombreBD As String
    Private IdiNet As UtilidadesNet.IdiomasNet
    Private color_letra_label As System.Drawing.Color
    ' PALETA COLORES
    Private Shared instancia As frmNuevoSalon
    Public esBarra As Boolean = False
    Private ConexionRA As UtilidadesNet.ConexionNet
    Private str_Auxiliar As String = ""
    Private int_Contador As Integer = 0
    Private ComprobNet As UtilidadesNet.ComprobacionesNet = New UtilidadesNet.ComprobacionesNet
#End Region
#Region "Métodos Públicos"

    ''' <summary>
    ''' strDisco and strProcesador are assigned before ColorNet and RedimNet are built from them,
    ''' and lanzarPrincipal comes last because it uses both helpers and str_IdiomaTrad.
    ''' </summary>
    Public Sub New(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String, ByVal _esBarra As Boolean)
        MyBase.New()
        cnConfiguracion = conexion
        ConexionRA = New UtilidadesNet.ConexionNet(cnConfiguracion)
        strDisco = disco
        strProcesador = proc
        esBarra = _esBarra
        ColorNet = New UtilidadesNet.ColorearNet(Me.cnConfiguracion, strDisco, strProcesador, Reflection.Assembly.GetExecutingAssembly.GetName.Name &
                                                 My.Resources.Inicio.Cadena55 & Me.GetType.ToString)
        RedimNet = New UtilidadesNet.RedimensionarNet(Me.cnConfiguracion, strDisco, strProcesador)
        str_IdiomaTrad = idiomaTrad
        str_Proceso = strDisco & strProcesador
        Me.AbroConexionInformes()
        str_nombreBD = Me.obtenerNombreBD
        Me.lanzarPrincipal()
    End Sub

    Public Sub New()
        MyBase.New()
        ' The disk and processor strings must be filled before the helpers below are built from
        ' them.
        Me.ObtenerDisco_Procesador(strDisco, strProcesador)
        ConexionRA = UtilidadesNet.ConexionNet.AbrirConexion
        cnConfiguracion = ConexionRA._conexion
        RedimNet = New UtilidadesNet.RedimensionarNet(Me.cnConfiguracion, strDisco, strProcesador)
        ColorNet = New UtilidadesNet.ColorearNet(Me.cnConfiguracion, strDisco, strProcesador, Reflection.Assembly.GetExecutingAssembly.GetName.Name &
                                                 My.Resources.Inicio.Cadena55 & Me.GetType.ToString)
        str_Proceso = strDisco & strProcesador
        Me.AbroConexionInformes()
        str_nombreBD = Me.obtenerNombreBD
        ' Language defaults to Cadena97 and is replaced by column Cadena155 of the first row only
        ' when that value is not null; with no row the default stays.
        str_IdiomaTrad = My.Resources.Inicio.Cadena97
        Dim dtr As System.Data.DataTableReader = ConexionRA.ConsultaBD_DataTableReader(My.Resources.Inicio.Cadena100)
        If dtr.Read Then
            str_IdiomaTrad = IIf(IsDBNull(dtr(My.Resources.Inicio.Cadena155)), My.Resources.Inicio.Cadena97, dtr(My.Resources.Inicio.Cadena155))
        End If
        Me.lanzarPrincipal()
    End Sub

    ''' <summary>
    ''' The arguments matter only on the first call; afterwards they are ignored and the existing
    ''' form is just activated.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String, ByVal _esBarra As Boolean) As frmNuevoSalon
        Get
            'Para pasar clase a singleton
            If instancia Is Nothing Then
                instancia = New frmNuevoSalon(conexion, disco, proc, idiomaTrad, _esBarra)
            Else
                instancia.Activate()
            End If
            Return instancia
        End Get
    End Property

    ''' <summary>
    ''' Resizes from the current size to the stored dimensions, then records the resulting size as
    ''' the baseline that ResizeEnd scales from.
    ''' </summary>
    Public Sub lanzarPrincipal()
        Me.cargarCombo()
        ColorNet.ColorearFormulario(Me)
        RedimNet.ObtenerDimensiones(tam_x, tam_y)
        RedimNet.CambiarTamaño(Me, Me.Width, Me.Height, tam_x, tam_y, True)
        tam_x = Me.Width
        tam_y = Me.Height
        cargartooltips()
        color_letra_label = ColorNet.Obtenercolorletra

        color_padre = ColorNet.ObtenercolorHijo
        color_resalto = ColorNet.ObtenerColor_Resalto
        color_boton = ColorNet.ObtenercolorFondoBoton
        color_marcoboton = ColorNet.ObtenerColor_MarcoBoton
        color_hijo = ColorNet.ObtenercolorHijo
        color_letra = ColorNet.Obtenercolorletra
        color_cajatexto = ColorNet.ObtenercolorTextBox
        color_foco = ColorNet.ObtenerColor_Foco
    End Sub

    Private Sub cargartooltips()
        ' Cadena97 is also the parameterless constructor's default language, so that default
        ' leaves the form untranslated.
        If Not str_IdiomaTrad = My.Resources.Inicio.Cadena97 Then
            IdiNet = New UtilidadesNet.IdiomasNet
            IdiNet.TraducirFormulario(cnConfiguracion, Me)
        End If
    End Sub

    ''' <summary>
    ''' Only creates the reports connection; nothing here opens it.
    ''' </summary>
    Public Sub AbroConexionInformes()
        Dim strConfiguracion As String = My.Resources.Inicio.Cadena56
        cn_Informes = New Data.OleDb.OleDbConnection(strConfiguracion)
    End Sub

    Private Sub seleccionarBD()
        Dim ofdAbrirBaseDatos As New OpenFileDialog
        ofdAbrirBaseDatos.Title = My.Resources.Inicio.Cadena75
        ofdAbrirBaseDatos.InitialDirectory = My.Resources.Inicio.Cadena76
        ofdAbrirBaseDatos.Filter = My.Resources.Inicio.Cadena77
        ofdAbrirBaseDatos.FilterIndex = 2
        ofdAbrirBaseDatos.RestoreDirectory = True

        If ofdAbrirBaseDatos.ShowDialog() = DialogResult.OK Then
            Try
                Dim cadenaBD As String = ofdAbrirBaseDatos.FileName
                If (cadenaBD.Length > 0) Then
                    Dim strConfiguracion As String = My.Resources.Inicio.Cadena1 & cadenaBD

                    Dim cnNueva As New Data.OleDb.OleDbConnection(strConfiguracion)
                    ' On a failed open the new connection is disposed and the exception rethrown
                    ' to the outer handler, which shows it, leaving cnConfiguracion unchanged;
                    ' cancelling the dialog changes nothing.
                    Try

                        cnNueva.Open()
                        cnConfiguracion = cnNueva
                    Catch ex As Exception
                        cnNueva.Dispose()
                        Throw
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show(My.Resources.Inicio.Cadena78 & ex.Message)
            End Try
        Else

        End If


    End Sub

    Public Function obtenerNombreBD() As String
        Dim nombreBD As String = ""
        ' Takes the file name of the connection's data source, keeps the text before the first
        ' Cadena62 separator and uppercases it; with no separator, Split returns the whole name.
        nombreBD = Split(IO.Path.GetFileName(Me.cnConfiguracion.DataSource), My.Resources.Inicio.Cadena62)(0)
        Obtenernombrebd = UCase(nombreBD)
    End Function

    ''' <summary>
    ''' Obtiene el disco y el procesador de configuración
    ''' </summary>
    ''' <param name="disco">Disco (6 primeros digitos del número de instalación)</param>
    ''' <param name="procesador">Procesador (4 últimos dígitos del número de instalación)</param>
    ''' <remarks></remarks>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Cleared first so callers get empty strings when the query returns no row.
        disco = ""
        procesador = ""

        Dim strConfiguracion As String = My.Resources.Inicio.Cadena56
        Dim cn_Configuracion As New Data.OleDb.OleDbConnection(strConfiguracion)
        ' Opened outside the Try, so an open failure propagates to the caller, while any failure
        ' after it still closes the connection in Finally.
        cn_Configuracion.Open()
        Try
            Dim conProcesos As UtilidadesNet.ConexionNet = New UtilidadesNet.ConexionNet(cn_Configuracion)
            Dim dtr As System.Data.DataTableReader = conProcesos.ConsultaBD_DataTableReader(My.Resources.Inicio.Cadena64)

            If dtr.Read Then
                disco = dtr(My.Resources.Inicio.Cadena68)
                procesador = dtr(My.Resources.Inicio.Cadena69)

            End If
        Finally
            cn_Configuracion.Close()
        End Try
    End Sub


#End Region

#Region "eventos"

    Private Sub frmNuevoSalon_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeBegin
        tam_x = Me.Width
        tam_y = Me.Height
    End Sub

    ''' <summary>
    ''' The form is set back to its old size so CambiarTamaño can scale it itself: dragging from
    ''' 800x600 to 1000x750 restores 800x600, then calls CambiarTamaño(Me, 800, 600, 1000, 750,
    ''' True).
    ''' </summary>
    Private Sub frmNuevoSalon_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        Dim newx As Double = Me.Width
        Dim newy As Double = Me.Height
        Me.Width = tam_x
        Me.Height = tam_y
        RedimNet.CambiarTamaño(Me, tam_x, tam_y, newx, newy, True)
        ' Stores the size after scaling as the baseline for the next resize.
        tam_x = Me.Width
        tam_y = Me.Height
    End Sub

    Private Sub frmNuevoSalon_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

    End Sub

#End Region

    Private Sub frmNuevoSalon_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        ' Stops the tmrIdiomas timer so it does not keep firing while the form closes.
        tmrIdiomas.Enabled = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal sits in Finally so it runs even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub


End Class
