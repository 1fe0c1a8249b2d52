<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirector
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDirector))
        Me.Panel_movil_Director = New System.Windows.Forms.Panel()
        Me.PanelTeclado = New System.Windows.Forms.Panel()
        Me.DigitButton8 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.DigitButton9 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.DigitButton6 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.DigitButton5 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.DigitButton4 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.DigitButton1 = New System.Windows.Forms.Button()
        Me.DigitButton2 = New System.Windows.Forms.Button()
        Me.DigitButton3 = New System.Windows.Forms.Button()
        Me.DigitButton7 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.DigitButton0 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.lb_contraseña = New System.Windows.Forms.Label()
        Me.txtPW = New System.Windows.Forms.TextBox()
        Me.bt_aceptarcontr = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tmrPanelDirector = New System.Windows.Forms.Timer(Me.components)
        Me.lblFallo = New System.Windows.Forms.Label()
        Me.Panel_movil_Director.SuspendLayout()
        Me.PanelTeclado.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_movil_Director
        '
        Me.Panel_movil_Director.Controls.Add(Me.lblFallo)
        Me.Panel_movil_Director.Controls.Add(Me.PanelTeclado)
        Me.Panel_movil_Director.Controls.Add(Me.Panel1)
        Me.Panel_movil_Director.Controls.Add(Me.Label9)
        Me.Panel_movil_Director.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_movil_Director.Location = New System.Drawing.Point(0, 0)
        Me.Panel_movil_Director.Name = App.StringTable.GetText(67901)
        Me.Panel_movil_Director.Size = New System.Drawing.Size(1008, 768)
        Me.Panel_movil_Director.TabIndex = 282
        '
        'PanelTeclado
        '
        Me.PanelTeclado.Controls.Add(Me.DigitButton8)
        Me.PanelTeclado.Controls.Add(Me.Button24)
        Me.PanelTeclado.Controls.Add(Me.DigitButton9)
        Me.PanelTeclado.Controls.Add(Me.Button25)
        Me.PanelTeclado.Controls.Add(Me.DigitButton6)
        Me.PanelTeclado.Controls.Add(Me.Button26)
        Me.PanelTeclado.Controls.Add(Me.DigitButton5)
        Me.PanelTeclado.Controls.Add(Me.Button27)
        Me.PanelTeclado.Controls.Add(Me.DigitButton4)
        Me.PanelTeclado.Controls.Add(Me.Button28)
        Me.PanelTeclado.Controls.Add(Me.DigitButton1)
        Me.PanelTeclado.Controls.Add(Me.DigitButton2)
        Me.PanelTeclado.Controls.Add(Me.DigitButton3)
        Me.PanelTeclado.Controls.Add(Me.DigitButton7)
        Me.PanelTeclado.Controls.Add(Me.Button32)
        Me.PanelTeclado.Controls.Add(Me.DigitButton0)
        Me.PanelTeclado.Controls.Add(Me.Button33)
        Me.PanelTeclado.Controls.Add(Me.ClearButton)
        Me.PanelTeclado.Controls.Add(Me.Button11)
        Me.PanelTeclado.Controls.Add(Me.Button13)
        Me.PanelTeclado.Controls.Add(Me.Button10)
        Me.PanelTeclado.Controls.Add(Me.Button14)
        Me.PanelTeclado.Controls.Add(Me.Button9)
        Me.PanelTeclado.Controls.Add(Me.Button15)
        Me.PanelTeclado.Controls.Add(Me.Button16)
        Me.PanelTeclado.Controls.Add(Me.Button17)
        Me.PanelTeclado.Controls.Add(Me.Button5)
        Me.PanelTeclado.Controls.Add(Me.Button2)
        Me.PanelTeclado.Controls.Add(Me.Button21)
        Me.PanelTeclado.Controls.Add(Me.Button22)
        Me.PanelTeclado.Controls.Add(Me.Button34)
        Me.PanelTeclado.Controls.Add(Me.Button35)
        Me.PanelTeclado.Controls.Add(Me.Button36)
        Me.PanelTeclado.Controls.Add(Me.Button23)
        Me.PanelTeclado.Controls.Add(Me.Button29)
        Me.PanelTeclado.Controls.Add(Me.Button30)
        Me.PanelTeclado.Controls.Add(Me.Button31)
        Me.PanelTeclado.Controls.Add(Me.Button12)
        Me.PanelTeclado.Controls.Add(Me.Button8)
        Me.PanelTeclado.Controls.Add(Me.Button7)
        Me.PanelTeclado.Controls.Add(Me.Button6)
        Me.PanelTeclado.Controls.Add(Me.Button18)
        Me.PanelTeclado.Controls.Add(Me.Button19)
        Me.PanelTeclado.Controls.Add(Me.Button20)
        Me.PanelTeclado.Location = New System.Drawing.Point(3, 488)
        Me.PanelTeclado.Name = App.StringTable.GetText(6011)
        Me.PanelTeclado.Size = New System.Drawing.Size(1003, 199)
        Me.PanelTeclado.TabIndex = 364
        '
        'DigitButton8
        '
        Me.DigitButton8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DigitButton8.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitButton8.Image = CType(resources.GetObject(App.StringTable.GetText(6097)), System.Drawing.Image)
        Me.DigitButton8.Location = New System.Drawing.Point(822, 14)
        Me.DigitButton8.Name = App.StringTable.GetText(6118)
        Me.DigitButton8.Size = New System.Drawing.Size(60, 60)
        Me.DigitButton8.TabIndex = 263
        Me.DigitButton8.Tag = App.StringTable.GetText(6127)
        Me.DigitButton8.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(203, 132)
        Me.Button24.Name = App.StringTable.GetText(6130)
        Me.Button24.Size = New System.Drawing.Size(60, 60)
        Me.Button24.TabIndex = 305
        Me.Button24.Tag = App.StringTable.GetText(6147)
        Me.Button24.Text = App.StringTable.GetText(6147)
        Me.Button24.UseVisualStyleBackColor = True
        '
        'DigitButton9
        '
        Me.DigitButton9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DigitButton9.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitButton9.Image = CType(resources.GetObject(App.StringTable.GetText(6150)), System.Drawing.Image)
        Me.DigitButton9.Location = New System.Drawing.Point(881, 14)
        Me.DigitButton9.Name = App.StringTable.GetText(6171)
        Me.DigitButton9.Size = New System.Drawing.Size(60, 60)
        Me.DigitButton9.TabIndex = 264
        Me.DigitButton9.Tag = App.StringTable.GetText(6180)
        Me.DigitButton9.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(22, 14)
        Me.Button25.Name = App.StringTable.GetText(6183)
        Me.Button25.Size = New System.Drawing.Size(60, 60)
        Me.Button25.TabIndex = 304
        Me.Button25.Tag = App.StringTable.GetText(6200)
        Me.Button25.Text = App.StringTable.GetText(6200)
        Me.Button25.UseVisualStyleBackColor = True
        '
        'DigitButton6
        '
        Me.DigitButton6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DigitButton6.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitButton6.Image = CType(resources.GetObject(App.StringTable.GetText(6203)), System.Drawing.Image)
        Me.DigitButton6.Location = New System.Drawing.Point(881, 73)
        Me.DigitButton6.Name = App.StringTable.GetText(6224)
        Me.DigitButton6.Size = New System.Drawing.Size(60, 60)
        Me.DigitButton6.TabIndex = 265
        Me.DigitButton6.Tag = App.StringTable.GetText(6233)
        Me.DigitButton6.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(144, 132)
        Me.Button26.Name = App.StringTable.GetText(6236)
        Me.Button26.Size = New System.Drawing.Size(60, 60)
        Me.Button26.TabIndex = 303
        Me.Button26.Tag = App.StringTable.GetText(6253)
        Me.Button26.Text = App.StringTable.GetText(6253)
        Me.Button26.UseVisualStyleBackColor = True
        '
        'DigitButton5
        '
        Me.DigitButton5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DigitButton5.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitButton5.Image = CType(resources.GetObject(App.StringTable.GetText(6256)), System.Drawing.Image)
        Me.DigitButton5.Location = New System.Drawing.Point(822, 73)
        Me.DigitButton5.Name = App.StringTable.GetText(6277)
        Me.DigitButton5.Size = New System.Drawing.Size(60, 60)
        Me.DigitButton5.TabIndex = 266
        Me.DigitButton5.Tag = App.StringTable.GetText(6286)
        Me.DigitButton5.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.Location = New System.Drawing.Point(85, 132)
        Me.Button27.Name = App.StringTable.GetText(6289)
        Me.Button27.Size = New System.Drawing.Size(60, 60)
        Me.Button27.TabIndex = 302
        Me.Button27.Tag = App.StringTable.GetText(6306)
        Me.Button27.Text = App.StringTable.GetText(6306)
        Me.Button27.UseVisualStyleBackColor = True
        '
        'DigitButton4
        '
        Me.DigitButton4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DigitButton4.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitButton4.Image = CType(resources.GetObject(App.StringTable.GetText(6309)), System.Drawing.Image)
        Me.DigitButton4.Location = New System.Drawing.Point(763, 73)
        Me.DigitButton4.Name = App.StringTable.GetText(6330)
        Me.DigitButton4.Size = New System.Drawing.Size(60, 60)
        Me.DigitButton4.TabIndex = 267
        Me.DigitButton4.Tag = App.StringTable.GetText(6339)
        Me.DigitButton4.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Location = New System.Drawing.Point(27, 132)
        Me.Button28.Name = App.StringTable.GetText(6342)
        Me.Button28.Size = New System.Drawing.Size(60, 60)
        Me.Button28.TabIndex = 301
        Me.Button28.Tag = App.StringTable.GetText(6359)
        Me.Button28.Text = App.StringTable.GetText(6359)
        Me.Button28.UseVisualStyleBackColor = True
        '
        'DigitButton1
        '
        Me.DigitButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DigitButton1.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitButton1.Image = CType(resources.GetObject(App.StringTable.GetText(6362)), System.Drawing.Image)
        Me.DigitButton1.Location = New System.Drawing.Point(764, 132)
        Me.DigitButton1.Name = App.StringTable.GetText(6383)
        Me.DigitButton1.Size = New System.Drawing.Size(60, 60)
        Me.DigitButton1.TabIndex = 268
        Me.DigitButton1.Tag = App.StringTable.GetText(1863)
        Me.DigitButton1.UseVisualStyleBackColor = True
        '
        'DigitButton2
        '
        Me.DigitButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DigitButton2.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitButton2.Image = CType(resources.GetObject(App.StringTable.GetText(6412)), System.Drawing.Image)
        Me.DigitButton2.Location = New System.Drawing.Point(822, 132)
        Me.DigitButton2.Name = App.StringTable.GetText(6433)
        Me.DigitButton2.Size = New System.Drawing.Size(60, 60)
        Me.DigitButton2.TabIndex = 269
        Me.DigitButton2.Tag = App.StringTable.GetText(6442)
        Me.DigitButton2.UseVisualStyleBackColor = True
        '
        'DigitButton3
        '
        Me.DigitButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DigitButton3.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitButton3.Image = CType(resources.GetObject(App.StringTable.GetText(6465)), System.Drawing.Image)
        Me.DigitButton3.Location = New System.Drawing.Point(881, 132)
        Me.DigitButton3.Name = App.StringTable.GetText(6486)
        Me.DigitButton3.Size = New System.Drawing.Size(60, 60)
        Me.DigitButton3.TabIndex = 270
        Me.DigitButton3.Tag = App.StringTable.GetText(6495)
        Me.DigitButton3.UseVisualStyleBackColor = True
        '
        'DigitButton7
        '
        Me.DigitButton7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DigitButton7.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitButton7.Image = CType(resources.GetObject(App.StringTable.GetText(6518)), System.Drawing.Image)
        Me.DigitButton7.Location = New System.Drawing.Point(763, 14)
        Me.DigitButton7.Name = App.StringTable.GetText(6539)
        Me.DigitButton7.Size = New System.Drawing.Size(60, 60)
        Me.DigitButton7.TabIndex = 271
        Me.DigitButton7.Tag = App.StringTable.GetText(6548)
        Me.DigitButton7.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Location = New System.Drawing.Point(140, 14)
        Me.Button32.Name = App.StringTable.GetText(6551)
        Me.Button32.Size = New System.Drawing.Size(60, 60)
        Me.Button32.TabIndex = 297
        Me.Button32.Tag = App.StringTable.GetText(6568)
        Me.Button32.Text = App.StringTable.GetText(6568)
        Me.Button32.UseVisualStyleBackColor = True
        '
        'DigitButton0
        '
        Me.DigitButton0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DigitButton0.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitButton0.Image = CType(resources.GetObject(App.StringTable.GetText(6571)), System.Drawing.Image)
        Me.DigitButton0.Location = New System.Drawing.Point(940, 14)
        Me.DigitButton0.Name = App.StringTable.GetText(6592)
        Me.DigitButton0.Size = New System.Drawing.Size(60, 119)
        Me.DigitButton0.TabIndex = 272
        Me.DigitButton0.Tag = App.StringTable.GetText(6601)
        Me.DigitButton0.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(81, 14)
        Me.Button33.Name = App.StringTable.GetText(6604)
        Me.Button33.Size = New System.Drawing.Size(60, 60)
        Me.Button33.TabIndex = 296
        Me.Button33.Tag = App.StringTable.GetText(6621)
        Me.Button33.Text = App.StringTable.GetText(6621)
        Me.Button33.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClearButton.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearButton.Location = New System.Drawing.Point(940, 132)
        Me.ClearButton.Name = App.StringTable.GetText(6624)
        Me.ClearButton.Size = New System.Drawing.Size(60, 60)
        Me.ClearButton.TabIndex = 273
        Me.ClearButton.Tag = App.StringTable.GetText(6635)
        Me.ClearButton.Text = App.StringTable.GetText(6635)
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(435, 14)
        Me.Button11.Name = App.StringTable.GetText(6658)
        Me.Button11.Size = New System.Drawing.Size(60, 60)
        Me.Button11.TabIndex = 274
        Me.Button11.Tag = App.StringTable.GetText(6675)
        Me.Button11.Text = App.StringTable.GetText(6675)
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(439, 132)
        Me.Button13.Name = App.StringTable.GetText(6678)
        Me.Button13.Size = New System.Drawing.Size(132, 60)
        Me.Button13.TabIndex = 294
        Me.Button13.Tag = App.StringTable.GetText(6695)
        Me.Button13.Text = App.StringTable.GetText(6695)
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(494, 14)
        Me.Button10.Name = App.StringTable.GetText(6710)
        Me.Button10.Size = New System.Drawing.Size(60, 60)
        Me.Button10.TabIndex = 275
        Me.Button10.Tag = App.StringTable.GetText(6727)
        Me.Button10.Text = App.StringTable.GetText(6727)
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(199, 14)
        Me.Button14.Name = App.StringTable.GetText(6730)
        Me.Button14.Size = New System.Drawing.Size(60, 60)
        Me.Button14.TabIndex = 293
        Me.Button14.Tag = App.StringTable.GetText(6747)
        Me.Button14.Text = App.StringTable.GetText(6747)
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(612, 14)
        Me.Button9.Name = App.StringTable.GetText(6750)
        Me.Button9.Size = New System.Drawing.Size(141, 60)
        Me.Button9.TabIndex = 276
        Me.Button9.Tag = App.StringTable.GetText(6765)
        Me.Button9.Text = App.StringTable.GetText(6765)
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(380, 132)
        Me.Button15.Name = App.StringTable.GetText(6778)
        Me.Button15.Size = New System.Drawing.Size(60, 60)
        Me.Button15.TabIndex = 292
        Me.Button15.Tag = App.StringTable.GetText(6795)
        Me.Button15.Text = App.StringTable.GetText(6795)
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(321, 132)
        Me.Button16.Name = App.StringTable.GetText(6816)
        Me.Button16.Size = New System.Drawing.Size(60, 60)
        Me.Button16.TabIndex = 291
        Me.Button16.Tag = App.StringTable.GetText(6833)
        Me.Button16.Text = App.StringTable.GetText(6833)
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(262, 132)
        Me.Button17.Name = App.StringTable.GetText(6854)
        Me.Button17.Size = New System.Drawing.Size(60, 60)
        Me.Button17.TabIndex = 290
        Me.Button17.Tag = App.StringTable.GetText(6871)
        Me.Button17.Text = App.StringTable.GetText(6871)
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(570, 132)
        Me.Button5.Name = App.StringTable.GetText(6912)
        Me.Button5.Size = New System.Drawing.Size(60, 60)
        Me.Button5.TabIndex = 280
        Me.Button5.Tag = App.StringTable.GetText(6927)
        Me.Button5.Text = App.StringTable.GetText(6927)
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(629, 132)
        Me.Button2.Name = App.StringTable.GetText(6950)
        Me.Button2.Size = New System.Drawing.Size(60, 60)
        Me.Button2.TabIndex = 281
        Me.Button2.Tag = App.StringTable.GetText(5545)
        Me.Button2.Text = App.StringTable.GetText(5545)
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Location = New System.Drawing.Point(376, 14)
        Me.Button21.Name = App.StringTable.GetText(6985)
        Me.Button21.Size = New System.Drawing.Size(60, 60)
        Me.Button21.TabIndex = 282
        Me.Button21.Tag = App.StringTable.GetText(7002)
        Me.Button21.Text = App.StringTable.GetText(7002)
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Location = New System.Drawing.Point(317, 14)
        Me.Button22.Name = App.StringTable.GetText(7005)
        Me.Button22.Size = New System.Drawing.Size(60, 60)
        Me.Button22.TabIndex = 286
        Me.Button22.Tag = App.StringTable.GetText(7022)
        Me.Button22.Text = App.StringTable.GetText(7022)
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.Location = New System.Drawing.Point(688, 73)
        Me.Button34.Name = App.StringTable.GetText(7025)
        Me.Button34.Size = New System.Drawing.Size(65, 119)
        Me.Button34.TabIndex = 283
        Me.Button34.Tag = App.StringTable.GetText(7042)
        Me.Button34.Text = App.StringTable.GetText(7042)
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button35.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.Location = New System.Drawing.Point(258, 14)
        Me.Button35.Name = App.StringTable.GetText(7047)
        Me.Button35.Size = New System.Drawing.Size(60, 60)
        Me.Button35.TabIndex = 285
        Me.Button35.Tag = App.StringTable.GetText(7064)
        Me.Button35.Text = App.StringTable.GetText(7064)
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button36.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button36.Location = New System.Drawing.Point(553, 14)
        Me.Button36.Name = App.StringTable.GetText(7067)
        Me.Button36.Size = New System.Drawing.Size(60, 60)
        Me.Button36.TabIndex = 284
        Me.Button36.Tag = App.StringTable.GetText(7084)
        Me.Button36.Text = App.StringTable.GetText(7084)
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Location = New System.Drawing.Point(216, 73)
        Me.Button23.Name = App.StringTable.GetText(6077)
        Me.Button23.Size = New System.Drawing.Size(60, 60)
        Me.Button23.TabIndex = 306
        Me.Button23.Tag = App.StringTable.GetText(6094)
        Me.Button23.Text = App.StringTable.GetText(6094)
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Location = New System.Drawing.Point(39, 73)
        Me.Button29.Name = App.StringTable.GetText(6392)
        Me.Button29.Size = New System.Drawing.Size(60, 60)
        Me.Button29.TabIndex = 300
        Me.Button29.Tag = App.StringTable.GetText(6409)
        Me.Button29.Text = App.StringTable.GetText(6409)
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Location = New System.Drawing.Point(98, 73)
        Me.Button30.Name = App.StringTable.GetText(6445)
        Me.Button30.Size = New System.Drawing.Size(60, 60)
        Me.Button30.TabIndex = 299
        Me.Button30.Tag = App.StringTable.GetText(6462)
        Me.Button30.Text = App.StringTable.GetText(6462)
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.Location = New System.Drawing.Point(157, 73)
        Me.Button31.Name = App.StringTable.GetText(6498)
        Me.Button31.Size = New System.Drawing.Size(60, 60)
        Me.Button31.TabIndex = 298
        Me.Button31.Tag = App.StringTable.GetText(6515)
        Me.Button31.Text = App.StringTable.GetText(6515)
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(452, 73)
        Me.Button12.Name = App.StringTable.GetText(6638)
        Me.Button12.Size = New System.Drawing.Size(60, 60)
        Me.Button12.TabIndex = 295
        Me.Button12.Tag = App.StringTable.GetText(6655)
        Me.Button12.Text = App.StringTable.GetText(6655)
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(570, 73)
        Me.Button8.Name = App.StringTable.GetText(6798)
        Me.Button8.Size = New System.Drawing.Size(60, 60)
        Me.Button8.TabIndex = 277
        Me.Button8.Tag = App.StringTable.GetText(6813)
        Me.Button8.Text = App.StringTable.GetText(6813)
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(511, 73)
        Me.Button7.Name = App.StringTable.GetText(6836)
        Me.Button7.Size = New System.Drawing.Size(60, 60)
        Me.Button7.TabIndex = 278
        Me.Button7.Tag = App.StringTable.GetText(6851)
        Me.Button7.Text = App.StringTable.GetText(6851)
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(629, 73)
        Me.Button6.Name = App.StringTable.GetText(6874)
        Me.Button6.Size = New System.Drawing.Size(60, 60)
        Me.Button6.TabIndex = 279
        Me.Button6.Tag = App.StringTable.GetText(6889)
        Me.Button6.Text = App.StringTable.GetText(6889)
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(275, 73)
        Me.Button18.Name = App.StringTable.GetText(6892)
        Me.Button18.Size = New System.Drawing.Size(60, 60)
        Me.Button18.TabIndex = 289
        Me.Button18.Tag = App.StringTable.GetText(6909)
        Me.Button18.Text = App.StringTable.GetText(6909)
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(334, 73)
        Me.Button19.Name = App.StringTable.GetText(6930)
        Me.Button19.Size = New System.Drawing.Size(60, 60)
        Me.Button19.TabIndex = 288
        Me.Button19.Tag = App.StringTable.GetText(6947)
        Me.Button19.Text = App.StringTable.GetText(6947)
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font(App.StringTable.GetText(6036), 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Location = New System.Drawing.Point(393, 73)
        Me.Button20.Name = App.StringTable.GetText(6965)
        Me.Button20.Size = New System.Drawing.Size(60, 60)
        Me.Button20.TabIndex = 287
        Me.Button20.Tag = App.StringTable.GetText(6982)
        Me.Button20.Text = App.StringTable.GetText(6982)
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnCancelar)
        Me.Panel1.Controls.Add(Me.lb_contraseña)
        Me.Panel1.Controls.Add(Me.txtPW)
        Me.Panel1.Controls.Add(Me.bt_aceptarcontr)
        Me.Panel1.Location = New System.Drawing.Point(294, 185)
        Me.Panel1.Name = App.StringTable.GetText(5565)
        Me.Panel1.Size = New System.Drawing.Size(413, 174)
        Me.Panel1.TabIndex = 363
        '
        'btnCancelar
        '
        Me.btnCancelar.BackColor = System.Drawing.Color.NavajoWhite
        Me.btnCancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancelar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btnCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancelar.Font = New System.Drawing.Font(App.StringTable.GetText(42), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.ForeColor = System.Drawing.Color.Black
        Me.btnCancelar.Image = CType(resources.GetObject(App.StringTable.GetText(67942)), System.Drawing.Image)
        Me.btnCancelar.Location = New System.Drawing.Point(79, 86)
        Me.btnCancelar.Name = App.StringTable.GetText(67977)
        Me.btnCancelar.Size = New System.Drawing.Size(125, 60)
        Me.btnCancelar.TabIndex = 240
        Me.btnCancelar.Text = App.StringTable.GetText(1823)
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancelar.UseVisualStyleBackColor = False
        '
        'lb_contraseña
        '
        Me.lb_contraseña.Font = New System.Drawing.Font(App.StringTable.GetText(42), 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_contraseña.Location = New System.Drawing.Point(-1, 10)
        Me.lb_contraseña.Name = App.StringTable.GetText(68000)
        Me.lb_contraseña.Size = New System.Drawing.Size(413, 23)
        Me.lb_contraseña.TabIndex = 237
        Me.lb_contraseña.Text = App.StringTable.GetText(68027)
        Me.lb_contraseña.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPW
        '
        Me.txtPW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPW.Font = New System.Drawing.Font(App.StringTable.GetText(42), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPW.Location = New System.Drawing.Point(81, 47)
        Me.txtPW.Name = App.StringTable.GetText(68048)
        Me.txtPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPW.Size = New System.Drawing.Size(249, 24)
        Me.txtPW.TabIndex = 238
        '
        'bt_aceptarcontr
        '
        Me.bt_aceptarcontr.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_aceptarcontr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_aceptarcontr.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_aceptarcontr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_aceptarcontr.Font = New System.Drawing.Font(App.StringTable.GetText(42), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_aceptarcontr.ForeColor = System.Drawing.Color.Black
        Me.bt_aceptarcontr.Image = CType(resources.GetObject(App.StringTable.GetText(68059)), System.Drawing.Image)
        Me.bt_aceptarcontr.Location = New System.Drawing.Point(205, 86)
        Me.bt_aceptarcontr.Name = App.StringTable.GetText(68102)
        Me.bt_aceptarcontr.Size = New System.Drawing.Size(125, 60)
        Me.bt_aceptarcontr.TabIndex = 239
        Me.bt_aceptarcontr.Text = App.StringTable.GetText(1742)
        Me.bt_aceptarcontr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_aceptarcontr.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_aceptarcontr.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font(App.StringTable.GetText(42), 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(237, 31)
        Me.Label9.Name = App.StringTable.GetText(7792)
        Me.Label9.Size = New System.Drawing.Size(535, 64)
        Me.Label9.TabIndex = 263
        Me.Label9.Text = App.StringTable.GetText(68133)
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrPanelDirector
        '
        Me.tmrPanelDirector.Interval = 10
        '
        'lblFallo
        '
        Me.lblFallo.Font = New System.Drawing.Font(App.StringTable.GetText(42), 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFallo.Location = New System.Drawing.Point(237, 395)
        Me.lblFallo.Name = App.StringTable.GetText(68190)
        Me.lblFallo.Size = New System.Drawing.Size(535, 64)
        Me.lblFallo.TabIndex = 366
        Me.lblFallo.Text = App.StringTable.GetText(68207)
        Me.lblFallo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFallo.Visible = False
        '
        'frmDirector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 768)
        Me.Controls.Add(Me.Panel_movil_Director)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = App.StringTable.GetText(68250)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = App.StringTable.GetText(68250)
        Me.Panel_movil_Director.ResumeLayout(False)
        Me.PanelTeclado.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel_movil_Director As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents tmrPanelDirector As Timer
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lb_contraseña As Label
    Friend WithEvents txtPW As TextBox
    Friend WithEvents bt_aceptarcontr As Button
    Friend WithEvents btnCancelar As Button
    Friend WithEvents PanelTeclado As Panel
    Friend WithEvents DigitButton8 As Button
    Friend WithEvents Button24 As Button
    Friend WithEvents DigitButton9 As Button
    Friend WithEvents Button25 As Button
    Friend WithEvents DigitButton6 As Button
    Friend WithEvents Button26 As Button
    Friend WithEvents DigitButton5 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents DigitButton4 As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents DigitButton1 As Button
    Friend WithEvents DigitButton2 As Button
    Friend WithEvents DigitButton3 As Button
    Friend WithEvents DigitButton7 As Button
    Friend WithEvents Button32 As Button
    Friend WithEvents DigitButton0 As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents ClearButton As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button34 As Button
    Friend WithEvents Button35 As Button
    Friend WithEvents Button36 As Button
    Friend WithEvents Button23 As Button
    Friend WithEvents Button29 As Button
    Friend WithEvents Button30 As Button
    Friend WithEvents Button31 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents lblFallo As Label
End Class
