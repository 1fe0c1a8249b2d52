Option Strict On
Option Explicit On


Imports Configuracion
Namespace Global.Host
    Partial Friend Class MyApplication
        Inherits Global.Microsoft.VisualBasic.ApplicationServices.ApplicationBase

    End Class
End Namespace
