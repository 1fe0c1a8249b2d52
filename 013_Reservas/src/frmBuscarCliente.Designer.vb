' El diseño de la búsqueda de clientes (su diseñador no está en el repositorio y no declara ningún control): sólo la
' ventana.
Partial Public Class frmBuscarCliente

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.AutoScaleMode = AutoScaleMode.None
        Me.ClientSize = New Size(600, 400)
        Me.Name = "frmBuscarCliente"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Buscar cliente"
    End Sub

End Class
