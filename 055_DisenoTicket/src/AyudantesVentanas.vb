' Lo que las clases de 055 usan: la creación de frmPrincipal (New e Instance, que llama
' 058) y sus botones, ConfPropinas, los ayudantes de frmAvisoImpresora y de Imprimir, y frmSelFormaPago.

Namespace Global.Resources
    ''' <summary>
    ''' Textos ocultos de la parte (ResourceStrings.DecodeString(n)): sus datos no están en el repositorio ni se
    ''' descifran aquí; cada texto es "" para que el código compile.
    ''' </summary>
    Public Class ResourceStrings
        Public Shared Function DecodeString(ByVal n As Integer) As String
            Return ""
        End Function
    End Class
End Namespace

Partial Public Class frmPrincipal

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String)
        MyBase.New()
        _databaseConnection = conexion
        _conexionNet = New UtilidadesNet.ConexionNet(conexion)
        _selectedLanguage = idiomaTrad
        _resizer = New UtilidadesNet.RedimensionarNet(conexion, disco, proc)
        _colorizer = New UtilidadesNet.ColorearNet(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        InitializeComponent()
        _colorizer.ColorearFormulario(Me)
        _isInitialized = True
    End Sub

    ''' <summary>Como frmAvisoImpresora: la primera llamada crea la ventana; las siguientes la traen al frente.</summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal idiomaTrad As String) As frmPrincipal
        Get
            If _instance Is Nothing OrElse _instance.IsDisposed Then
                _instance = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property

    Private Sub cmdGuardarDiseño_Click(sender As Object, e As EventArgs) Handles cmdGuardarDiseño.Click
        SaveTicket()
    End Sub

    Private Sub bt_salir_Click(sender As Object, e As EventArgs) Handles bt_salir.Click
        _instance = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Recoge la propina de sus cuadros: el concepto (_fontName y _sourceDirectory) y el porcentaje
    ''' (_outputDirectory), que SaveTicket graba en PROPINAS y empresa.
    ''' </summary>
    Private Sub ConfPropinas()
        _fontName = txtConcepto.Text
        _sourceDirectory = txtConcepto.Text
        _outputDirectory = txtPorcentajeRecargo.Text
    End Sub
End Class

Partial Public Class frmAvisoImpresora
    ''' <summary>Las rutas de la base que usa la ventana ya están en DIR_BD_USAR; no lee otras.</summary>
    Private Sub cargarVariablesIniciales()
        cv.activarRedimensionar = True
    End Sub

    ''' <summary>El color de letra del formulario en los controles del marco.</summary>
    Private Sub ColorearControles(ByVal nombreBD As String, ByVal contenedor As Control)
        For Each control As Control In contenedor.Controls
            control.ForeColor = c.Obtenercolorletra
        Next
    End Sub

    ''' <summary>Traduce el formulario al idioma elegido, cuando hay traductor.</summary>
    Private Sub Utilidades(ByVal formulario As Form, ByVal conexion As OleDbConnection, ByVal idiomas As UtilidadesNet.IdiomasNet, ByVal idioma As String)
        If idiomas IsNot Nothing Then idiomas.TraducirFormulario(conexion, formulario)
    End Sub
End Class

Partial Public Class Imprimir

    ''' <summary>El texto alineado a la derecha en un ancho dado; recortado por la izquierda si no cabe.</summary>
    Private Function AlignRight(ByVal texto As String, ByVal ancho As Integer) As String
        If texto.Length > ancho Then Return texto.Substring(texto.Length - ancho)
        Return texto.PadLeft(ancho)
    End Function
End Class

''' <summary>
''' La elección de la forma de pago de una venta cerrada (frmModificar, cmdFormaPago):
''' ventana sencilla que se cierra sin cambiar la venta (HaModificado queda False).
''' </summary>
Public Class frmSelFormaPago
    Inherits Form
    Public ReadOnly Property HaModificado As Boolean

    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As UtilidadesNet.RedimensionarNet, ByVal posicion As Point, ByVal dimensiones As Size, ByVal numVenta As Integer, ByVal tipoVenta As String)
        Text = "Forma de pago"
        StartPosition = FormStartPosition.Manual
        Location = posicion
        Size = dimensiones
        Dim salir As New Button With {.Text = "Salir", .Dock = DockStyle.Bottom, .Height = 40, .DialogResult = DialogResult.Cancel}
        Controls.Add(salir)
        CancelButton = salir
    End Sub
End Class
