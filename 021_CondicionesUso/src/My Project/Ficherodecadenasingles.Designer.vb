' Clase de recursos con tipo de My Project/Ficherodecadenasingles.resx: las cadenas que frmPrincipalPellarix lee por su nombre.
Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Ficherodecadenasingles
        Private _gestor As Global.System.Resources.ResourceManager
        Friend Property Culture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If _gestor Is Nothing Then _gestor = New Global.System.Resources.ResourceManager("CondicionesUso.Ficherodecadenasingles", GetType(Ficherodecadenasingles).Assembly)
                Return _gestor
            End Get
        End Property

        Friend ReadOnly Property PorDefecto() As String
            Get
                Return ResourceManager.GetString("PorDefecto", Culture)
            End Get
        End Property

        Friend ReadOnly Property Texto_filtro() As String
            Get
                Return ResourceManager.GetString("Texto_filtro", Culture)
            End Get
        End Property

        Friend ReadOnly Property ProviderAccess() As String
            Get
                Return ResourceManager.GetString("ProviderAccess", Culture)
            End Get
        End Property

        Friend ReadOnly Property Noseenocontroles() As String
            Get
                Return ResourceManager.GetString("Noseenocontroles", Culture)
            End Get
        End Property

        Friend ReadOnly Property punto() As String
            Get
                Return ResourceManager.GetString("punto", Culture)
            End Get
        End Property

        Friend ReadOnly Property Disco() As String
            Get
                Return ResourceManager.GetString("Disco", Culture)
            End Get
        End Property
    End Module
End Namespace
