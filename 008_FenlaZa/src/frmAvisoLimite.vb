''' <summary>
''' Shows a warning form about a limit that is reused as a single shared instance. The constructor
''' stores the connection and settings in shared fields, colours and scales the form, and takes the
''' program type from the database name. It translates the form unless the language is Castellano. A
''' timer rotates four colours across four frames for a fixed number of ticks and then stops.
''' Button2 closes the form.
''' </summary>
Public Class frmAvisoLimite
    Dim cg As ColorearNet
    Dim tmrX As Double
    Dim tmrY As Double
    Dim p_Idioma As String
    Dim idiomaNet As IdiomasNet
    Dim t_programa As String
    ''' <summary>
    ''' Holds the one instance that Instance creates and then keeps handing back.
    ''' </summary>
    Private Shared c_Instancia As frmAvisoLimite
    Sub New(conexion As Npgsql.NpgsqlConnection, disco As String, proc As String, _tam As RedimensionarNet, _idioma As String)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        disco_num = disco
        procesador = proc
        p_Idioma = _idioma
        tam = _tam
        con = conexion
        ' The identifier passed is the assembly name, a dot and the form's full type name.
        Me.cg = New ColorearNet(con, disco, proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        cg.ColorearFormulario(Me)
        ' This reads its colours from cg, so it must run after cg is created.
        asignaColores()

        _tam.ObtenerDimensiones(Me.tmrX, Me.tmrY)
        ' The current width and height are rescaled with the factors filled in just above.
        _tam.CambiarTamaño(Me, Me.Width, Me.Height, Me.tmrX, Me.tmrY, True)
        Dim t_programa As String = obtenerNombreBD()
        tipo_programa = t_programa
        traduceForm(_idioma)
    End Sub
    ''' <summary>
    ''' Only the first access uses the arguments to build the form. Later calls ignore them and just
    ''' bring the existing form to the front.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As Npgsql.NpgsqlConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As RedimensionarNet, ByVal idiomaTrad As String) As frmAvisoLimite
        Get
            If c_Instancia Is Nothing Then
                c_Instancia = New frmAvisoLimite(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                c_Instancia.Activate()
            End If
            Return c_Instancia
        End Get
    End Property

    Private Sub asignaColores()
        temColor(0) = Me.cg.ObtenerColorPadre
        temColor(1) = Me.cg.ObtenercolorHijo
        temColor(2) = Me.cg.ObtenercolorNieto
        temColor(3) = Me.cg.ObtenercolorBisNieto
    End Sub

    Public Function obtenerNombreBD() As String
        Dim t_programa = ""
        ' Keeps the file name of DataSource up to the first "?", so "C:\d\emp.fdb?x" gives
        ' "emp.fdb".
        t_programa = Split(System.IO.Path.GetFileName(con.DataSource), "?")(0)
        If LCase$(con.ConnectionString).Contains("idart") Or LCase$(con.ConnectionString).Contains("server=") Then
            t_programa = con.Database
        End If

        ' Uppercasing lets the uppercase Contains checks on tipo_programa match.
        Return UCase(t_programa)
    End Function
    Private Sub traduceForm(ByVal p_Idioma As String)
        Dim cl As New ConexionNet(con)
        ' The comparison is case-sensitive, so only exactly "CASTELLANO" skips translation.
        If p_Idioma <> "CASTELLANO" Then
            idiomaNet = New IdiomasNet
            idiomaNet.TraducirFormulario(con, Me)
        End If
    End Sub
    Private Sub btnAcceder_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim t_programa As String = "https://ayuda.example/hc/es/articles/217185437-L%C3%ADmites-de-creaci%C3%B3n-de-documentos"

        If tipo_programa.Contains("ONLINE") Then
            t_programa = "https://ayuda.example/hc/es/articles/205979269-L%C3%ADmites-de-creaci%C3%B3n-de-documentos-Online-"
        ElseIf tipo_programa.Contains("FACTURACIÓN") Then
            t_programa = "https://ayuda.example/hc/es/articles/204020493"
        End If
        Dim fdf As Process = System.Diagnostics.Process.Start(t_programa)
        Me.Close()
    End Sub
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Counts the rotations done. It is never reset, so the effect runs once per form instance.
    ''' </summary>
    Dim c As Integer = 0
    Dim temColor(4) As Color
    Private Sub tmrResalto_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrResalto.Tick
        ' Each tick shifts every colour one frame up, so frPadre next shows the original child
        ' colour. Sixteen ticks make four full cycles, which ends on the starting layout.
        If c < 16 Then
            Dim temp As Color = temColor(0)
            temColor(0) = temColor(1)
            temColor(1) = temColor(2)
            temColor(2) = temColor(3)
            temColor(3) = temp
            Me.frPadre.BackColor = temColor(0)
            Me.frhijo.BackColor = temColor(1)
            Me.frNieto.BackColor = temColor(2)
            Me.frbisnieto.BackColor = temColor(3)
            c = c + 1
        Else
            tmrResalto.Enabled = False
        End If
    End Sub

    Private Sub frmAvisoLimite_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
