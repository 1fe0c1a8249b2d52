<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportaDatos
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportaDatos))
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmdServicios = New System.Windows.Forms.Button()
        Me.cmdProductos = New System.Windows.Forms.Button()
        Me.cmdClientes = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SeparacionInferior = New System.Windows.Forms.Panel()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.SeparacionPanelSuperior = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.selArchivo = New System.Windows.Forms.OpenFileDialog()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.PanelFondo.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SeparacionInferior.SuspendLayout()
        Me.SeparacionPanelSuperior.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.txtHelp)
        Me.PanelFondo.Controls.Add(Me.LineaHorizontal1)
        Me.PanelFondo.Controls.Add(Me.Label2)
        Me.PanelFondo.Controls.Add(Me.Panel4)
        Me.PanelFondo.Controls.Add(Me.SeparacionInferior)
        Me.PanelFondo.Controls.Add(Me.SeparacionPanelSuperior)
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1024, 768)
        Me.PanelFondo.TabIndex = 1
        '
        'txtHelp
        '
        Me.txtHelp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHelp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHelp.Location = New System.Drawing.Point(122, 579)
        Me.txtHelp.Multiline = True
        Me.txtHelp.Name = "txtHelp"
        Me.txtHelp.ReadOnly = True
        Me.txtHelp.Size = New System.Drawing.Size(760, 48)
        Me.txtHelp.TabIndex = 749
        '
        'LineaHorizontal1
        '
        Me.LineaHorizontal1.BackColor = System.Drawing.Color.Transparent
        Me.LineaHorizontal1.ColorLinea = System.Drawing.Color.WhiteSmoke
        Me.LineaHorizontal1.Location = New System.Drawing.Point(0, 70)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.Size = New System.Drawing.Size(1024, 1)
        Me.LineaHorizontal1.TabIndex = 237
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 517)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(984, 47)
        Me.Label2.TabIndex = 236
        Me.Label2.Text = "Pulse sobre alguno de los botones para mostrar un botón que le dirigirá al docume" & _
    "nto de importación"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel4.Controls.Add(Me.cmdServicios)
        Me.Panel4.Controls.Add(Me.cmdProductos)
        Me.Panel4.Controls.Add(Me.cmdClientes)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Location = New System.Drawing.Point(124, 81)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(760, 419)
        Me.Panel4.TabIndex = 3
        '
        'cmdServicios
        '
        Me.cmdServicios.BackColor = System.Drawing.Color.White
        Me.cmdServicios.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdServicios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdServicios.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdServicios.ForeColor = System.Drawing.Color.Black
        Me.cmdServicios.Image = CType(resources.GetObject("cmdServicios.Image"), System.Drawing.Image)
        Me.cmdServicios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdServicios.Location = New System.Drawing.Point(95, 287)
        Me.cmdServicios.Name = "cmdServicios"
        Me.cmdServicios.Size = New System.Drawing.Size(556, 63)
        Me.cmdServicios.TabIndex = 47
        Me.cmdServicios.Text = "    &SERVICIOS"
        Me.cmdServicios.UseVisualStyleBackColor = False
        Me.cmdServicios.Visible = False
        '
        'cmdProductos
        '
        Me.cmdProductos.BackColor = System.Drawing.Color.White
        Me.cmdProductos.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdProductos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProductos.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProductos.ForeColor = System.Drawing.Color.Black
        Me.cmdProductos.Image = CType(resources.GetObject("cmdProductos.Image"), System.Drawing.Image)
        Me.cmdProductos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdProductos.Location = New System.Drawing.Point(95, 206)
        Me.cmdProductos.Name = "cmdProductos"
        Me.cmdProductos.Size = New System.Drawing.Size(556, 63)
        Me.cmdProductos.TabIndex = 46
        Me.cmdProductos.Text = "    &PRODUCTOS"
        Me.cmdProductos.UseVisualStyleBackColor = False
        '
        'cmdClientes
        '
        Me.cmdClientes.BackColor = System.Drawing.Color.White
        Me.cmdClientes.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.cmdClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClientes.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClientes.ForeColor = System.Drawing.Color.Black
        Me.cmdClientes.Image = CType(resources.GetObject("cmdClientes.Image"), System.Drawing.Image)
        Me.cmdClientes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClientes.Location = New System.Drawing.Point(95, 125)
        Me.cmdClientes.Name = "cmdClientes"
        Me.cmdClientes.Size = New System.Drawing.Size(556, 63)
        Me.cmdClientes.TabIndex = 45
        Me.cmdClientes.Text = "    &CLIENTES"
        Me.cmdClientes.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(705, 47)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Seleccione para qué ficha desea importar datos"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SeparacionInferior
        '
        Me.SeparacionInferior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionInferior.Controls.Add(Me.BotonAyuda1)
        Me.SeparacionInferior.Controls.Add(Me.cmd_Salir)
        Me.SeparacionInferior.Location = New System.Drawing.Point(0, 656)
        Me.SeparacionInferior.Name = "SeparacionInferior"
        Me.SeparacionInferior.Size = New System.Drawing.Size(1024, 70)
        Me.SeparacionInferior.TabIndex = 1
        '
        'cmd_Salir
        '
        Me.cmd_Salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.ForeColor = System.Drawing.Color.Black
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Salir.Location = New System.Drawing.Point(219, 5)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(665, 60)
        Me.cmd_Salir.TabIndex = 235
        Me.cmd_Salir.Text = "   SALIR"
        Me.cmd_Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Salir.UseVisualStyleBackColor = True
        '
        'SeparacionPanelSuperior
        '
        Me.SeparacionPanelSuperior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionPanelSuperior.Controls.Add(Me.lblTitulo)
        Me.SeparacionPanelSuperior.Controls.Add(Me.ImagenTitulo)
        Me.SeparacionPanelSuperior.Location = New System.Drawing.Point(0, 0)
        Me.SeparacionPanelSuperior.Name = "SeparacionPanelSuperior"
        Me.SeparacionPanelSuperior.Size = New System.Drawing.Size(1024, 70)
        Me.SeparacionPanelSuperior.TabIndex = 0
        '
        'lblTitulo
        '
        Me.lblTitulo.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblTitulo.Location = New System.Drawing.Point(111, 18)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(377, 38)
        Me.lblTitulo.TabIndex = 15
        Me.lblTitulo.Text = "  PREFERENCIAS"
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImagenTitulo.Image = CType(resources.GetObject("ImagenTitulo.Image"), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImagenTitulo.Location = New System.Drawing.Point(22, 6)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.Size = New System.Drawing.Size(87, 61)
        Me.ImagenTitulo.TabIndex = 14
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'selArchivo
        '
        Me.selArchivo.InitialDirectory = "C:\"
        '
        'BotonAyuda1
        '
        Me.BotonAyuda1.Location = New System.Drawing.Point(117, 5)
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.Size = New System.Drawing.Size(102, 60)
        Me.BotonAyuda1.TabIndex = 236
        Me.BotonAyuda1.WebAyuda = ""
        '
        'frmImportaDatos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.PanelFondo)
        Me.Name = "frmImportaDatos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmImportaDatos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelFondo.ResumeLayout(False)
        Me.PanelFondo.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.SeparacionInferior.ResumeLayout(False)
        Me.SeparacionPanelSuperior.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cmdServicios As System.Windows.Forms.Button
    Friend WithEvents cmdProductos As System.Windows.Forms.Button
    Friend WithEvents cmdClientes As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SeparacionInferior As System.Windows.Forms.Panel
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents SeparacionPanelSuperior As System.Windows.Forms.Panel
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents selArchivo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents txtHelp As System.Windows.Forms.TextBox
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
End Class
