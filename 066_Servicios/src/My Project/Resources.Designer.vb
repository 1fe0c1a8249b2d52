Namespace My.Resources

    ''' <summary>
    ''' Recursos del proyecto. La imagen TPV_pequeno no está en el repositorio: se lee por su nombre y
    ''' vale Nothing mientras Resources.resx no la traiga.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("Servicios.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property TPV_pequeno() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TPV_pequeno"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
