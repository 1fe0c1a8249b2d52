<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlantillasTPV
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlantillasTPV))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelPellarix = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkHistorial = New System.Windows.Forms.CheckBox()
        Me.chkDiagnosticos = New System.Windows.Forms.CheckBox()
        Me.chkTCorporal = New System.Windows.Forms.CheckBox()
        Me.chkTFacial = New System.Windows.Forms.CheckBox()
        Me.chkAnalisisCorporal = New System.Windows.Forms.CheckBox()
        Me.chkAnalisisFacial = New System.Windows.Forms.CheckBox()
        Me.chkCiclos = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fr_SeparacionH2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.fr_SeparacionPaneles = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.PanelPellarix.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.fr_SeparacionH2.SuspendLayout()
        Me.fr_SeparacionH1.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fr_SeparacionPaneles.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.fr_SeparacionPaneles)
        Me.Panel1.Controls.Add(Me.chkHistorial)
        Me.Panel1.Controls.Add(Me.chkDiagnosticos)
        Me.Panel1.Controls.Add(Me.chkTCorporal)
        Me.Panel1.Controls.Add(Me.chkTFacial)
        Me.Panel1.Controls.Add(Me.chkAnalisisCorporal)
        Me.Panel1.Controls.Add(Me.chkAnalisisFacial)
        Me.Panel1.Controls.Add(Me.chkCiclos)
        Me.Panel1.Location = New System.Drawing.Point(0, 97)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 473)
        Me.Panel1.TabIndex = 10
        '
        'PanelPellarix
        '
        Me.PanelPellarix.Controls.Add(Me.Label3)
        Me.PanelPellarix.Controls.Add(Me.Label4)
        Me.PanelPellarix.Location = New System.Drawing.Point(225, 18)
        Me.PanelPellarix.Name = "PanelPellarix"
        Me.PanelPellarix.Size = New System.Drawing.Size(306, 241)
        Me.PanelPellarix.TabIndex = 52
        Me.PanelPellarix.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("DIN Next LT Pro", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(12, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(283, 59)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Clínica Facial y Corporal"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("DIN Next LT Pro", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(16, -19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(273, 130)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Ixneno"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkHistorial
        '
        Me.chkHistorial.AutoSize = True
        Me.chkHistorial.Font = New System.Drawing.Font("DIN Next LT Pro", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHistorial.Location = New System.Drawing.Point(695, 238)
        Me.chkHistorial.Name = "chkHistorial"
        Me.chkHistorial.Size = New System.Drawing.Size(119, 29)
        Me.chkHistorial.TabIndex = 47
        Me.chkHistorial.Text = "CheckBox1"
        Me.chkHistorial.UseVisualStyleBackColor = True
        '
        'chkDiagnosticos
        '
        Me.chkDiagnosticos.AutoSize = True
        Me.chkDiagnosticos.Font = New System.Drawing.Font("DIN Next LT Pro", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDiagnosticos.Location = New System.Drawing.Point(695, 162)
        Me.chkDiagnosticos.Name = "chkDiagnosticos"
        Me.chkDiagnosticos.Size = New System.Drawing.Size(260, 29)
        Me.chkDiagnosticos.TabIndex = 46
        Me.chkDiagnosticos.Text = "Análisis Corporal"
        Me.chkDiagnosticos.UseVisualStyleBackColor = True
        '
        'chkTCorporal
        '
        Me.chkTCorporal.AutoSize = True
        Me.chkTCorporal.Font = New System.Drawing.Font("DIN Next LT Pro", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTCorporal.Location = New System.Drawing.Point(695, 86)
        Me.chkTCorporal.Name = "chkTCorporal"
        Me.chkTCorporal.Size = New System.Drawing.Size(256, 29)
        Me.chkTCorporal.TabIndex = 45
        Me.chkTCorporal.Text = "Análisis Facial"
        Me.chkTCorporal.UseVisualStyleBackColor = True
        '
        'chkTFacial
        '
        Me.chkTFacial.Font = New System.Drawing.Font("DIN Next LT Pro", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTFacial.Location = New System.Drawing.Point(31, 291)
        Me.chkTFacial.Name = "chkTFacial"
        Me.chkTFacial.Size = New System.Drawing.Size(320, 74)
        Me.chkTFacial.TabIndex = 44
        Me.chkTFacial.Text = "Ciclos de Sesiones"
        Me.chkTFacial.UseVisualStyleBackColor = True
        '
        'chkAnalisisCorporal
        '
        Me.chkAnalisisCorporal.Font = New System.Drawing.Font("DIN Next LT Pro", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAnalisisCorporal.Location = New System.Drawing.Point(31, 215)
        Me.chkAnalisisCorporal.Name = "chkAnalisisCorporal"
        Me.chkAnalisisCorporal.Size = New System.Drawing.Size(320, 74)
        Me.chkAnalisisCorporal.TabIndex = 43
        Me.chkAnalisisCorporal.Text = "Historial de Visitas"
        Me.chkAnalisisCorporal.UseVisualStyleBackColor = True
        '
        'chkAnalisisFacial
        '
        Me.chkAnalisisFacial.Font = New System.Drawing.Font("DIN Next LT Pro", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAnalisisFacial.Location = New System.Drawing.Point(31, 139)
        Me.chkAnalisisFacial.Name = "chkAnalisisFacial"
        Me.chkAnalisisFacial.Size = New System.Drawing.Size(320, 74)
        Me.chkAnalisisFacial.TabIndex = 42
        Me.chkAnalisisFacial.Text = "Diagnósticos"
        Me.chkAnalisisFacial.UseVisualStyleBackColor = True
        '
        'chkCiclos
        '
        Me.chkCiclos.Font = New System.Drawing.Font("DIN Next LT Pro", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCiclos.Location = New System.Drawing.Point(31, 63)
        Me.chkCiclos.Name = "chkCiclos"
        Me.chkCiclos.Size = New System.Drawing.Size(320, 74)
        Me.chkCiclos.TabIndex = 41
        Me.chkCiclos.Text = "Tratamientos Corporales"
        Me.chkCiclos.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Location = New System.Drawing.Point(1, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(306, 241)
        Me.Panel3.TabIndex = 40
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("DIN Next LT Pro", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(12, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(283, 59)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = ""
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("DIN Next LT Pro", 80.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(16, -19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(273, 130)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = ""
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.Black
        Me.fr_SeparacionH2.Controls.Add(Me.Button1)
        Me.fr_SeparacionH2.Controls.Add(Me.cmd_Salir)
        Me.fr_SeparacionH2.Location = New System.Drawing.Point(0, 571)
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        Me.fr_SeparacionH2.Size = New System.Drawing.Size(1016, 170)
        Me.fr_SeparacionH2.TabIndex = 9
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("DIN Next LT Pro", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(31, 55)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(479, 60)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = ""
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.White
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("DIN Next LT Pro", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(509, 55)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(479, 60)
        Me.cmd_Salir.TabIndex = 14
        Me.cmd_Salir.Text = ""
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.Black
        Me.fr_SeparacionH1.Controls.Add(Me.lblTitulo)
        Me.fr_SeparacionH1.Controls.Add(Me.Bandera)
        Me.fr_SeparacionH1.Location = New System.Drawing.Point(0, 0)
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.fr_SeparacionH1.Size = New System.Drawing.Size(1016, 96)
        Me.fr_SeparacionH1.TabIndex = 8
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("DIN Next LT Pro", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(25, 30)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(727, 35)
        Me.lblTitulo.TabIndex = 23
        Me.lblTitulo.Text = ""
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(990, 2)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(23, 18)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bandera.TabIndex = 21
        Me.Bandera.TabStop = False
        '
        'fr_SeparacionPaneles
        '
        Me.fr_SeparacionPaneles.Controls.Add(Me.PanelPellarix)
        Me.fr_SeparacionPaneles.Controls.Add(Me.Panel3)
        Me.fr_SeparacionPaneles.Location = New System.Drawing.Point(357, 47)
        Me.fr_SeparacionPaneles.Name = "fr_SeparacionPaneles"
        Me.fr_SeparacionPaneles.Size = New System.Drawing.Size(308, 243)
        Me.fr_SeparacionPaneles.TabIndex = 53
        '
        'frmPlantillasTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.fr_SeparacionH2)
        Me.Controls.Add(Me.fr_SeparacionH1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmPlantillasTPV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmPlantillasTPV"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelPellarix.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.fr_SeparacionH2.ResumeLayout(False)
        Me.fr_SeparacionH1.ResumeLayout(False)
        Me.fr_SeparacionH1.PerformLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_SeparacionPaneles.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents fr_SeparacionH2 As Panel
    Friend WithEvents fr_SeparacionH1 As Panel
    Friend WithEvents lblTitulo As Label
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents chkTFacial As CheckBox
    Friend WithEvents chkAnalisisCorporal As CheckBox
    Friend WithEvents chkAnalisisFacial As CheckBox
    Friend WithEvents chkCiclos As CheckBox
    Friend WithEvents chkHistorial As CheckBox
    Friend WithEvents chkDiagnosticos As CheckBox
    Friend WithEvents chkTCorporal As CheckBox
    Friend WithEvents Button1 As Button
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents PanelPellarix As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents fr_SeparacionPaneles As Panel
End Class
