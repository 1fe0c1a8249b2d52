' La rejilla del listado tiene su ventana desde que se carga el formulario: Mono vuelve a enlazar una rejilla al crear su
' ventana (aquí, al verse el panel del listado, ya rellenado) y perdería los textos de la columna estado, que no está
' enlazada a la consulta y que el listado escribe en cada fila.
Partial Public Class frmListados
    Private Sub CrearRejilla(sender As Object, e As EventArgs) Handles Me.Load
        Dim ventanaRejilla As IntPtr = gridInformes.Handle
    End Sub
End Class
