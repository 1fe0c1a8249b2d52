<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVentasActivas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents panelVentasActivas As PanelTactil.PanelTactil
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents lblHora As System.Windows.Forms.Label
    Friend WithEvents cmdEliminarVentasNoCobradas As System.Windows.Forms.Button
    Friend WithEvents LocucionVoz1 As LocucionVoz.LocucionVoz
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVentasActivas))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdEliminarVentasNoCobradas = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.lblHora = New System.Windows.Forms.Label()
        Me.panelVentasActivas = New PanelTactil.PanelTactil()
        Me.LocucionVoz1 = New LocucionVoz.LocucionVoz()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LocucionVoz1)
        Me.Panel1.Controls.Add(Me.cmdEliminarVentasNoCobradas)
        Me.Panel1.Controls.Add(Me.cmd_Salir)
        Me.Panel1.Controls.Add(Me.lblHora)
        Me.Panel1.Controls.Add(Me.panelVentasActivas)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1008, 692)
        Me.Panel1.TabIndex = 0
        '
        'cmdEliminarVentasNoCobradas
        '
        Me.cmdEliminarVentasNoCobradas.BackColor = System.Drawing.Color.White
        Me.cmdEliminarVentasNoCobradas.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdEliminarVentasNoCobradas.Font = New System.Drawing.Font("Tahoma", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEliminarVentasNoCobradas.Image = CType(resources.GetObject("cmdEliminarVentasNoCobradas.Image"), System.Drawing.Image)
        Me.cmdEliminarVentasNoCobradas.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdEliminarVentasNoCobradas.Location = New System.Drawing.Point(753, 4)
        Me.cmdEliminarVentasNoCobradas.Name = "cmdEliminarVentasNoCobradas"
        Me.cmdEliminarVentasNoCobradas.Size = New System.Drawing.Size(80, 53)
        Me.cmdEliminarVentasNoCobradas.TabIndex = 18
        Me.cmdEliminarVentasNoCobradas.Text = "Eliminar ventas no cobradas"
        Me.cmdEliminarVentasNoCobradas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdEliminarVentasNoCobradas.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdEliminarVentasNoCobradas.UseVisualStyleBackColor = True
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.White
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmd_Salir.Font = New System.Drawing.Font("Tahoma", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(868, 4)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(53, 53)
        Me.cmd_Salir.TabIndex = 17
        Me.cmd_Salir.Text = "&Salir"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmd_Salir.UseVisualStyleBackColor = True
        '
        'lblHora
        '
        Me.lblHora.Font = New System.Drawing.Font("Tahoma", 21.0!, System.Drawing.FontStyle.Bold)
        Me.lblHora.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblHora.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHora.Location = New System.Drawing.Point(12, 17)
        Me.lblHora.Name = "lblHora"
        Me.lblHora.Size = New System.Drawing.Size(111, 31)
        Me.lblHora.TabIndex = 16
        Me.lblHora.Text = "00:00:00"
        Me.lblHora.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelVentasActivas
        '
        Me.panelVentasActivas.BackColor = System.Drawing.SystemColors.Control
        Me.panelVentasActivas.ColorActivado = True
        Me.panelVentasActivas.ColorFondoPanel = System.Drawing.SystemColors.Control
        Me.panelVentasActivas.ColorVisible = True
        Me.panelVentasActivas.FlechaDerVisible = True
        Me.panelVentasActivas.FlechaIzqVisible = True
        Me.panelVentasActivas.Location = New System.Drawing.Point(0, 0)
        Me.panelVentasActivas.MovimientoActivado = True
        Me.panelVentasActivas.MovimientoVisible = True
        Me.panelVentasActivas.Name = "panelVentasActivas"
        Me.panelVentasActivas.NumColumnasPanelInterno = 3
        Me.panelVentasActivas.NumFilasPanelInterno = 4
        Me.panelVentasActivas.Size = New System.Drawing.Size(1005, 690)
        Me.panelVentasActivas.TabIndex = 0
        '
        'LocucionVoz1
        '
        Me.LocucionVoz1.AudiosBotonAyuda = ""
        Me.LocucionVoz1.AudiosNomPrograma = ""
        Me.LocucionVoz1.AudiosTipoProgramaAyuda = "none"
        Me.LocucionVoz1.CambiarTextoBoton = ""
        Me.LocucionVoz1.IdAudio = "ID_com_LocucionVoz"
        Me.LocucionVoz1.Location = New System.Drawing.Point(645, 604)
        Me.LocucionVoz1.Name = "LocucionVoz1"
        Me.LocucionVoz1.Size = New System.Drawing.Size(260, 80)
        Me.LocucionVoz1.TabIndex = 19
        '
        'frmVentasActivas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1008, 692)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmVentasActivas"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmVentasActivas"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
