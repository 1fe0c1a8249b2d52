Namespace My.Resources

    ''' <summary>Recursos del proyecto: las tres cadenas que lee frmPrincipal.New().</summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("Mantenimiento.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property RegeditLicencia() As String
            Get
                Return ResourceManager.GetString("RegeditLicencia")
            End Get
        End Property

        Friend ReadOnly Property RutaXMLDatosEmpresa() As String
            Get
                Return ResourceManager.GetString("RutaXMLDatosEmpresa")
            End Get
        End Property

        Friend ReadOnly Property RutaXMLCarpArchivos() As String
            Get
                Return ResourceManager.GetString("RutaXMLCarpArchivos")
            End Get
        End Property
    End Module
End Namespace
