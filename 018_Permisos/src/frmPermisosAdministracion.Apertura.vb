' Lo que el constructor de frmPermisosAdministracion llama (AbroConexionInformes,
' obtenerNombreBD, lanzarPrincipal), Instance, con la que lo abre el menú de ajustes (058), y Salir.
Partial Public Class frmPermisosAdministracion

    Public Shared ReadOnly Property Instance(conexion As System.Data.OleDb.OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPermisosAdministracion
        Get
            If instanciaFormulario Is Nothing Then
                instanciaFormulario = New frmPermisosAdministracion(conexion, disco, proc, idiomaTrad)
            Else
                instanciaFormulario.Activate()
            End If
            Return instanciaFormulario
        End Get
    End Property

    ''' <summary>La conexión con la base de informes, junto al programa; se crea, no se abre.</summary>
    Private Sub AbroConexionInformes()
        conexionInformesNet = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\informes32.mdb")
    End Sub

    ''' <summary>El nombre del fichero de la base, sin extensión y en mayúsculas.</summary>
    Private Function obtenerNombreBD() As String
        Return UCase(Split(IO.Path.GetFileName(baseDeDatosConexionNet.DataSource), ".")(0))
    End Function

    ''' <summary>Crea la ventana, la colorea, le da el tamaño guardado y la traduce.</summary>
    Private Sub lanzarPrincipal()
        InitializeComponent()
        colorear.ColorearFormulario(Me)
        redimensionarNet.ObtenerDimensiones(anchoOriginal, altoOriginal)
        redimensionarNet.CambiarTamaño(Me, Me.Width, Me.Height, anchoOriginal, altoOriginal, True)
        anchoOriginal = Me.Width
        altoOriginal = Me.Height
        If idiomaTraduccion <> "Español" Then
            idiomas = New UtilidadesNet.IdiomasNet
            idiomas.TraducirFormulario(baseDeDatosConexionNet, Me)
        End If
        colorFuenteControles = colorear.Obtenercolorletra
        colorFondoControles = colorear.ObtenercolorFondoBoton
    End Sub

    Private Sub TrackBarMinutos_ValueChanged(sender As Object, e As EventArgs) Handles TrackBarMinutos.ValueChanged
        lblMinutos.Text = TrackBarMinutos.Value
    End Sub

    Private Sub bt_saliropciones_Click(sender As Object, e As EventArgs) Handles bt_saliropciones.Click
        instanciaFormulario = Nothing
        Me.Close()
    End Sub
End Class
