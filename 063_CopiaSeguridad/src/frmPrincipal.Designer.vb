<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.Panel_restaurar = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblUltimoRect = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtNumRectInicial = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lb_ultimonumero = New System.Windows.Forms.Label()
        Me.txtNumFacInicial = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_cancelar = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.bt_aceptar = New System.Windows.Forms.Button()
        Me.lb_sto2 = New System.Windows.Forms.Label()
        Me.lb_stopaneles = New System.Windows.Forms.Label()
        Me.panel_copia = New System.Windows.Forms.Panel()
        Me.bt_hacercopia = New System.Windows.Forms.Button()
        Me.bt_restaurarcopia = New System.Windows.Forms.Button()
        Me.MarcoSolvermedia1 = New MarcoSolvermedia.MarcoSolvermedia()
        Me.SeparacionInferior = New System.Windows.Forms.Panel()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.SeparacionSuperior = New System.Windows.Forms.Panel()
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.PanelFondo.SuspendLayout()
        Me.Panel_restaurar.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.panel_copia.SuspendLayout()
        Me.SeparacionInferior.SuspendLayout()
        Me.SeparacionSuperior.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.Panel_restaurar)
        Me.PanelFondo.Controls.Add(Me.lb_sto2)
        Me.PanelFondo.Controls.Add(Me.lb_stopaneles)
        Me.PanelFondo.Controls.Add(Me.panel_copia)
        Me.PanelFondo.Controls.Add(Me.SeparacionInferior)
        Me.PanelFondo.Controls.Add(Me.SeparacionSuperior)
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1024, 768)
        Me.PanelFondo.TabIndex = 0
        '
        'Panel_restaurar
        '
        Me.Panel_restaurar.Controls.Add(Me.GroupBox1)
        Me.Panel_restaurar.Controls.Add(Me.Label1)
        Me.Panel_restaurar.Controls.Add(Me.bt_cancelar)
        Me.Panel_restaurar.Controls.Add(Me.Label8)
        Me.Panel_restaurar.Controls.Add(Me.bt_aceptar)
        Me.Panel_restaurar.Location = New System.Drawing.Point(389, 206)
        Me.Panel_restaurar.Name = "Panel_restaurar"
        Me.Panel_restaurar.Size = New System.Drawing.Size(616, 365)
        Me.Panel_restaurar.TabIndex = 240
        Me.Panel_restaurar.TabStop = False
        Me.Panel_restaurar.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblUltimoRect)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.txtNumRectInicial)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.lb_ultimonumero)
        Me.GroupBox1.Controls.Add(Me.txtNumFacInicial)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 134)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(561, 144)
        Me.GroupBox1.TabIndex = 241
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'lblUltimoRect
        '
        Me.lblUltimoRect.BackColor = System.Drawing.Color.Transparent
        Me.lblUltimoRect.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUltimoRect.ForeColor = System.Drawing.Color.Black
        Me.lblUltimoRect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUltimoRect.Location = New System.Drawing.Point(6, 54)
        Me.lblUltimoRect.Name = "lblUltimoRect"
        Me.lblUltimoRect.Size = New System.Drawing.Size(201, 19)
        Me.lblUltimoRect.TabIndex = 153
        Me.lblUltimoRect.Text = "Ultimo número "
        Me.lblUltimoRect.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.NavajoWhite
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(409, 44)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 60)
        Me.Button1.TabIndex = 239
        Me.Button1.Text = "Ver CONV"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txtNumRectInicial
        '
        Me.txtNumRectInicial.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNumRectInicial.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNumRectInicial.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRectInicial.ForeColor = System.Drawing.Color.Black
        Me.txtNumRectInicial.Location = New System.Drawing.Point(283, 85)
        Me.txtNumRectInicial.Name = "txtNumRectInicial"
        Me.txtNumRectInicial.Size = New System.Drawing.Size(71, 19)
        Me.txtNumRectInicial.TabIndex = 154
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(171, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 19)
        Me.Label6.TabIndex = 152
        Me.Label6.Text = "PRIMER RECTIFICATIVO"
        '
        'lb_ultimonumero
        '
        Me.lb_ultimonumero.BackColor = System.Drawing.Color.Transparent
        Me.lb_ultimonumero.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_ultimonumero.ForeColor = System.Drawing.Color.Black
        Me.lb_ultimonumero.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lb_ultimonumero.Location = New System.Drawing.Point(6, 88)
        Me.lb_ultimonumero.Name = "lb_ultimonumero"
        Me.lb_ultimonumero.Size = New System.Drawing.Size(201, 19)
        Me.lb_ultimonumero.TabIndex = 150
        Me.lb_ultimonumero.Text = "Ultimo número "
        Me.lb_ultimonumero.Visible = False
        '
        'txtNumFacInicial
        '
        Me.txtNumFacInicial.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.txtNumFacInicial.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNumFacInicial.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumFacInicial.ForeColor = System.Drawing.Color.Black
        Me.txtNumFacInicial.Location = New System.Drawing.Point(283, 51)
        Me.txtNumFacInicial.Name = "txtNumFacInicial"
        Me.txtNumFacInicial.Size = New System.Drawing.Size(71, 19)
        Me.txtNumFacInicial.TabIndex = 151
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(171, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 19)
        Me.Label4.TabIndex = 149
        Me.Label4.Text = "PRIMERA FACTURA"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Transparent
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(6, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(549, 25)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Para poder continuar la facturación por el programa debe de indicar a partir de q" & _
    "ué numeración debe que comenzar."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Transparent
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(12, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(549, 35)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Se ha detectado que es su primera copia de seguridad en esta sucursal, por lo tan" & _
    "to deberá de indicarnos cuál es el siguiente número de factura con el que deberá" & _
    " de seguir el programa a partir de ahora."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("MS Reference Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Transparent
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(34, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(535, 41)
        Me.Label1.TabIndex = 240
        Me.Label1.Text = "PRIMERA COPIA FUERA DE SUS INSTALACIONES"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt_cancelar
        '
        Me.bt_cancelar.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_cancelar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cancelar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_cancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_cancelar.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_cancelar.ForeColor = System.Drawing.Color.Black
        Me.bt_cancelar.Image = CType(resources.GetObject("bt_cancelar.Image"), System.Drawing.Image)
        Me.bt_cancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_cancelar.Location = New System.Drawing.Point(91, 284)
        Me.bt_cancelar.Name = "bt_cancelar"
        Me.bt_cancelar.Size = New System.Drawing.Size(225, 60)
        Me.bt_cancelar.TabIndex = 239
        Me.bt_cancelar.Text = "Cancelar"
        Me.bt_cancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_cancelar.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("MS Reference Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Transparent
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(37, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(535, 69)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Debe de preparar el disquete o memoria USB con la que desea realizar la copia y l" & _
    "uego presionar aceptar."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt_aceptar
        '
        Me.bt_aceptar.BackColor = System.Drawing.Color.NavajoWhite
        Me.bt_aceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_aceptar.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.bt_aceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_aceptar.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_aceptar.ForeColor = System.Drawing.Color.Black
        Me.bt_aceptar.Image = CType(resources.GetObject("bt_aceptar.Image"), System.Drawing.Image)
        Me.bt_aceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_aceptar.Location = New System.Drawing.Point(315, 284)
        Me.bt_aceptar.Name = "bt_aceptar"
        Me.bt_aceptar.Size = New System.Drawing.Size(225, 60)
        Me.bt_aceptar.TabIndex = 238
        Me.bt_aceptar.Text = "Aceptar"
        Me.bt_aceptar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_aceptar.UseVisualStyleBackColor = False
        '
        'lb_sto2
        '
        Me.lb_sto2.AutoSize = True
        Me.lb_sto2.Location = New System.Drawing.Point(137, 185)
        Me.lb_sto2.Name = "lb_sto2"
        Me.lb_sto2.Size = New System.Drawing.Size(86, 13)
        Me.lb_sto2.TabIndex = 14
        Me.lb_sto2.Text = "____________"
        Me.lb_sto2.Visible = False
        '
        'lb_stopaneles
        '
        Me.lb_stopaneles.AutoSize = True
        Me.lb_stopaneles.Location = New System.Drawing.Point(182, 185)
        Me.lb_stopaneles.Name = "lb_stopaneles"
        Me.lb_stopaneles.Size = New System.Drawing.Size(86, 13)
        Me.lb_stopaneles.TabIndex = 5
        Me.lb_stopaneles.Text = "____________"
        Me.lb_stopaneles.Visible = False
        '
        'panel_copia
        '
        Me.panel_copia.Controls.Add(Me.bt_hacercopia)
        Me.panel_copia.Controls.Add(Me.bt_restaurarcopia)
        Me.panel_copia.Controls.Add(Me.MarcoSolvermedia1)
        Me.panel_copia.Location = New System.Drawing.Point(185, 185)
        Me.panel_copia.Name = "panel_copia"
        Me.panel_copia.Size = New System.Drawing.Size(616, 365)
        Me.panel_copia.TabIndex = 4
        '
        'bt_hacercopia
        '
        Me.bt_hacercopia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_hacercopia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_hacercopia.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_hacercopia.Image = CType(resources.GetObject("bt_hacercopia.Image"), System.Drawing.Image)
        Me.bt_hacercopia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_hacercopia.Location = New System.Drawing.Point(98, 94)
        Me.bt_hacercopia.Name = "bt_hacercopia"
        Me.bt_hacercopia.Size = New System.Drawing.Size(399, 79)
        Me.bt_hacercopia.TabIndex = 2
        Me.bt_hacercopia.Text = "      Hacer una copia"
        Me.bt_hacercopia.UseVisualStyleBackColor = True
        '
        'bt_restaurarcopia
        '
        Me.bt_restaurarcopia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_restaurarcopia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_restaurarcopia.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_restaurarcopia.Image = CType(resources.GetObject("bt_restaurarcopia.Image"), System.Drawing.Image)
        Me.bt_restaurarcopia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_restaurarcopia.Location = New System.Drawing.Point(98, 197)
        Me.bt_restaurarcopia.Name = "bt_restaurarcopia"
        Me.bt_restaurarcopia.Size = New System.Drawing.Size(399, 79)
        Me.bt_restaurarcopia.TabIndex = 3
        Me.bt_restaurarcopia.Text = "  Restaurar una copia"
        Me.bt_restaurarcopia.UseVisualStyleBackColor = True
        '
        'MarcoSolvermedia1
        '
        Me.MarcoSolvermedia1.AutoSize = True
        Me.MarcoSolvermedia1.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.MarcoSolvermedia1.ColorFondo = System.Drawing.Color.White
        Me.MarcoSolvermedia1.ColorMarco = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.MarcoSolvermedia1.Location = New System.Drawing.Point(68, 48)
        Me.MarcoSolvermedia1.Margin = New System.Windows.Forms.Padding(0)
        Me.MarcoSolvermedia1.Name = "MarcoSolvermedia1"
        Me.MarcoSolvermedia1.Size = New System.Drawing.Size(469, 274)
        Me.MarcoSolvermedia1.TabIndex = 4
        Me.MarcoSolvermedia1.Tag = "N"
        '
        'SeparacionInferior
        '
        Me.SeparacionInferior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionInferior.Controls.Add(Me.BotonAyuda1)
        Me.SeparacionInferior.Controls.Add(Me.bt_salir)
        Me.SeparacionInferior.Location = New System.Drawing.Point(0, 690)
        Me.SeparacionInferior.Name = "SeparacionInferior"
        Me.SeparacionInferior.Size = New System.Drawing.Size(1024, 70)
        Me.SeparacionInferior.TabIndex = 1
        '
        'BotonAyuda1
        '
        Me.BotonAyuda1.Location = New System.Drawing.Point(18, 5)
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.Size = New System.Drawing.Size(72, 60)
        Me.BotonAyuda1.TabIndex = 237
        Me.BotonAyuda1.WebAyuda = "Copia_Seguridad.htm"
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("MS Reference Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir.Location = New System.Drawing.Point(185, 5)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(616, 60)
        Me.bt_salir.TabIndex = 236
        Me.bt_salir.Text = "Salir"
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = True
        '
        'SeparacionSuperior
        '
        Me.SeparacionSuperior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionSuperior.Controls.Add(Me.LineaHorizontal1)
        Me.SeparacionSuperior.Controls.Add(Me.PictureBox2)
        Me.SeparacionSuperior.Controls.Add(Me.Label19)
        Me.SeparacionSuperior.Controls.Add(Me.Bandera)
        Me.SeparacionSuperior.Location = New System.Drawing.Point(0, 0)
        Me.SeparacionSuperior.Name = "SeparacionSuperior"
        Me.SeparacionSuperior.Size = New System.Drawing.Size(1024, 70)
        Me.SeparacionSuperior.TabIndex = 0
        '
        'LineaHorizontal1
        '
        Me.LineaHorizontal1.BackColor = System.Drawing.Color.Transparent
        Me.LineaHorizontal1.ColorLinea = System.Drawing.Color.WhiteSmoke
        Me.LineaHorizontal1.Location = New System.Drawing.Point(0, 69)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.Size = New System.Drawing.Size(1024, 1)
        Me.LineaHorizontal1.TabIndex = 15
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(5, 17)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 200
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = ""
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS Reference Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(52, 27)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(245, 29)
        Me.Label19.TabIndex = 199
        Me.Label19.Tag = ""
        Me.Label19.Text = "Copia de seguridad"
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(982, 3)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(23, 18)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bandera.TabIndex = 20
        Me.Bandera.TabStop = False
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.PanelFondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrincipal"
        Me.Text = "Copia de seguridad"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelFondo.ResumeLayout(False)
        Me.PanelFondo.PerformLayout()
        Me.Panel_restaurar.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.panel_copia.ResumeLayout(False)
        Me.panel_copia.PerformLayout()
        Me.SeparacionInferior.ResumeLayout(False)
        Me.SeparacionSuperior.ResumeLayout(False)
        Me.SeparacionSuperior.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents SeparacionInferior As System.Windows.Forms.Panel
    Friend WithEvents SeparacionSuperior As System.Windows.Forms.Panel
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents bt_restaurarcopia As System.Windows.Forms.Button
    Friend WithEvents bt_hacercopia As System.Windows.Forms.Button
    Friend WithEvents panel_copia As System.Windows.Forms.Panel
    Friend WithEvents MarcoSolvermedia1 As MarcoSolvermedia.MarcoSolvermedia
    Friend WithEvents lb_stopaneles As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lb_sto2 As System.Windows.Forms.Label
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents bt_cancelar As System.Windows.Forms.Button
    Friend WithEvents bt_aceptar As System.Windows.Forms.Button
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents Panel_restaurar As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblUltimoRect As System.Windows.Forms.Label
    Friend WithEvents txtNumRectInicial As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lb_ultimonumero As System.Windows.Forms.Label
    Friend WithEvents txtNumFacInicial As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
