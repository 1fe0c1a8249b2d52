Imports UtilidadesNet.Dao

Namespace Utilidades
Public Class Configuracion
    Public Shared _db As Db
    Public Shared ReadOnly Property Db As Db
        Get
            ' Created and connected on the first successful access; every later call shares this connection.
            If _db Is Nothing Then
                Dim nuevaDb As New Db(System.Configuration.ConfigurationManager.AppSettings("conexion"), System.Configuration.ConfigurationManager.AppSettings("tipo_db"))
                nuevaDb.Conectar()
                _db = nuevaDb
            End If

            Return _db
        End Get
    End Property
End Class
End Namespace
