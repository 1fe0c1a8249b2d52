Option Strict On
Option Explicit On


Namespace AppHost
Partial Friend Class MyApplication
    Inherits Global.Microsoft.VisualBasic.ApplicationServices.ApplicationBase

    Public Sub New()
    End Sub
End Class
End Namespace
