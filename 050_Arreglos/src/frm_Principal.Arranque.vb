Partial Public Class frm_Principal

    ''' <summary>La ventana de arreglos como la abre 035: la ya abierta, o una nueva.</summary>
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar,
                                             ByVal idiomaTrad As String) As frm_Principal
        Get
            If ninstance Is Nothing OrElse ninstance.IsDisposed Then Return New frm_Principal(conexion, disco, proc, tamaño, idiomaTrad)
            ninstance.Activate()
            Return ninstance
        End Get
    End Property

    ''' <summary>El nombre de la base de la conexión en mayúsculas, sin ruta ni extensión.</summary>
    Function obtenerNombreBD() As String
        Return UCase(Split(Path.GetFileName(cn.DataSource), ".")(0))
    End Function

    ''' <summary>Colorea la ventana y le da el tamaño guardado de la pantalla de este equipo.</summary>
    Sub lanzarPrincipal()
        _conn = New ConexionBD(cn)
        clColorear.ColorearFormulario(Me)
        Dim ancho As Integer = Me.Width, alto As Integer = Me.Height
        cTamaño.ObtenerDimensiones(ancho, alto)
        cTamaño.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto, True)
    End Sub

    ''' <summary>Los textos de la ventana en el idioma elegido (los diseñados son los de ENG).</summary>
    Sub cargarFicherosConfiguracion()
        If _idiomaTrad <> "ENG" Then idiomas.TraducirFormulario(cn, Me)
    End Sub

End Class
