' Lo que usa el código de frmDiagnosticos y no está declarado en ninguna parte (ni su diseñador ni sus módulos están):
' controles y campos; los métodos que faltan lanzan NotImplementedException (su lógica no está en el repositorio).
Partial Class frmDiagnosticos
    Friend Sub CargarConfiguracion(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub CargarDiagnostico(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub InitializeComponent(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub ModoModificacion(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend Sub Traducir(ParamArray argumentos As Object())
        Throw New NotImplementedException()
    End Sub
    Friend WithEvents btnAyuda As Button
    Friend WithEvents txtCampo1 As TextBox
    Friend WithEvents txtCampo10 As TextBox
    Friend WithEvents txtCampo11 As TextBox
    Friend WithEvents txtCampo12 As TextBox
    Friend WithEvents txtCampo13 As TextBox
    Friend WithEvents txtCampo14 As TextBox
    Friend WithEvents txtCampo15 As TextBox
    Friend WithEvents txtCampo16 As TextBox
    Friend WithEvents txtCampo17 As TextBox
    Friend WithEvents txtCampo18 As TextBox
    Friend WithEvents txtCampo19 As TextBox
    Friend WithEvents txtCampo2 As TextBox
    Friend WithEvents txtCampo3 As TextBox
    Friend WithEvents txtCampo4 As TextBox
    Friend WithEvents txtCampo5 As TextBox
    Friend WithEvents txtCampo6 As TextBox
    Friend WithEvents txtCampo7 As TextBox
    Friend WithEvents txtCampo8 As TextBox
    Friend WithEvents txtCampo9 As TextBox
    Friend vbAlto As Object
    Friend vbAncho As Object
    Friend vbColorBorde As Object
    Friend vbColorLetra As Object
    Friend vbConfig As Object
    Friend vbEmpresa As Object
    Friend vbRedimensionar As Object
    Friend vbUsuario As Object
End Class
