' Shows a single-instance notice window whose appearance is driven by a database connection. The
' shared Instance property is the entry point. The constructor stores the connection, server disk
' and folder, and derives the upper-case database name. It then builds the controls, colours,
' resizes and translates them. Load later colours a frame using that name, so the constructor must
' finish first. The exit button returns Cancel and forgets the shared instance, so the next
' request builds a fresh window.
Imports System.Data.OleDb
Imports System.IO
Imports Resources

Public Class frmAvisoImpresora
    Dim baseDatos As OleDbConnection
    Dim miConsulta As UtilidadesNet.RedimensionarNet
    Dim c As UtilidadesNet.ColorearNet
    Dim cv As New UtilidadesNet.VariablesInicialesNet
    Dim discoServidor As String
    Dim nombreBDServidor As String
    Dim ancho_orig As Double
    Dim alto_orig As Double
    ''' <summary>
    ''' Filled by plain concatenation of the disk and folder strings, with no separator added
    ''' between them.
    ''' </summary>
    Dim DIR_BD_USAR As String
    Dim NOMBRE_BD_USAR As String
    Dim ColorBordeBotonSalir As Color
    Dim ColorFuente As Color
    Dim c_idiomasNet As UtilidadesNet.IdiomasNet
    Dim idiomaTraduccion As String
    Dim c_ConexionNet As UtilidadesNet.ConexionNet

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As UtilidadesNet.RedimensionarNet, idiomaTrad As String)

        MyBase.New()

        baseDatos = conexion
        c_ConexionNet = New UtilidadesNet.ConexionNet(baseDatos)
        discoServidor = disco
        nombreBDServidor = proc

        c = New UtilidadesNet.ColorearNet(conexion, discoServidor, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.Name)
        miConsulta = tamaño
        idiomaTraduccion = idiomaTrad

        'cargar paths de archivo donde se toman datos
        DIR_BD_USAR = discoServidor & proc
        Call cargarVariablesIniciales()
        ' Must be set before Load runs, because Load passes this name to ColorearControles.
        NOMBRE_BD_USAR = obtenerNombreBD()
        lanzarPrincipal()

    End Sub

    Private Shared _instance As frmAvisoImpresora
    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As UtilidadesNet.RedimensionarNet, idiomaTrad As String) As frmAvisoImpresora
        Get
            ' Only the first call, or the first after the window is disposed, builds the form; later
            ' calls ignore every argument and just bring the existing window to the front.
            If _instance Is Nothing OrElse _instance.IsDisposed Then
                _instance = New frmAvisoImpresora(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                _instance.Activate()
            End If

            Return _instance
        End Get
    End Property

    Sub lanzarPrincipal()

        'Este método es necesario para la llamada al Diseñador de Windows Forms.
        InitializeComponent()

        'Asigna los colores a los objetos del formulario
        c = New UtilidadesNet.ColorearNet(baseDatos, discoServidor, nombreBDServidor, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        c.ColorearFormulario(Me)

        'Recoger las dimensiones originales del formulario
        miConsulta.ObtenerDimensiones(ancho_orig, alto_orig)
        ' The form is scaled from the reference dimensions, and the scaled size then becomes the
        ' new baseline kept in ancho_orig and alto_orig.
        miConsulta.CambiarTamaño(Me, Me.Width, Me.Height, ancho_orig, alto_orig, True)
        ancho_orig = Me.Width
        alto_orig = Me.Height

        Utilidades(Me, baseDatos, c_idiomasNet, idiomaTraduccion)

        ColorFuente = c.Obtenercolorletra
        ColorBordeBotonSalir = cmd_Salir.FlatAppearance.BorderColor

    End Sub


    Function obtenerNombreBD() As String
        Dim nombreBD As String = ""

        nombreBD = Path.GetFileName(baseDatos.DataSource)

        ' The first ".mdb" and everything after it are dropped. A data source of
        ' C:\datos\ventas.mdb gives ventas.mdb, then ventas, returned as VENTAS. A file name
        ' without ".mdb" is kept whole and only upper-cased.
        Dim miexplode() As String = Split(nombreBD, ".mdb")
        nombreBD = miexplode(0)
        obtenerNombreBD = UCase(nombreBD)

    End Function

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        ' A caller that opened the window with ShowDialog receives Cancel. Clearing the shared
        ' field lets the next Instance call build a new window even before this one is disposed.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        frmAvisoImpresora._instance = Nothing
        Me.Close()
    End Sub

    Private Sub frmIdentificacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ColorearControles(NOMBRE_BD_USAR, Me.Frame4)

        fr_SeparacionH1.BackColor = c.ObtenerColor_Barras

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

    End Sub
End Class
