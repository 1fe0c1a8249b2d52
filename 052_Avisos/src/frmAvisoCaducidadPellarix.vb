' Shows an expiry notice that puts the expiry date in place of the |FECHA-CADUCIDAD| marker in its
' label text. The date either comes from Utilidades1 over a connection opened here, or is passed
' in by the caller together with a connection, a size and a position. On Load the form records its
' full height and top, collapses to zero height and shifts down by that height. The tmrAbrir ticks
' then grow it back upward, and tmrCerrar runs the reverse animation, started by the exit button
' or by tmrEspera.
Imports System.IO
Imports System.Data.OleDb
Imports Redimensionar

Public Class frmAvisoCaducidadPellarix

    Private nomPC As String = "nomPC"
    Private idDisco As String
    Private idProc As String
    Dim conexionAbierta As OleDbConnection
    Private Top_obj As Integer

    Public Sub New()

        Me.InitializeComponent()

        idDisco = "Disco"

        idProc = "Proc"

        'Creo la conexion con la BD de acceso:
        Dim conex As conexionBD.ConexionBD = conexionBD.ConexionBD.AbrirConexion
        Me.conexionAbierta = conex.conexion

        Me.Top = 20
        Me.Left = 20

        ' Utilidades1 supplies the expiry date, and it is built on the same connection and
        ' identifiers as the form.
        Dim ut As New Utilidades.Utilidades1(conex, idDisco, idProc, nomPC, Application.StartupPath)
        Dim fechaCad As Date = ut.ObtenerFechaCaducidad
        lblInfoCad.Text = lblInfoCad.Text.Replace("|FECHA-CADUCIDAD|", fechaCad.ToShortDateString)

    End Sub

    Public Sub New(conexion As OleDbConnection,
                   disco As String,
                   proc As String,
                   posicion As Point,
                   tamaño As Size,
                   fechaCad As Date)

        Me.InitializeComponent()

        Me.conexionAbierta = conexion

        Me.idDisco = disco
        Me.idProc = proc

        'REDIMENSIONAR: REDIMENSIONAMNOS Y COLOREAMOS EL FORMULARIO------------
        Dim re As New Redimensionar.Redimensionar
        ' Scales the form from its designer size to the size the caller asked for, before
        ' colouring and placing it.
        re.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height)
        Dim coloreo As New Utilidades.Colorear(Me.conexionAbierta, disco, proc, Me.Name)
        coloreo.ColorearFormulario(Me)

        Me.Location = posicion

        lblTipoPrograma.Text = nomPC
        lblInfoCad.Text = lblInfoCad.Text.Replace("|FECHA-CADUCIDAD|", fechaCad.ToShortDateString)
        Panel1.Location = Me.frAvisoRenovacion.Location

        Me.frAvisoRenovacion.Visible = False
        Me.Panel1.Visible = False

    End Sub

    Function obtenerNombreBD() As String
        Dim nomBD As String = ""
        ' Takes the piece after the first underscore of the database file name: a source ending in
        ' datos_empresa.mdb gives empresa.mdb, which is uppercased to EMPRESA.MDB. A name without
        ' an underscore has no element 1, so the indexing throws.
        nomBD = Split(Path.GetFileName(Me.conexionAbierta.DataSource), "_", -1, CompareMethod.Text)(1)
        Return UCase(nomBD)
    End Function

#Region "Temporizador que lleva al otro form"
    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint
    End Sub

#End Region

    Private Sub frmAvisoCaducidadPellarix_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This overwrites the label text set in the second constructor.
        Me.lblTipoPrograma.Text = ObtenerTipoPrograma()
        Top_obj = Me.Top
        height_cab = Me.Height
        Me.Height = 0
        ' Moving Top down by the full height keeps the bottom edge where it was, so the opening
        ' animation grows the form upward.
        Me.Top = Me.Top + height_cab
        Me.Panel2.BackColor = cmdComprar.BackColor
    End Sub

    Friend Function ObtenerTipoPrograma() As String
        Dim nombre As String = nomPC
        ' With nomPC fixed at "nomPC" no case matches, so the name is returned unchanged.
        Select Case nombre
            Case "Gratis"
                nombre = "Gratis"
            Case "Total"
                nombre = "Gratis"
            Case "Temporal"
                nombre = "Basica"
        End Select
        Return nombre
    End Function

#Region "Comprar"
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.tmrCerrar.Enabled = True
    End Sub

    Private Sub cmdComprar_Click(sender As Object, e As EventArgs) Handles cmdComprar.Click
        Dim u As String = "https://www.tienda-software.example/compraprod.asp"
        Process.Start(u)
    End Sub

#End Region

#Region "Animación"
    Private Sub tmrEspera_Tick(sender As Object, e As EventArgs) Handles tmrEspera.Tick
        ' Waiting out tmrEspera has the same effect as pressing exit, which starts the closing
        ' animation.
        Me.cmdSalir_Click(sender, Nothing)
    End Sub

    Private height_cab As Integer

    Private Sub tmrAbrir_Tick(sender As Object, e As EventArgs) Handles tmrAbrir.Tick
        Me.Height += 10
        Me.Top -= 10
        ' With height_cab 95 the height runs 10, 20 and so on up to 100, while Top ends 5 above
        ' Top_obj. The snap then restores exactly 95 and Top_obj.
        If (Me.Height < height_cab) = False Then
            tmrAbrir.Enabled = False
            Me.Height = height_cab
            Me.Top = Top_obj
        End If
    End Sub

    ''' <summary>
    ''' Closes once the height asked for is no longer above zero (Mono keeps a borderless window at
    ''' least 2 pixels high, so Me.Height itself never gets there).
    ''' </summary>
    Private Sub tmrCerrar_Tick(sender As Object, e As EventArgs) Handles tmrCerrar.Tick
        Dim alto As Integer = Me.Height - 10
        Me.Height = alto
        Me.Top += 10
        If (alto > 0) = False Then
            Me.tmrCerrar.Enabled = False
            Me.Close()
        End If
    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint, frAvisoRenovacion.Paint
    End Sub

    Private Sub etiquetas_Paint(sender As Object, e As PaintEventArgs) Handles Label1.Paint, Label2.Paint,
                                                                               Label3.Paint, lblInfoCad.Paint,
                                                                               lblRenovacion.Paint, Label4.Paint
        ' sender is late bound, so these assignments resolve at run time on whichever label raised
        ' Paint, and they repeat on every repaint.
        sender.BackColor = Color.Transparent
        sender.forecolor = Color.Black
    End Sub

#End Region

End Class
