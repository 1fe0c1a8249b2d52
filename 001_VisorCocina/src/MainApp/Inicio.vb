Namespace MainApp
    ' El arranque propio del visor: crea su aplicación (StartupApplication), que muestra frmPrincipal.
    Partial Friend Class StartupApplication
        <STAThread>
        Shared Sub Main(args As String())
            Call New StartupApplication().Run(args)
        End Sub
    End Class
End Namespace
