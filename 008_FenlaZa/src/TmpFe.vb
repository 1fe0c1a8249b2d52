' TEMPORAL hasta que llegue la rama fe
Public Class DatosListados
    Public Property Texto1 As String
    Public Property Texto2 As String
    Public Property Texto3 As String
    Public Property Texto4 As String
    Public Property Texto5 As String
    Public Property Texto6 As String
    Public Property Texto7 As String
    Public Property Texto8 As String
    Public Property Texto9 As String
    Public Property Texto10 As String
    Public Property Texto11 As String
    Public Property Texto12 As String
    Public Property Texto13 As String
    Public Property Texto14 As String
    Public Property Texto15 As String
    Public Property Texto16 As String
    Public Property Texto17 As String
    Public Property Texto18 As String
    Public Property Texto19 As String
    Public Property Texto20 As String
    Public Property Texto21 As String
    Public Property Texto22 As String
    Public Property Texto23 As String
    Public Property Texto24 As String
    Public Property Texto25 As String
    Public Property Texto26 As String
    Public Property Texto27 As String
    Public Property Texto28 As String
    Public Property Texto29 As String
    Public Property Texto30 As String
    Public Property Texto31 As String
    Public Property Texto32 As String
    Public Property Texto33 As String
    Public Property Texto34 As String
    Public Property Texto35 As String
    Public Property Texto36 As String
    Public Property Texto37 As String
    Public Property Texto38 As String
    Public Property Texto39 As String
    Public Property Texto40 As String
    Public Property Texto41 As String
    Public Property Texto42 As String
    Public Property Texto43 As String
    Public Property Texto44 As String
    Public Property Texto45 As String
    Public Property Numerico1 As Double
    Public Property Numerico2 As Double
    Public Property Numerico3 As Double
    Public Property Numerico4 As Double
    Public Property Numerico5 As Double
    Public Property Numerico6 As Double
    Public Property Numerico7 As Double
    Public Property Numerico8 As Double
    Public Property Numerico9 As Double
    Public Property Numerico10 As Double
    Public Property Numerico11 As Double
    Public Property Numerico12 As Double
    Public Property Numerico13 As Double
    Public Property Numerico14 As Double
    Public Property Numerico15 As Double
    Public Property Numerico16 As Double
    Public Property Numerico17 As Double
    Public Property Numerico18 As Double
    Public Property Numerico19 As Double
    Public Property Numerico20 As Double
    Public Property Numerico21 As Double
    Public Property Fecha1 As Date
    Public Property Fecha2 As Date
    Public Property Fecha3 As Date
    Public Property Memo1 As String
    Public Property Memo2 As String
    Public Property Memo3 As String
    Public Property Memo4 As String
    Public Property Memo5 As String
End Class
Public Module FuncionesComunes
    Public serieLocal As String = ""
    Public Function TieneConexionAInternet() As Boolean
        Return False
    End Function
    Public Function ServidorPruebas(bd As ConexionNet) As Boolean
        Return False
    End Function
    Public Function ObtenerProvinciaEmisor(bd As ConexionNet) As String
        Return ""
    End Function
End Module
