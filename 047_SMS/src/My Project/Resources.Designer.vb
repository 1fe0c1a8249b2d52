Namespace My.Resources

    ''' <summary>Los textos de Resources.resx (títulos y avisos del menú).</summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("SMS.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property frm_princi_Deudas() As String
            Get
                Return ResourceManager.GetString("frm_princi_Deudas")
            End Get
        End Property

        Friend ReadOnly Property frm_princi_tit() As String
            Get
                Return ResourceManager.GetString("frm_princi_tit")
            End Get
        End Property

        Friend ReadOnly Property txt_NoSMS() As String
            Get
                Return ResourceManager.GetString("txt_NoSMS")
            End Get
        End Property

        Friend ReadOnly Property txt_msg_i89() As String
            Get
                Return ResourceManager.GetString("txt_msg_i89")
            End Get
        End Property

        Friend ReadOnly Property txt_msg_sms_externos() As String
            Get
                Return ResourceManager.GetString("txt_msg_sms_externos")
            End Get
        End Property

        Friend ReadOnly Property txt_sms_gratis() As String
            Get
                Return ResourceManager.GetString("txt_sms_gratis")
            End Get
        End Property

        Friend ReadOnly Property txt_sms_tpv() As String
            Get
                Return ResourceManager.GetString("txt_sms_tpv")
            End Get
        End Property
    End Module
End Namespace
