Namespace BotonAyuda
    ''' <summary>
    ''' Botón de ayuda: al pulsarlo abre la página de ayuda WebAyuda con el programa que el sistema asocia a ella
    ''' (en Linux, xdg-open: Mono no abre direcciones por sí mismo).
    ''' </summary>
    Public Class BotonAyuda
        Inherits Button

        Public Property WebAyuda As String = ""

        Public Sub New()
            Text = "?"
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If WebAyuda <> "" Then
                Try
                    If Environment.OSVersion.Platform = PlatformID.Unix Then
                        Process.Start("xdg-open", """" & WebAyuda & """")
                    Else
                        Process.Start(WebAyuda)
                    End If
                Catch ex As System.ComponentModel.Win32Exception
                    ' Sin navegador ni visor asociado la ayuda no se abre; la pantalla sigue.
                End Try
            End If
            MyBase.OnClick(e)
        End Sub
    End Class
End Namespace
