Namespace My.Resources

    ''' <summary>Los textos de Cadenas.resx (los avisos de Envio).</summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Friend Class Cadenas

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("EnvioCarta.Cadenas", GetType(Cadenas).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorEnviando() As String
            Get
                Return ResourceManager.GetString("ErrorEnviando")
            End Get
        End Property

        Friend Shared ReadOnly Property Caption() As String
            Get
                Return ResourceManager.GetString("Caption")
            End Get
        End Property
    End Class
End Namespace
