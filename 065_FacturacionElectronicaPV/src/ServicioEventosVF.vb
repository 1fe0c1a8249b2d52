''' <summary>
''' El registro de eventos del sistema de facturación (VeriFactu): anota en EventosVF cuándo el terminal deja de
''' enviar en línea (inicio del modo no VeriFactu) y cuándo vuelve (fin). frmDatosVF lo llama al grabar el modo.
''' </summary>
Public Class ServicioEventosVF
    Private ReadOnly bd As Global.Utilidades.ConexionBD
    Private ReadOnly programa As String
    Private ReadOnly terminal As String

    Public Class ResultadoEvento
        Public Property Correcto As Boolean
        Public Property Tipo As String = ""
        Public Property Fecha As Date
    End Class

    Public Sub New(ByVal bd As Global.Utilidades.ConexionBD, ByVal programa As String, ByVal terminal As String)
        Me.bd = bd
        Me.programa = programa
        Me.terminal = terminal
    End Sub

    Public Function Evento_InicioNoVerifactu(ByVal detalle As Object) As ResultadoEvento
        Return Registrar("INICIO_NO_VERIFACTU")
    End Function

    Public Function Evento_FinNoVerifactu(ByVal detalle As Object) As ResultadoEvento
        Return Registrar("FIN_NO_VERIFACTU")
    End Function

    Private Function Registrar(ByVal tipo As String) As ResultadoEvento
        Dim resultado As New ResultadoEvento With {.Tipo = tipo, .Fecha = Date.Now}
        resultado.Correcto = bd.GrabacionBD("INSERT INTO EventosVF (Tipo, Fecha, Programa, Terminal) VALUES (?, ?, ?, ?)", tipo, resultado.Fecha, programa, terminal) > 0
        Return resultado
    End Function
End Class
