''' <summary>
''' El contexto de la parte (conexión, disco, carpeta, tamaño, idioma, cliente y usuario) que frm_PrincipalTPV
''' rellena y que leen sus ventanas. Las clases anidadas con nombres cifrados son los accesores de textos ocultos
''' que leen InformesDataSet y frmAnalisisECorporal: sus datos no están en el repositorio y devuelven "" (o -1).
''' </summary>
Public Module A
    Public Conexion As OleDbConnection
    Public Disco As String = ""
    Public Carpeta As String = ""
    Public Tamaño As Utilidades.Redimensionar
    Public Idioma As String = ""
    Public codcliente As Long = -1
    Public Path As String = ""
    Public Usuario As String = ""
    Public UsuarioLog As String = ""
    Public empresa As String = ""

    ''' <summary>El usuario con que se ha entrado en el equipo.</summary>
    Public Function DevuelveUsuarioActual() As String
        Return Environment.UserName
    End Function

    Public Sub JuntarDiscoCarpeta(disco As String, carpeta As String)
        Path = disco & carpeta
    End Sub

    ''' <summary>Abre la base de datos de la carpeta del programa (sin argumentos del llamador).</summary>
    Public Sub Conectar()
        Conexion = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Path)
        Conexion.Open()
    End Sub

    ''' <summary>Las unidades de red de Windows no existen aquí: no hay nada que asignar.</summary>
    Public Sub CargarMapeoDiscos()
    End Sub

    Public Sub CambiarIdioma(formulario As Form)
        Call New Utilidades.Idiomas().TraducirFormulario(Conexion, formulario)
    End Sub

    ''' <summary>La empresa de la configuración (Config.Empresa).</summary>
    Public Sub cargarEmpresa(cnn As Utilidades.ConexionBD)
        Dim r = cnn.ConsultaBD_DataTableReader("SELECT Empresa FROM Config")
        If r.Read AndAlso Not IsDBNull(r(0)) Then empresa = r(0)
        r.Close()
    End Sub

    ''' <summary>Textos ocultos: no están en el repositorio.</summary>
    Public Class c8bc10cb5d25b7161c1a6f181b2f5607a
        Public Shared Function c2116125bdef47f9f4bdc5304693b00c1(n As Integer) As String
            Return ""
        End Function
    End Class

    ''' <summary>Valor con nombre oculto: no está en el repositorio.</summary>
    Public Class c50a7d0e2b9c8656cb1a1c2fd59133bac
        Public Shared ReadOnly Property cd4a6b2e7b300bf4b4e978b931db89bab As Long
            Get
                Return -1
            End Get
        End Property
    End Class
End Module
