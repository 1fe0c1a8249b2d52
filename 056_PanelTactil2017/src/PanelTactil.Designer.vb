<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PanelTactil
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelTactil))
        Me.panelBotonesTactil = New PanelTactil2017.DblBufferedTableLayoutPanel()
        Me.lbl_SelColor = New System.Windows.Forms.Label()
        Me.cmd_Izq = New System.Windows.Forms.Button()
        Me.lbl_SelMovimiento = New System.Windows.Forms.Label()
        Me.cmd_Der = New System.Windows.Forms.Button()
        Me.panelMovimiento = New PanelTactil2017.DblBufferedPanel()
        Me.Panel_3 = New PanelTactil2017.DblBufferedTableLayoutPanel()
        Me.Panel_2 = New PanelTactil2017.DblBufferedTableLayoutPanel()
        Me.Panel_1 = New PanelTactil2017.DblBufferedTableLayoutPanel()
        Me.tmrMovDerecha = New System.Windows.Forms.Timer(Me.components)
        Me.tmrMovIzquierda = New System.Windows.Forms.Timer(Me.components)
        Me.panelBotonesTactil.SuspendLayout()
        Me.panelMovimiento.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelBotonesTactil
        '
        Me.panelBotonesTactil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelBotonesTactil.ColumnCount = 4
        Me.panelBotonesTactil.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40!))
        Me.panelBotonesTactil.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.panelBotonesTactil.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.panelBotonesTactil.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 41!))
        Me.panelBotonesTactil.Controls.Add(Me.lbl_SelColor, 1, 1)
        Me.panelBotonesTactil.Controls.Add(Me.cmd_Izq, 0, 0)
        Me.panelBotonesTactil.Controls.Add(Me.lbl_SelMovimiento, 2, 1)
        Me.panelBotonesTactil.Controls.Add(Me.cmd_Der, 3, 0)
        Me.panelBotonesTactil.Controls.Add(Me.panelMovimiento, 1, 0)
        Me.panelBotonesTactil.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.panelBotonesTactil.Location = New System.Drawing.Point(0, 0)
        Me.panelBotonesTactil.Name = "panelBotonesTactil"
        Me.panelBotonesTactil.RowCount = 2
        Me.panelBotonesTactil.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.panelBotonesTactil.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.panelBotonesTactil.Size = New System.Drawing.Size(637, 268)
        Me.panelBotonesTactil.TabIndex = 25
        Me.panelBotonesTactil.Tag = "ItemNoEditable"
        '
        'lbl_SelColor
        '
        Me.lbl_SelColor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_SelColor.BackColor = System.Drawing.Color.White
        Me.lbl_SelColor.Location = New System.Drawing.Point(165, 251)
        Me.lbl_SelColor.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_SelColor.Name = "lbl_SelColor"
        Me.lbl_SelColor.Size = New System.Drawing.Size(150, 14)
        Me.lbl_SelColor.TabIndex = 6
        Me.lbl_SelColor.Text = "SI"
        Me.lbl_SelColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmd_Izq
        '
        Me.cmd_Izq.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Izq.FlatAppearance.BorderSize = 0
        Me.cmd_Izq.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Izq.Image = CType(resources.GetObject("cmd_Izq.Image"), System.Drawing.Image)
        Me.cmd_Izq.Location = New System.Drawing.Point(3, 3)
        Me.cmd_Izq.Name = "cmd_Izq"
        Me.cmd_Izq.Size = New System.Drawing.Size(34, 242)
        Me.cmd_Izq.TabIndex = 0
        Me.cmd_Izq.UseVisualStyleBackColor = True
        '
        'lbl_SelMovimiento
        '
        Me.lbl_SelMovimiento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_SelMovimiento.BackColor = System.Drawing.Color.White
        Me.lbl_SelMovimiento.Location = New System.Drawing.Point(321, 251)
        Me.lbl_SelMovimiento.Margin = New System.Windows.Forms.Padding(3)
        Me.lbl_SelMovimiento.Name = "lbl_SelMovimiento"
        Me.lbl_SelMovimiento.Size = New System.Drawing.Size(150, 14)
        Me.lbl_SelMovimiento.TabIndex = 4
        Me.lbl_SelMovimiento.Text = "SI"
        Me.lbl_SelMovimiento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmd_Der
        '
        Me.cmd_Der.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Der.FlatAppearance.BorderSize = 0
        Me.cmd_Der.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Der.Image = CType(resources.GetObject("cmd_Der.Image"), System.Drawing.Image)
        Me.cmd_Der.Location = New System.Drawing.Point(599, 3)
        Me.cmd_Der.Name = "cmd_Der"
        Me.cmd_Der.Size = New System.Drawing.Size(35, 242)
        Me.cmd_Der.TabIndex = 5
        Me.cmd_Der.UseVisualStyleBackColor = True
        '
        'panelMovimiento
        '
        Me.panelMovimiento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelBotonesTactil.SetColumnSpan(Me.panelMovimiento, 2)
        Me.panelMovimiento.Controls.Add(Me.Panel_3)
        Me.panelMovimiento.Controls.Add(Me.Panel_2)
        Me.panelMovimiento.Controls.Add(Me.Panel_1)
        Me.panelMovimiento.Location = New System.Drawing.Point(43, 3)
        Me.panelMovimiento.Name = "panelMovimiento"
        Me.panelMovimiento.Size = New System.Drawing.Size(550, 242)
        Me.panelMovimiento.TabIndex = 7
        Me.panelMovimiento.Tag = "ItemNoEditable"
        '
        'Panel_3
        '
        Me.Panel_3.BackColor = System.Drawing.Color.Red
        Me.Panel_3.ColumnCount = 2
        Me.Panel_3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Panel_3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Panel_3.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.Panel_3.Location = New System.Drawing.Point(41, 126)
        Me.Panel_3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_3.Name = "Panel_3"
        Me.Panel_3.RowCount = 2
        Me.Panel_3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Panel_3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Panel_3.Size = New System.Drawing.Size(550, 242)
        Me.Panel_3.TabIndex = 10
        Me.Panel_3.Visible = False
        '
        'Panel_2
        '
        Me.Panel_2.BackColor = System.Drawing.Color.Yellow
        Me.Panel_2.ColumnCount = 2
        Me.Panel_2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Panel_2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Panel_2.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.Panel_2.Location = New System.Drawing.Point(77, 96)
        Me.Panel_2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_2.Name = "Panel_2"
        Me.Panel_2.RowCount = 2
        Me.Panel_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Panel_2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Panel_2.Size = New System.Drawing.Size(550, 242)
        Me.Panel_2.TabIndex = 9
        Me.Panel_2.Visible = False
        '
        'Panel_1
        '
        Me.Panel_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel_1.ColumnCount = 2
        Me.Panel_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Panel_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Panel_1.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.Panel_1.Location = New System.Drawing.Point(177, 50)
        Me.Panel_1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_1.Name = "Panel_1"
        Me.Panel_1.RowCount = 2
        Me.Panel_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Panel_1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.Panel_1.Size = New System.Drawing.Size(550, 242)
        Me.Panel_1.TabIndex = 8
        Me.Panel_1.Visible = False
        '
        'tmrMovDerecha
        '
        Me.tmrMovDerecha.Interval = 10
        '
        'tmrMovIzquierda
        '
        Me.tmrMovIzquierda.Interval = 10
        '
        'PanelTactil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panelBotonesTactil)
        Me.DoubleBuffered = True
        Me.Name = "PanelTactil"
        Me.Size = New System.Drawing.Size(637, 268)
        Me.panelBotonesTactil.ResumeLayout(False)
        Me.panelMovimiento.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_SelMovimiento As System.Windows.Forms.Label
    Friend WithEvents lbl_SelColor As System.Windows.Forms.Label
    Friend WithEvents cmd_Der As System.Windows.Forms.Button
    Friend WithEvents cmd_Izq As System.Windows.Forms.Button
    Friend WithEvents panelMovimiento As System.Windows.Forms.Panel
    Friend WithEvents tmrMovDerecha As System.Windows.Forms.Timer
    Friend WithEvents tmrMovIzquierda As System.Windows.Forms.Timer
    Friend WithEvents panelBotonesTactil As DblBufferedTableLayoutPanel
    Friend WithEvents Panel_1 As DblBufferedTableLayoutPanel
    Friend WithEvents Panel_3 As DblBufferedTableLayoutPanel
    Friend WithEvents Panel_2 As DblBufferedTableLayoutPanel

End Class
