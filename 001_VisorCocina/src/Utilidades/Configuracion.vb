Imports UtilidadesNet.Dao

Namespace Utilidades
Public Class Configuracion
    Public Shared _db As Db
    Public Shared ReadOnly Property Db As Db
        Get
            ' Created and connected on first access only; every later call shares this connection.
            If _db Is Nothing Then
                _db = New Db(System.Configuration.ConfigurationManager.AppSettings("conexion"), System.Configuration.ConfigurationManager.AppSettings("tipo_db"))
                _db.Conectar()
            End If

            Return _db
        End Get
    End Property
End Class
End Namespace
