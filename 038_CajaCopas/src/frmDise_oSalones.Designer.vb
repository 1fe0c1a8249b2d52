<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiseñoSalones
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelSuelo = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'PanelSuelo
        '
        Me.PanelSuelo.AllowDrop = True
        Me.PanelSuelo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSuelo.Location = New System.Drawing.Point(0, 0)
        Me.PanelSuelo.Name = "PanelSuelo"
        Me.PanelSuelo.Size = New System.Drawing.Size(871, 537)
        Me.PanelSuelo.TabIndex = 15
        '
        'frmDiseñoSalones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(871, 537)
        Me.Controls.Add(Me.PanelSuelo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDiseñoSalones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmDiseñoSalones"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelSuelo As Panel
End Class
