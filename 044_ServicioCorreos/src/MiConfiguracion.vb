''' <summary>
''' La configuración con que arranca el menú de correos (frmPrincipal.PantallaInicial): el nombre comercial de la
''' empresa, qué panel de producto se ve (TPV, MelsaRex o Solver; 0 lo oculta) y qué botones del menú se pueden pulsar.
''' Quien abre el menú puede cambiarla antes; si nadie pone el nombre, frmPrincipal pone el de su base de datos.
''' </summary>
Public Module MiConfiguracion
    Public Inicio As New ConfiguracionInicio
    ' FrmEstadisticas: si se ajusta al tamaño de quien la abre y si su temporizador de idiomas sigue en marcha.
    Public AplicarRedimensionFormularios As Boolean = True
    Public AplicarTraduccionFormularios As Boolean = False
End Module

Public Class ConfiguracionInicio
    Public NombreEmpresa As String = ""
    Public MostrarTPV As Integer = 0, MostrarMelsaRex As Integer = 1, MostrarSolver As Integer = 1
    Public btnEnvioPuntual As Boolean = True, lblEnvioPuntual As Boolean = True
    Public btnEstadisticas As Boolean = True, lblEstadisticas As Boolean = True
    Public btnPlantillas As Boolean = True, lblPlantillas As Boolean = True
    Public btnPlantillaReservas As Boolean = True, lblPlantillaReservas As Boolean = True
    Public btnEnvioPromocion As Boolean = True, lblEnvioPromocion As Boolean = True
    Public btnCorreosEnviados As Boolean = True, lblCorreosEnviados As Boolean = True
    Public btnGrafico As Boolean = True, lblGrafico As Boolean = True
    Public cmdCumples As Boolean = True, lblCumples As Boolean = True
End Class
