' Shows the company record from tbempresas, refreshes its SMS credit counts, opens listings over
' database views, and builds a yearly send chart on a worker thread while a wait form is shown.
' The form is reached through the shared Instance property, which keeps at most one live copy. The
' constructor does all setup through lanzarPrincipal. It writes the shared Colorizer, Language,
' PrimaryColor and SecondaryColor values.
Imports Utilidades
Imports System.Data.OleDb
Imports System.Threading
Imports AppGlobals

Public Class frmInformes

    Dim FReal, FEstandar As Double
    ''' <summary>
    ''' Built from the global Connection when the form is created, and used for both the load query
    ''' and the credits update.
    ''' </summary>
    Dim conexion As New ConexionBD(Connection)

    ''' <summary>
    ''' All setup is in lanzarPrincipal, so InitializeComponent runs before any control is touched.
    ''' </summary>
    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size)
        lanzarPrincipal(posicion, tamaño)
    End Sub

    Private Sub frmInformes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarDatosEmpresa()
    End Sub

    Private Shared instancia As frmInformes

    ''' <summary>
    ''' A new form is built only when none exists or the old one was disposed; otherwise the
    ''' existing form is activated and the position and size arguments are ignored.
    ''' </summary>
    Public Shared ReadOnly Property Instance(posicion As Point, tamaño As Size) As frmInformes
        Get
            If instancia Is Nothing OrElse instancia.IsDisposed Then
                instancia = New frmInformes(posicion, tamaño)
            Else
                instancia.Activate()
            End If
            Return instancia
        End Get
    End Property

    Public Sub lanzarPrincipal(ByVal posicion As Point, ByVal tamaño As Size)
        InitializeComponent()

        ' The Colorizer is given an identifier made from the assembly name, NombreFichero and this
        ' form's type name.
        Colorizer = New Utilidades.Colorear(Connection, MailHost, MailUser, String.Concat(Reflection.Assembly.GetExecutingAssembly.GetName.Name, NombreFichero, Me.GetType.ToString))
        Colorizer.ColorearFormulario(Me)

        ' Scales the form from its designer size to the requested size before it is placed at
        ' posicion.
        Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, RedimensionarTodoAplicacion)

        Me.Top = posicion.Y
        Me.Left = posicion.X

        Traducir()

        SecondaryColor = Colorizer.Obtenercolorletra
        ' Read after colouring, so it holds the border colour the Colorizer applied to the exit
        ' button.
        PrimaryColor = cmd_Salir.FlatAppearance.BorderColor
    End Sub

    Private Sub Traducir()
        ' Translation runs only when MailSender differs from cIdiomaDefecto.
        If MailSender <> cIdiomaDefecto Then
            Language = New Utilidades.Idiomas()
            Language.TraducirFormulario(Connection, Me)
        End If
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Clearing the shared reference makes the next Instance call build a fresh form.
        instancia = Nothing
        Me.Close()
    End Sub

    Private Sub CargarDatosEmpresa()
        'Cargar datos de la empresa
        Dim rs As DataTableReader = conexion.ConsultaBD_DataTableReader("select * from tbempresas ")

        ' Only the first row is used; if there are no rows the text boxes keep their current
        ' contents. A DBNull value becomes an empty string.
        If rs.Read Then
            txtEmpresa.Text = IIf(IsDBNull(rs.Item("cif")), "", rs.Item("cif"))
            txtRemitente.Text = IIf(IsDBNull(rs.Item("remitente")), "", rs.Item("remitente"))
            txtEmail.Text = IIf(IsDBNull(rs.Item("email")), "", rs.Item("email"))
            txtTelefono.Text = IIf(IsDBNull(rs.Item("tfno")), "", rs.Item("tfno"))
            txtDisponibles.Text = IIf(IsDBNull(rs.Item("creditosTotal")), "", rs.Item("creditosTotal"))
        End If
    End Sub

    Private Sub cmdActualizarCreditos_Click(sender As Object, e As EventArgs) Handles cmdActualizarCreditos.Click
        Dim extra, total As Long
        extra = 0
        total = 0

        ' Without a connection nothing is parsed or written, and only the warning is shown.
        If IsInternetAvailable() Then
            If TryParseRange(extra, total) Then
                Dim sqlEmp As String = "nmsgEx=" & extra & ","
                sqlEmp &= "creditosTotal=" & total & ","
                conexion.Update_BD_Local("tbempresas", sqlEmp, "", True, "", True, "", "", "", 0)
                txtDisponibles.Text = total
            Else
                ' On failure Panel3 is shown and frErrorRegistro is moved onto it.
                Me.Panel3.Visible = True
                frErrorRegistro.Location = Panel3.Location
                frErrorRegistro.Visible = True
            End If
        Else
            Dim rpt = MsgBox(sinConsumoSMS, vbOKOnly, tituloGeneralAviso)
        End If

    End Sub

    ''' <summary>
    ''' Each listing button opens a non-modal frmListados titled with the button text and bound to a
    ''' view name.
    ''' </summary>
    Private Sub cmdHistEnvios_Click(sender As Object, e As EventArgs) Handles cmdHistEnvios.Click
        Dim nuevo As New frmListados(cmdHistEnvios.Text, "vHistEnvios")
        nuevo.Show()
    End Sub

    Private Sub cmdFallidos_Click(sender As Object, e As EventArgs) Handles cmdFallidos.Click
        Dim nuevo As New frmListados(cmdFallidos.Text, "vSMSFallido")
        nuevo.Show()
    End Sub

    Private Sub cmdEnviosXCliente_Click(sender As Object, e As EventArgs) Handles cmdEnviosXCliente.Click
        Dim nuevo As New frmListados(cmdEnviosXCliente.Text, "vNumSmsXCliente")
        nuevo.Show()
    End Sub

    Private Sub cmdGrafica_Click(sender As Object, e As EventArgs) Handles cmdGrafica.Click
        Dim frmAño As New frmSelAño(Me.Location, Me.Size)

        ' If the year dialog is not confirmed, nothing else happens.
        If frmAño.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Kept open for the whole chart build and closed only after the report form is shown.
            SecondaryConnection.Open()

            Dim clsLibros As New GraficoEnvios(cmdGrafica.Text, frmAño.anyo)
            Dim objThread As System.Threading.Thread = New System.Threading.Thread(AddressOf clsLibros.CrearGrafico)
            objThread.Start()

            'Esperando
            Dim Posicion As Point
            ' Puts the wait form over the exit button on screen: a form at Left 100 with the
            ' button at Left 20 gives X = 120.
            Posicion.X = Me.Left + cmd_Salir.Left
            Posicion.Y = Me.Top + cmd_Salir.Top
            Dim tamañoBoton As Size = cmd_Salir.Size

            Dim frmE As frmEspera = New frmEspera(Connection, Posicion, tamañoBoton, Colorizer, Resizer, MailSender, RedimensionarTodoAplicacion)
            frmE.Show()

            Dim vivo As Boolean = True

            'Estudiar si esta vivo el hilo
            Do
                ' Polls the thread while DoEvents keeps the UI responsive, and closes the wait
                ' form once the thread has finished.
                vivo = objThread.IsAlive
                Application.DoEvents()

                If vivo = False Then
                    frmE.CerrarEspera()
                End If
            Loop While vivo

            frmE = New frmEspera(Connection, Posicion, tamañoBoton, Colorizer, Resizer, MailSender)
            Dim resultado As DialogResult = frmE.ShowDialog()

            Dim nuevoLibroReport As New frmGrafico
            ' The viewer loads the report definition from the embedded resource with this name.
            nuevoLibroReport.ReportViewer1.LocalReport.ReportEmbeddedResource = "SMS.rptEnviosMensuales.rdlc"
            nuevoLibroReport.Show()

            SecondaryConnection.Close()
        End If
    End Sub
End Class
