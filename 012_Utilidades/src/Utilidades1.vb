' Holds the connection and machine identity shared by the licence routines: disco_num, proc and
' tipo_programa come from the constructor and key the lookups, cBD runs the queries, and camino is
' the folder RegOkWin writes under.
Partial Public Class Utilidades1
    Private Const cadenascifrado As String = "ZWTNMABCKL"
    Private Const cadenasdescifrado As String = "NQPADSMT2B"
    Dim cBD As ConexionBD
    Public Property disco_num As String = ""
    Public Property proc As String = ""
    Public Property procAzure As String = ""
    Public Property cod_tipo_programa As Integer = -1
    Public Property tipo_programa As String = ""
    Public Property EstadoAz As Integer = 0
    Public Property TipoLicAz As Integer
    Public Property fCadAz As Date
    Dim nserie As String
    ''' <summary>
    ''' Backed by nserie, and Cifras slices it, so it needs at least 17 characters.
    ''' </summary>
    Public Property NumId As String
        Set(value As String)
            nserie = value
        End Set
        Get
            Return nserie
        End Get
    End Property

    Dim camino As String

    Public Sub New(_bd As ConexionBD, param1 As String, param2 As String, param3 As String, param4 As String)
        disco_num = param1
        proc = param2
        tipo_programa = param3
        cBD = _bd
        camino = param4
    End Sub
    ''' <summary>014 y 066 pasan la conexión abierta en lugar de su ConexionBD.</summary>
    Public Sub New(_conexion As OleDb.OleDbConnection, param1 As String, param2 As String, param3 As String, param4 As String)
        ' Wraps the already open connection in a new ConexionBD and then continues as the main
        ' constructor.
        Me.New(New ConexionBD(_conexion), param1, param2, param3, param4)
    End Sub

End Class
