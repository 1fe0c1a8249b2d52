Partial Class frmPrincipalTPV

    ''' <summary>
    ''' El diseñador deja vacíos el título, su rótulo (Label1) y el botón Salir: sus textos están en frmPrincipalTPV.resx,
    ''' como los de la ventana general (frmPrincipal.resx). Se ponen antes de colorear y traducir.
    ''' </summary>
    Private Sub PonerTextosTPV()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipalTPV))
        resources.ApplyResources(Me, "$this")
        resources.ApplyResources(Me.Label1, "Label1")
        resources.ApplyResources(Me.cmd_Salir, "cmd_Salir")
    End Sub

End Class
