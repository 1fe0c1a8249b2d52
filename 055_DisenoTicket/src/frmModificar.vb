' A modal menu for changing an existing sale, built from a shared connection, a resize helper, a
' position and size, the sale type and the sale number. The date and client buttons open
' frmAvisoModificar with mode 1 or 2 at this form's position and size. The payment button opens
' frmSelFormaPago and closes this form when that dialog reports a change. The products button sets
' ModificarProducto and closes with OK so the caller can read the flag.
Imports System.Data.OleDb
Public Class frmModificar
    ' COLOREAR El Formulario SE VA A UTILIZAR EN TODOS LOS FORMULARIOS ESTA CLASE
    Dim cColor As UtilidadesNet.ColorearNet
    ' CLASE PARA REDIMENSIONAR EL FORMULARIO
    Dim cTamaño As UtilidadesNet.RedimensionarNet
    Dim ValorSeleccionar As Integer = 0
    ' VARIABLES PARA LAS PROPIEDADES
    Dim conexion As OleDbConnection
    Dim Disco As String
    Dim Proc As String
    Dim conn As UtilidadesNet.ConexionNet
    Dim _ModificarProducto As Boolean = False
    Dim TipoVenta As String
    Dim numVenta As Long
    ''' <summary>
    ''' The connection data is stored before cColor is built and before lanzarPrincipal runs,
    ''' because both use these fields.
    ''' </summary>
    Public Sub New(ByVal conexion As System.Data.OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal _tam As UtilidadesNet.RedimensionarNet, ByVal posicion As Point, ByVal tamaño As Size, ByVal _tipoVenta As String, ByVal _numVenta As Long)
        MyBase.New()
        Me.conexion = conexion
        Me.Disco = disco
        Me.Proc = proc
        ' INSTANCIAMOS LA CLASE COLOREARNET PARA PODER COLOREAR CONTROLES.
        cColor = New UtilidadesNet.ColorearNet(conexion, disco, proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + "." + Me.GetType.ToString())
        ' CARGAMOS LA CLASE DE REDIMENSIONAR 
        cTamaño = _tam
        Me.TipoVenta = _tipoVenta
        Me.numVenta = _numVenta
        ' DIBUJAMOS EL FORMULARIO
        lanzarPrincipal(tamaño, posicion)
    End Sub
    ''' <summary>
    ''' InitializeComponent must run before coloring, resizing and the label text, since all of
    ''' these act on the controls it creates.
    ''' </summary>
    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        'Call to the Windows Form Generated Code
        InitializeComponent()
        cColor.ColorearFormulario(Me)
        ' Scales the form from its designer width and height to the caller's size, then places it
        ' at the caller's position.
        cTamaño.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        Me.Top = posicion.Y
        Me.Left = posicion.X
        Me.lblNumVenta.Text = Me.numVenta
    End Sub
    Private Sub frmModificar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The connection helper is created on Load rather than in the constructor.
        conn = New UtilidadesNet.ConexionNet(conexion)
        Me.Panel1.BackColor = cColor.ObtenerColor_Foco
        Me.Panel2.BackColor = cColor.ObtenerColor_Foco

    End Sub
    Private Sub cmdFecha_Click(sender As Object, e As EventArgs) Handles cmdFecha.Click

        Dim _Posicion As New Point(Me.Left, Me.Top)
        Dim _Tamaño As New Size(Me.Width, Me.Height)
        ' The last argument selects the notice mode: 1 here for date, 2 in cmdCliente_Click for
        ' client.
        Dim FAVISO As New frmAvisoModificar(Me.conexion, Me.Disco, Me.Proc, Me.cTamaño, _Posicion, _Tamaño, 1)
        FAVISO.ShowDialog()

    End Sub

    Private Sub cmdCliente_Click(sender As Object, e As EventArgs) Handles cmdCliente.Click

        Dim _Posicion As New Point(Me.Left, Me.Top)
        Dim _Tamaño As New Size(Me.Width, Me.Height)
        Dim FAVISO As New frmAvisoModificar(Me.conexion, Me.Disco, Me.Proc, Me.cTamaño, _Posicion, _Tamaño, 2)
        Dim _resultAviso As DialogResult = FAVISO.ShowDialog()

    End Sub
    Private Sub cmdProductos_Click(sender As Object, e As EventArgs) Handles cmdProductos.Click

        ' Only this path sets DialogResult to OK. The other exits use a plain Close, which on a
        ' form shown with ShowDialog yields Cancel.
        Me.ModificarProducto = True
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub cmdFormaPago_Click(sender As Object, e As EventArgs) Handles cmdFormaPago.Click

        Dim _Posicion As New Point(Me.Left, Me.Top)
        Dim _Tamaño As New Size(Me.Width, Me.Height)
        ' ABRIMOS EL FORMULARIO DE SELECCION DE FORMAS DE PAGO
        Dim FPago As New frmSelFormaPago(Me.conexion, Me.Disco, Me.Proc, Me.cTamaño, _Posicion, _Tamaño, CInt(Me.numVenta), Me.TipoVenta)
        ' CARGAMOS Y ESPERAMOS AL USUARIO QUE PRESIONE EL BOTON DE SELECCION DE FORMA PAGO
        Dim _resultadoformaPago As DialogResult = FPago.ShowDialog()
        ' OBTENEMOS EL RESULTADO
        If FPago.HaModificado Then
            Me.Close()
        End If
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Public Property ModificarProducto As Boolean
        Get
            Return _ModificarProducto
        End Get
        Set(value As Boolean)
            _ModificarProducto = value
        End Set
    End Property


End Class
