<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPresentacionNube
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPresentacionNube))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdVolverAAccess = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtServer = New System.Windows.Forms.TextBox()
        Me.frConfInicial = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.frError = New System.Windows.Forms.Panel()
        Me.cmdVolverAIntentar = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.frPanel2 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblcontraseña2 = New System.Windows.Forms.Label()
        Me.txt_Contraseña2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_Contraseña = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblEmail1 = New System.Windows.Forms.Label()
        Me.lblEmail2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_Email = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_email2 = New System.Windows.Forms.TextBox()
        Me.cmdAlta = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.frPanel1 = New System.Windows.Forms.Panel()
        Me.picImgNube1 = New System.Windows.Forms.PictureBox()
        Me.picImgNube2 = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.picImgNube3 = New System.Windows.Forms.PictureBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.frPanelUsuarioNuevo = New System.Windows.Forms.Panel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.frPanel0 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdLogin = New System.Windows.Forms.Button()
        Me.cmdRegistro = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.tmrNubes = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2.SuspendLayout()
        Me.frConfInicial.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frError.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.frPanel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.frPanel1.SuspendLayout()
        CType(Me.picImgNube1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImgNube2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picImgNube3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frPanelUsuarioNuevo.SuspendLayout()
        Me.frPanel0.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtServer)
        Me.Panel2.Location = New System.Drawing.Point(-2, 632)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1020, 109)
        Me.Panel2.TabIndex = 9
        '
        'cmdVolverAAccess
        '
        Me.cmdVolverAAccess.BackColor = System.Drawing.Color.White
        Me.cmdVolverAAccess.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdVolverAAccess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVolverAAccess.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVolverAAccess.Image = CType(resources.GetObject("cmdVolverAAccess.Image"), System.Drawing.Image)
        Me.cmdVolverAAccess.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdVolverAAccess.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.cmdVolverAAccess.Location = New System.Drawing.Point(705, 77)
        Me.cmdVolverAAccess.Name = "cmdVolverAAccess"
        Me.cmdVolverAAccess.Size = New System.Drawing.Size(312, 47)
        Me.cmdVolverAAccess.TabIndex = 749
        Me.cmdVolverAAccess.Text = "Access 2016"
        Me.cmdVolverAAccess.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(349, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 16)
        Me.Label8.TabIndex = 750
        Me.Label8.Text = "Servidor:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Visible = False
        '
        'txtServer
        '
        Me.txtServer.BackColor = System.Drawing.Color.Silver
        Me.txtServer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtServer.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServer.ForeColor = System.Drawing.Color.Silver
        Me.txtServer.Location = New System.Drawing.Point(437, 50)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(311, 20)
        Me.txtServer.TabIndex = 0
        Me.txtServer.Text = "servidor01.example"
        Me.txtServer.Visible = False
        '
        'frConfInicial
        '
        Me.frConfInicial.BackColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.frConfInicial.Controls.Add(Me.PictureBox1)
        Me.frConfInicial.Controls.Add(Me.frError)
        Me.frConfInicial.Controls.Add(Me.Panel1)
        Me.frConfInicial.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.frConfInicial.Location = New System.Drawing.Point(-1, 109)
        Me.frConfInicial.Name = "frConfInicial"
        Me.frConfInicial.Size = New System.Drawing.Size(1020, 523)
        Me.frConfInicial.TabIndex = 8
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1018, 155)
        Me.PictureBox1.TabIndex = 744
        Me.PictureBox1.TabStop = False
        '
        'frError
        '
        Me.frError.BackColor = System.Drawing.Color.Gainsboro
        Me.frError.Controls.Add(Me.cmdVolverAIntentar)
        Me.frError.Controls.Add(Me.Label34)
        Me.frError.Controls.Add(Me.Label33)
        Me.frError.Controls.Add(Me.Label32)
        Me.frError.Controls.Add(Me.Label37)
        Me.frError.Location = New System.Drawing.Point(919, 164)
        Me.frError.Name = "frError"
        Me.frError.Size = New System.Drawing.Size(793, 356)
        Me.frError.TabIndex = 745
        Me.frError.Visible = False
        '
        'cmdVolverAIntentar
        '
        Me.cmdVolverAIntentar.BackColor = System.Drawing.Color.White
        Me.cmdVolverAIntentar.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdVolverAIntentar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVolverAIntentar.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVolverAIntentar.Image = CType(resources.GetObject("cmdVolverAIntentar.Image"), System.Drawing.Image)
        Me.cmdVolverAIntentar.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdVolverAIntentar.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.cmdVolverAIntentar.Location = New System.Drawing.Point(216, 252)
        Me.cmdVolverAIntentar.Name = "cmdVolverAIntentar"
        Me.cmdVolverAIntentar.Size = New System.Drawing.Size(360, 39)
        Me.cmdVolverAIntentar.TabIndex = 748
        Me.cmdVolverAIntentar.Text = "&Volver a Intentar"
        Me.cmdVolverAIntentar.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.Label34.Location = New System.Drawing.Point(35, 189)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(730, 42)
        Me.Label34.TabIndex = 747
        Me.Label34.Text = "Ha ocurrido el problema y si vuelve a aparecer pongase en contacto con el soporte " &
    "de Sistemas Modelo S.A."
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.Label33.Location = New System.Drawing.Point(35, 153)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(730, 42)
        Me.Label33.TabIndex = 746
        Me.Label33.Text = "seria recomendable que estuviera atento para ver los próximos mensajes de actuali" &
    "zación."
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.Label32.Location = New System.Drawing.Point(35, 116)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(730, 42)
        Me.Label32.TabIndex = 745
        Me.Label32.Text = "No se ha podido conectar la Interface que gestiona el Acceso a Datos y su equipis" &
    "mo resolverá este incidente tan pronto sea posible. Por si este es el caso, "
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.Label37.Location = New System.Drawing.Point(28, 35)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(730, 81)
        Me.Label37.TabIndex = 21
        Me.Label37.Text = "Ahora no se puede acceder al Aplicativo de Sistemas Modelo S.A."
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.frPanel2)
        Me.Panel1.Controls.Add(Me.frPanel1)
        Me.Panel1.Controls.Add(Me.frPanelUsuarioNuevo)
        Me.Panel1.Controls.Add(Me.frPanel0)
        Me.Panel1.Location = New System.Drawing.Point(127, 161)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(786, 356)
        Me.Panel1.TabIndex = 0
        '
        'frPanel2
        '
        Me.frPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.frPanel2.Controls.Add(Me.GroupBox3)
        Me.frPanel2.Controls.Add(Me.GroupBox2)
        Me.frPanel2.Controls.Add(Me.cmdAlta)
        Me.frPanel2.Controls.Add(Me.Label10)
        Me.frPanel2.Controls.Add(Me.Label2)
        Me.frPanel2.Location = New System.Drawing.Point(427, 278)
        Me.frPanel2.Name = "frPanel2"
        Me.frPanel2.Size = New System.Drawing.Size(70, 77)
        Me.frPanel2.TabIndex = 1
        Me.frPanel2.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.lblcontraseña2)
        Me.GroupBox3.Controls.Add(Me.txt_Contraseña2)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txt_Contraseña)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(23, 160)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(756, 106)
        Me.GroupBox3.TabIndex = 745
        Me.GroupBox3.TabStop = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Calibri", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(504, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(236, 20)
        Me.Label5.TabIndex = 745
        Me.Label5.Text = "debes poner 8 caracteres como mínimo."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblcontraseña2
        '
        Me.lblcontraseña2.Font = New System.Drawing.Font("Calibri", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcontraseña2.Location = New System.Drawing.Point(504, 66)
        Me.lblcontraseña2.Name = "lblcontraseña2"
        Me.lblcontraseña2.Size = New System.Drawing.Size(134, 20)
        Me.lblcontraseña2.TabIndex = 744
        Me.lblcontraseña2.Text = "No coinciden."
        Me.lblcontraseña2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblcontraseña2.Visible = False
        '
        'txt_Contraseña2
        '
        Me.txt_Contraseña2.BackColor = System.Drawing.Color.White
        Me.txt_Contraseña2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Contraseña2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Contraseña2.Location = New System.Drawing.Point(272, 65)
        Me.txt_Contraseña2.MaxLength = 8
        Me.txt_Contraseña2.Name = "txt_Contraseña2"
        Me.txt_Contraseña2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_Contraseña2.ReadOnly = True
        Me.txt_Contraseña2.Size = New System.Drawing.Size(227, 20)
        Me.txt_Contraseña2.TabIndex = 743
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(193, 31)
        Me.Label6.TabIndex = 742
        Me.Label6.Text = "Vuelva a introducir la nueva contraseña:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Contraseña
        '
        Me.txt_Contraseña.BackColor = System.Drawing.Color.White
        Me.txt_Contraseña.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Contraseña.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Contraseña.Location = New System.Drawing.Point(272, 24)
        Me.txt_Contraseña.MaxLength = 8
        Me.txt_Contraseña.Name = "txt_Contraseña"
        Me.txt_Contraseña.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_Contraseña.ReadOnly = True
        Me.txt_Contraseña.Size = New System.Drawing.Size(227, 20)
        Me.txt_Contraseña.TabIndex = 736
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(178, 43)
        Me.Label3.TabIndex = 735
        Me.Label3.Text = "Introduzca la nueva contraseña:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblEmail1)
        Me.GroupBox2.Controls.Add(Me.lblEmail2)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txt_Email)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txt_email2)
        Me.GroupBox2.Location = New System.Drawing.Point(23, 51)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(756, 103)
        Me.GroupBox2.TabIndex = 742
        Me.GroupBox2.TabStop = False
        '
        'lblEmail1
        '
        Me.lblEmail1.Font = New System.Drawing.Font("Calibri", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail1.Location = New System.Drawing.Point(593, 18)
        Me.lblEmail1.Name = "lblEmail1"
        Me.lblEmail1.Size = New System.Drawing.Size(152, 27)
        Me.lblEmail1.TabIndex = 745
        Me.lblEmail1.Text = "El nombre de correo electrónico no tiene un formato válido."
        Me.lblEmail1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEmail1.Visible = False
        '
        'lblEmail2
        '
        Me.lblEmail2.Font = New System.Drawing.Font("Calibri", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail2.Location = New System.Drawing.Point(590, 46)
        Me.lblEmail2.Name = "lblEmail2"
        Me.lblEmail2.Size = New System.Drawing.Size(137, 49)
        Me.lblEmail2.TabIndex = 741
        Me.lblEmail2.Text = "Los campos correo electrónico y su confirmación no coinciden."
        Me.lblEmail2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEmail2.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(203, 16)
        Me.Label7.TabIndex = 737
        Me.Label7.Text = "Correo electrónico actual:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Email
        '
        Me.txt_Email.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Email.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Email.Location = New System.Drawing.Point(272, 19)
        Me.txt_Email.MaxLength = 320
        Me.txt_Email.Name = "txt_Email"
        Me.txt_Email.Size = New System.Drawing.Size(311, 20)
        Me.txt_Email.TabIndex = 738
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(239, 16)
        Me.Label4.TabIndex = 739
        Me.Label4.Text = "Repita el correo Electrónico:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_email2
        '
        Me.txt_email2.BackColor = System.Drawing.Color.White
        Me.txt_email2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_email2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_email2.Location = New System.Drawing.Point(272, 63)
        Me.txt_email2.MaxLength = 320
        Me.txt_email2.Name = "txt_email2"
        Me.txt_email2.ReadOnly = True
        Me.txt_email2.Size = New System.Drawing.Size(311, 20)
        Me.txt_email2.TabIndex = 740
        '
        'cmdAlta
        '
        Me.cmdAlta.BackColor = System.Drawing.Color.White
        Me.cmdAlta.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdAlta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAlta.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlta.Image = CType(resources.GetObject("cmdAlta.Image"), System.Drawing.Image)
        Me.cmdAlta.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAlta.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.cmdAlta.Location = New System.Drawing.Point(419, 313)
        Me.cmdAlta.Name = "cmdAlta"
        Me.cmdAlta.Size = New System.Drawing.Size(360, 39)
        Me.cmdAlta.TabIndex = 753
        Me.cmdAlta.Text = "&Volver a Intentar"
        Me.cmdAlta.UseVisualStyleBackColor = False
        Me.cmdAlta.Visible = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(31, 270)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(748, 37)
        Me.Label10.TabIndex = 747
        Me.Label10.Text = "Indíquenos su correo-e de trabajo, de esta forma le daremos un acceso más rápido a" &
    " nuestro aplicativo. Si lo desea puede rellenar lo anterior más adelante."
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.Label2.Location = New System.Drawing.Point(29, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(730, 29)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Registro"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frPanel1
        '
        Me.frPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.frPanel1.Controls.Add(Me.picImgNube1)
        Me.frPanel1.Controls.Add(Me.picImgNube2)
        Me.frPanel1.Controls.Add(Me.Button3)
        Me.frPanel1.Controls.Add(Me.picImgNube3)
        Me.frPanel1.Controls.Add(Me.Label30)
        Me.frPanel1.Controls.Add(Me.Label29)
        Me.frPanel1.Controls.Add(Me.Label28)
        Me.frPanel1.Controls.Add(Me.Label27)
        Me.frPanel1.Controls.Add(Me.Label26)
        Me.frPanel1.Controls.Add(Me.Label25)
        Me.frPanel1.Controls.Add(Me.Label24)
        Me.frPanel1.Controls.Add(Me.Label23)
        Me.frPanel1.Controls.Add(Me.Label22)
        Me.frPanel1.Controls.Add(Me.Label21)
        Me.frPanel1.Controls.Add(Me.Label20)
        Me.frPanel1.Controls.Add(Me.Label19)
        Me.frPanel1.Controls.Add(Me.Label18)
        Me.frPanel1.Controls.Add(Me.Label1)
        Me.frPanel1.Location = New System.Drawing.Point(248, 281)
        Me.frPanel1.Name = "frPanel1"
        Me.frPanel1.Size = New System.Drawing.Size(123, 75)
        Me.frPanel1.TabIndex = 0
        Me.frPanel1.Visible = False
        '
        'picImgNube1
        '
        Me.picImgNube1.Image = CType(resources.GetObject("picImgNube1.Image"), System.Drawing.Image)
        Me.picImgNube1.Location = New System.Drawing.Point(542, 61)
        Me.picImgNube1.Name = "picImgNube1"
        Me.picImgNube1.Size = New System.Drawing.Size(210, 210)
        Me.picImgNube1.TabIndex = 755
        Me.picImgNube1.TabStop = False
        '
        'picImgNube2
        '
        Me.picImgNube2.Image = CType(resources.GetObject("picImgNube2.Image"), System.Drawing.Image)
        Me.picImgNube2.Location = New System.Drawing.Point(524, 79)
        Me.picImgNube2.Name = "picImgNube2"
        Me.picImgNube2.Size = New System.Drawing.Size(210, 210)
        Me.picImgNube2.TabIndex = 754
        Me.picImgNube2.TabStop = False
        Me.picImgNube2.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.Button3.Location = New System.Drawing.Point(517, 308)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(257, 39)
        Me.Button3.TabIndex = 753
        Me.Button3.Text = "&Volver a Intentar"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'picImgNube3
        '
        Me.picImgNube3.Image = CType(resources.GetObject("picImgNube3.Image"), System.Drawing.Image)
        Me.picImgNube3.Location = New System.Drawing.Point(503, 93)
        Me.picImgNube3.Name = "picImgNube3"
        Me.picImgNube3.Size = New System.Drawing.Size(210, 210)
        Me.picImgNube3.TabIndex = 14
        Me.picImgNube3.TabStop = False
        Me.picImgNube3.Visible = False
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(12, 270)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(35, 31)
        Me.Label30.TabIndex = 13
        Me.Label30.Text = "13"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(12, 241)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(35, 31)
        Me.Label29.TabIndex = 12
        Me.Label29.Text = "12"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(12, 204)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(35, 31)
        Me.Label28.TabIndex = 11
        Me.Label28.Text = "11"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(12, 161)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(35, 31)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "10"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(12, 112)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(35, 31)
        Me.Label26.TabIndex = 9
        Me.Label26.Text = "9"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(12, 80)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 31)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "8"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(42, 18)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(449, 31)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "Aplicativo web disponible para tablets y teléfonos móviles."
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(44, 267)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(467, 37)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Todas las transacciones generan un Movimiento de Inventario."
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(44, 246)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(467, 24)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Múltiples oficinas y divisas."
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(44, 197)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(467, 47)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "No es necesaria la inversión en servidores, instalaciones, hardware o software."
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(44, 153)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(467, 47)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Todos los datos almacenados en los servidores del centro de datos de nuestro &uac" &
    "ute; Microsoft Azure."
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(44, 106)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(467, 59)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Coste bajo en almacenamiento, por el cual la empresa sólo debe pagar exactamente " &
    "lo que va a usar."
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(44, 86)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(449, 27)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Disponibilidad en cualquier momento y desde cualquier lugar."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(44, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(449, 31)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Al estar en Microsoft Azure podremos ayudarle desde cualquier parte del mundo."
        '
        'frPanelUsuarioNuevo
        '
        Me.frPanelUsuarioNuevo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.frPanelUsuarioNuevo.Controls.Add(Me.Button5)
        Me.frPanelUsuarioNuevo.Controls.Add(Me.Label13)
        Me.frPanelUsuarioNuevo.Controls.Add(Me.Label11)
        Me.frPanelUsuarioNuevo.Location = New System.Drawing.Point(570, 299)
        Me.frPanelUsuarioNuevo.Name = "frPanelUsuarioNuevo"
        Me.frPanelUsuarioNuevo.Size = New System.Drawing.Size(143, 43)
        Me.frPanelUsuarioNuevo.TabIndex = 2
        Me.frPanelUsuarioNuevo.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.White
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.Button5.Location = New System.Drawing.Point(399, 300)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(360, 39)
        Me.Button5.TabIndex = 753
        Me.Button5.Text = "&Login"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.Label13.Location = New System.Drawing.Point(29, 13)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(730, 29)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Registro"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(61, 148)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(669, 75)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Sin embargo, si usted ya ha sido registrado por su empresa, por favor, haga Click" &
    " en el botón Login."
        '
        'frPanel0
        '
        Me.frPanel0.BackColor = System.Drawing.Color.Gainsboro
        Me.frPanel0.Controls.Add(Me.Label31)
        Me.frPanel0.Controls.Add(Me.GroupBox1)
        Me.frPanel0.Controls.Add(Me.Label14)
        Me.frPanel0.Controls.Add(Me.Label12)
        Me.frPanel0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frPanel0.Location = New System.Drawing.Point(0, 0)
        Me.frPanel0.Name = "frPanel0"
        Me.frPanel0.Size = New System.Drawing.Size(786, 356)
        Me.frPanel0.TabIndex = 3
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.Label31.Location = New System.Drawing.Point(28, 111)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(730, 42)
        Me.Label31.TabIndex = 745
        Me.Label31.Text = "Este aplicativo permite a nuestros clientes dar valor a los datos de eventos en L" &
    "ince y servirlos a través de Internet."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdLogin)
        Me.GroupBox1.Controls.Add(Me.cmdRegistro)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtEMail)
        Me.GroupBox1.Controls.Add(Me.txtPassword)
        Me.GroupBox1.Location = New System.Drawing.Point(54, 156)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(684, 165)
        Me.GroupBox1.TabIndex = 744
        Me.GroupBox1.TabStop = False
        '
        'cmdLogin
        '
        Me.cmdLogin.BackColor = System.Drawing.Color.White
        Me.cmdLogin.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdLogin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLogin.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLogin.Image = CType(resources.GetObject("cmdLogin.Image"), System.Drawing.Image)
        Me.cmdLogin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdLogin.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.cmdLogin.Location = New System.Drawing.Point(161, 114)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Size = New System.Drawing.Size(312, 39)
        Me.cmdLogin.TabIndex = 2
        Me.cmdLogin.Text = "&Login"
        Me.cmdLogin.UseVisualStyleBackColor = False
        '
        'cmdRegistro
        '
        Me.cmdRegistro.BackColor = System.Drawing.Color.White
        Me.cmdRegistro.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdRegistro.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRegistro.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRegistro.Image = CType(resources.GetObject("cmdRegistro.Image"), System.Drawing.Image)
        Me.cmdRegistro.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdRegistro.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.cmdRegistro.Location = New System.Drawing.Point(16, 0)
        Me.cmdRegistro.Name = "cmdRegistro"
        Me.cmdRegistro.Size = New System.Drawing.Size(311, 39)
        Me.cmdRegistro.TabIndex = 3
        Me.cmdRegistro.Text = "No estoy registrado"
        Me.cmdRegistro.UseVisualStyleBackColor = False
        Me.cmdRegistro.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(489, 82)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(167, 13)
        Me.Label17.TabIndex = 750
        Me.Label17.Text = "He olvidado mi Contraseña"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(158, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 16)
        Me.Label15.TabIndex = 746
        Me.Label15.Text = "Password:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(158, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 16)
        Me.Label16.TabIndex = 748
        Me.Label16.Text = "E. Mail:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEMail
        '
        Me.txtEMail.BackColor = System.Drawing.Color.White
        Me.txtEMail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEMail.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMail.Location = New System.Drawing.Point(255, 45)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(218, 20)
        Me.txtEMail.TabIndex = 0
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.White
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPassword.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(255, 78)
        Me.txtPassword.MaxLength = 30
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(218, 20)
        Me.txtPassword.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.Label14.Location = New System.Drawing.Point(29, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(730, 42)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = ""
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.Label12.Location = New System.Drawing.Point(28, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(730, 39)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Bienvenido a Lince Dalranix"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.fr_cabecera.Controls.Add(Me.cmdVolverAAccess)
        Me.fr_cabecera.Controls.Add(Me.Label9)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Location = New System.Drawing.Point(-1, -1)
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.fr_cabecera.Size = New System.Drawing.Size(1020, 109)
        Me.fr_cabecera.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.Label9.Location = New System.Drawing.Point(100, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(293, 29)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Azure Web Application"
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImagenTitulo.Image = CType(resources.GetObject("ImagenTitulo.Image"), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.ImagenTitulo.Location = New System.Drawing.Point(7, 19)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.Size = New System.Drawing.Size(87, 61)
        Me.ImagenTitulo.TabIndex = 13
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'tmrNubes
        '
        Me.tmrNubes.Interval = 2000
        '
        'frmPresentacionNube
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.frConfInicial)
        Me.Controls.Add(Me.fr_cabecera)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPresentacionNube"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Azure Web Application"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.frConfInicial.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frError.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.frPanel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.frPanel1.ResumeLayout(False)
        CType(Me.picImgNube1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImgNube2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picImgNube3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frPanelUsuarioNuevo.ResumeLayout(False)
        Me.frPanel0.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As Panel
    Friend WithEvents frConfInicial As Panel
    Friend WithEvents fr_cabecera As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents ImagenTitulo As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents frPanel2 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents frPanel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_Email As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_Contraseña As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents frPanelUsuarioNuevo As Panel
    Friend WithEvents Label13 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents lblcontraseña2 As Label
    Friend WithEvents txt_Contraseña2 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_email2 As TextBox
    Friend WithEvents lblEmail2 As Label
    Friend WithEvents frPanel0 As Panel
    Friend WithEvents Label12 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label14 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cmdLogin As Button
    Friend WithEvents cmdRegistro As Button
    Friend WithEvents Label17 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents txtEMail As TextBox
    Friend WithEvents txtPassword As TextBox
    Friend WithEvents picImgNube1 As PictureBox
    Friend WithEvents picImgNube2 As PictureBox
    Friend WithEvents Button3 As Button
    Friend WithEvents picImgNube3 As PictureBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents cmdAlta As Button
    Friend WithEvents tmrNubes As Timer
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lblEmail1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtServer As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents frError As Panel
    Friend WithEvents Label34 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents cmdVolverAAccess As Button
    Friend WithEvents cmdVolverAIntentar As Button

End Class
