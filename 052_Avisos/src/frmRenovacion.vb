' Shows a Windows Forms renewal/purchase notice that sizes and colours itself from stored settings
' and adapts its purchase target to the database name. Each constructor needs cn_pr set before
' Colorear and obtenerNombreBD run, because both read from that connection. The parameterless
' constructor first reads the screen resolution from a separate config database, then opens its
' own connection. The other constructor reuses the caller's connection and resizer. On load, the
' form fills a placeholder in Label4, a timer cycles four frame colours, and the buy button opens
' a shop page.
Imports System.Drawing
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Reflection
Imports Utilidades
Public Class frmRenovacion
    Dim cn_pr As OleDbConnection
    Dim tam As Utilidades.Redimensionar
    Dim Colores As Colorear
    Dim idioma As String
    Dim clases As Idiomas
    Dim Resolucion_Ancho_Base As Double
    Dim Resolucion_Alto_Base As Double
    Dim nombreBD As String
    ''' <summary>
    ''' Counts timer ticks; the colour animation stops once it reaches 10.
    ''' </summary>
    Dim yoho As Integer = 0
    ''' <summary>
    ''' Index 1 holds the padre colour, 0 hijo, 2 nieto and 3 bisnieto, matching the frames painted
    ''' in tmrResalto_Tick.
    ''' </summary>
    Private ArrayColores(3) As Color

    ''' <summary>
    ''' Nos permite crear un fomulario sin necesidad de mandar parámetros
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()


        InitializeComponent()

        Dim ancho As String = ""
        Dim alto As String = ""
        ' Both values stay empty strings if the config table has no rows.
        ObtenerAnchoAltodeResolucionPantalla(ancho, alto)

        ConectarcnPr()

        tam = New Utilidades.Redimensionar(cn_pr, ancho, alto)
        tam.ObtenerDimensiones(Resolucion_Ancho_Base, Resolucion_Alto_Base)
        tam.CambiarTamaño(Me, Me.Width, Me.Height, Resolucion_Ancho_Base, Resolucion_Alto_Base, False)

        Colores = New Colorear(cn_pr, ancho, alto, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        Colores.ColorearFormulario(Me)

        ' Colores must already exist, since the slots are filled from its four colour getters.
        Call ActualizarArrayColores()

        nombreBD = obtenerNombreBD()
        ' With this fixed language, CargarIdiomas skips translation and the form keeps its
        ' designed text.
        idioma = "Valencià"
        CargarIdiomas(idioma)

    End Sub

    Sub New(ByVal conexion As OleDbConnection, disco As String, proc As String, _tam As Utilidades.Redimensionar, _idioma As String)
        InitializeComponent()

        cn_pr = conexion
        ' Here disco and proc fill the argument positions where the other constructor passes
        ' screen width and height.
        Colores = New Colorear(cn_pr, disco, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        Colores.ColorearFormulario(Me)

        Call ActualizarArrayColores()

        ' The caller's resizer is used directly, so the tam field stays Nothing on this path.
        _tam.ObtenerDimensiones(Resolucion_Ancho_Base, Resolucion_Alto_Base)
        _tam.CambiarTamaño(Me, Me.Width, Me.Height, Resolucion_Ancho_Base, Resolucion_Alto_Base, False)

        nombreBD = obtenerNombreBD()


        CargarIdiomas(_idioma)

    End Sub
    Private Sub ActualizarArrayColores()

        ArrayColores(1) = Colores.ObtenerColorPadre
        ArrayColores(0) = Colores.ObtenercolorHijo
        ArrayColores(2) = Colores.ObtenercolorNieto
        ArrayColores(3) = Colores.ObtenercolorBisNieto

    End Sub

    'Funcion que nos devuelve el nombre de la base de datos
    Function obtenerNombreBD() As String

        Dim nombreBase As String = ""

        ' For example, a DataSource of C:\datos\Empresa.accdb gives "Empresa.accdb".
        nombreBase = Split(System.IO.Path.GetFileName(cn_pr.DataSource), "\")(0)

        ' Any string with "data source=" also contains "source=", so every connection string with
        ' a data source switches to cn_pr.Database.
        If LCase(cn_pr.ConnectionString).Contains("source=") Or LCase(cn_pr.ConnectionString).Contains("data source=") Then

            nombreBase = cn_pr.Database

        End If

        ' Uppercasing lets the "DEMO" and "LERIA" checks below match regardless of case.
        Return UCase(nombreBase)

    End Function
    Private Sub ObtenerAnchoAltodeResolucionPantalla(ByRef resolucion_Ancho_Actual As String, ByRef resolucion_Alto_Actual As String)

        resolucion_Ancho_Actual = ""
        resolucion_Alto_Actual = ""
        Dim conexion As New Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=bbdd\Config.accdb;Persist Security Info=False;")
        conexion.Open()
        Dim ConsultasBD As New ConexionBD(conexion)
        Dim tablaresultados As Data.DataTableReader = ConsultasBD.ConsultaBD_DataTableReader("select * from config")
        If tablaresultados.Read Then
            resolucion_Ancho_Actual = CStr(tablaresultados("Resolucion_Ancho_Actual"))
            resolucion_Alto_Actual = CStr(tablaresultados("Resolucion_Alto_Actual"))
        End If
        conexion.Close()

    End Sub

    'Condigo de conexion
    Private Sub ConectarcnPr()
        Dim _cagena As String = "Provider=Microsoft.ACE.OLEDB.12.0; Data Source=Vallado.accdb"
        cn_pr = New OleDbConnection(_cagena)
        Try : cn_pr.Open() : Catch ex As Exception : End Try
    End Sub

    'Funcion que se encarga de cargar los traducciones de los formularios
    Private Sub CargarIdiomas(ByVal idioma As String)
        Dim idi As New ConexionBD(cn_pr)
        ' Only a language other than "Valencià" triggers translation through Idiomas.
        If idioma <> "Valencià" Then
            clases = New Idiomas()
            clases.TraducirFormulario(cn_pr, Me)
        End If

    End Sub

    Private Sub cmdComprar_Click(sender As Object, e As EventArgs) Handles cmdComprar.Click

        Dim link As String

        ' "DEMO" is tested first, so a name containing both keywords takes the demo branch.
        If nombreBD.Contains("DEMO") Then
            link = "https://www.tienda.example/index.php/en/payment-2"
        ElseIf nombreBD.Contains("LERIA") Then
            link = "https://www.tienda.example/index.php/lerida"

        Else
            link = "https://www.tienda.example/"

        End If

        ' Opens the address with the system's default handler before the form closes.
        Dim Scanner As Process = Process.Start(link)

        Me.Close()

    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click

        Me.Close()
    End Sub

    Private Sub tmrResalto_Tick(sender As Object, e As EventArgs) Handles tmrResalto.Tick

        If yoho < 10 Then

            Dim aux As Color

            ' Colours shift as padre←hijo, hijo←bisnieto, bisnieto←nieto, nieto←old padre, a
            ' four-step cycle. Ten ticks equal two steps: starting from a,b,c,d (padre, hijo,
            ' nieto, bisnieto), padre ends on d and hijo on c.
            aux = ArrayColores(1)
            ArrayColores(1) = ArrayColores(0)
            ArrayColores(0) = ArrayColores(3)
            ArrayColores(3) = ArrayColores(2)
            ArrayColores(2) = aux

            frPadre.BackColor = ArrayColores(1)
            frhijo.BackColor = ArrayColores(0)
            frNieto.BackColor = ArrayColores(2)
            frbisnieto.BackColor = ArrayColores(3)

            yoho += 1

        Else
            ' The counter is not reset, so a re-enabled timer would stop again on its next tick.
            tmrResalto.Enabled = False

        End If

    End Sub
    Private Sub frmRenovacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim link As String

        If nombreBD.Contains("DEMO") Then
            link = "https://www.tienda.example/index.php/en/payment-2"
        ElseIf nombreBD.Contains("LERIA") Then
            link = "https://www.tienda.example/lerida/tienda-2-3/compras"
            ' The price label is changed only in this branch.
            Label20.Text = "100 €"
        Else
            ' In the default case the placeholder gets this plain text rather than a web address.
            link = "Disco: VALLADOLID"

        End If

        Label4.Text = Label4.Text.Replace("{{link}}", link)


    End Sub
End Class
