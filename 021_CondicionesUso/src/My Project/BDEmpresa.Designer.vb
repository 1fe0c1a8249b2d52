' Clase de recursos con tipo de My Project/BDEmpresa.resx: las cadenas que frmPrincipalPellarix lee por su nombre.
Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module BDEmpresa
        Private _gestor As Global.System.Resources.ResourceManager
        Friend Property Culture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If _gestor Is Nothing Then _gestor = New Global.System.Resources.ResourceManager("CondicionesUso.BDEmpresa", GetType(BDEmpresa).Assembly)
                Return _gestor
            End Get
        End Property

        Friend ReadOnly Property SeleccionIdiomaTra() As String
            Get
                Return ResourceManager.GetString("SeleccionIdiomaTra", Culture)
            End Get
        End Property

        Friend ReadOnly Property EstablecerIdioma() As String
            Get
                Return ResourceManager.GetString("EstablecerIdioma", Culture)
            End Get
        End Property

        Friend ReadOnly Property cadena_conexion() As String
            Get
                Return ResourceManager.GetString("cadena_conexion", Culture)
            End Get
        End Property

        Friend ReadOnly Property Basedatos_empresa2() As String
            Get
                Return ResourceManager.GetString("Basedatos_empresa2", Culture)
            End Get
        End Property

        Friend ReadOnly Property ruta_raiz() As String
            Get
                Return ResourceManager.GetString("ruta_raiz", Culture)
            End Get
        End Property

        Friend ReadOnly Property PrimerCliente() As String
            Get
                Return ResourceManager.GetString("PrimerCliente", Culture)
            End Get
        End Property

        Friend ReadOnly Property Procesador() As String
            Get
                Return ResourceManager.GetString("Procesador", Culture)
            End Get
        End Property
    End Module
End Namespace
