<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.lblDll = New System.Windows.Forms.Label()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.frCompra = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.fr_menu = New System.Windows.Forms.Panel()
        Me.cmdCambioRemitente = New System.Windows.Forms.Button()
        Me.cmdGenericos = New System.Windows.Forms.Button()
        Me.cmdCadBonos = New System.Windows.Forms.Button()
        Me.cmdDeudas = New System.Windows.Forms.Button()
        Me.cmdCumples = New System.Windows.Forms.Button()
        Me.cmdCitas = New System.Windows.Forms.Button()
        Me.cmdPromos = New System.Windows.Forms.Button()
        Me.cmdPlantillas = New System.Windows.Forms.Button()
        Me.cmdEnvioIndividual = New System.Windows.Forms.Button()
        Me.cmdInformes = New System.Windows.Forms.Button()
        Me.cmdComprar = New System.Windows.Forms.Button()
        Me.cmdAlta = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.picTpv = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.picPellarix = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.picSolver = New System.Windows.Forms.PictureBox()
        Me.lbl_Telefonos = New System.Windows.Forms.Label()
        Me.fr_SeparacionH3 = New System.Windows.Forms.Panel()
        Me.fr_SeparacionV = New System.Windows.Forms.Panel()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.cmdAsistenteIA = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        Me.frHijo.SuspendLayout()
        Me.frCompra.SuspendLayout()
        Me.fr_menu.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picTpv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPellarix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSolver, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.tmrIdiomas.Interval = 1000
        resources.ApplyResources(Me.lblTitulo, "lblTitulo")
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.Name = "lblTitulo"
        resources.ApplyResources(Me.Bandera, "Bandera")
        Me.Bandera.Name = "Bandera"
        Me.Bandera.TabStop = False
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.ImagenTitulo, "ImagenTitulo")
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.Frame4.Controls.Add(Me.lbIdiomas)
        Me.Frame4.Controls.Add(Me.fr_Zoom4)
        Me.Frame4.Controls.Add(Me.fr_Zoom3)
        Me.Frame4.Controls.Add(Me.fr_Zoom2)
        Me.Frame4.Controls.Add(Me.fr_Zoom1)
        resources.ApplyResources(Me.Frame4, "Frame4")
        Me.Frame4.Name = "Frame4"
        Me.lbIdiomas.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.lbIdiomas, "lbIdiomas")
        Me.lbIdiomas.FormattingEnabled = True
        Me.lbIdiomas.Items.AddRange(New Object() {resources.GetString("lbIdiomas.Items"), resources.GetString("lbIdiomas.Items1"), resources.GetString("lbIdiomas.Items2"), resources.GetString("lbIdiomas.Items3"), resources.GetString("lbIdiomas.Items4"), resources.GetString("lbIdiomas.Items5"), resources.GetString("lbIdiomas.Items6")})
        Me.lbIdiomas.Name = "lbIdiomas"
        Me.fr_Zoom4.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.fr_Zoom4, "fr_Zoom4")
        Me.fr_Zoom4.Name = "fr_Zoom4"
        Me.fr_Zoom4.UseVisualStyleBackColor = False
        Me.fr_Zoom3.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.fr_Zoom3, "fr_Zoom3")
        Me.fr_Zoom3.Name = "fr_Zoom3"
        Me.fr_Zoom3.UseVisualStyleBackColor = False
        Me.fr_Zoom2.BackColor = System.Drawing.Color.DarkGray
        Me.fr_Zoom2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.fr_Zoom2, "fr_Zoom2")
        Me.fr_Zoom2.Name = "fr_Zoom2"
        Me.fr_Zoom2.UseVisualStyleBackColor = False
        Me.fr_Zoom1.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.fr_Zoom1, "fr_Zoom1")
        Me.fr_Zoom1.Name = "fr_Zoom1"
        Me.fr_Zoom1.UseVisualStyleBackColor = False
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.txtUser)
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.fr_cabecera, "fr_cabecera")
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.txtUser.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtUser, "txtUser")
        Me.txtUser.Name = "txtUser"
        Me.txtUser.ReadOnly = True
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        Me.frHijo.Controls.Add(Me.lblDll)
        Me.frHijo.Controls.Add(Me.BotonAyuda1)
        Me.frHijo.Controls.Add(Me.frCompra)
        Me.frHijo.Controls.Add(Me.fr_menu)
        Me.frHijo.Controls.Add(Me.cmd_Salir)
        Me.frHijo.Controls.Add(Me.Panel2)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH3)
        Me.frHijo.Controls.Add(Me.fr_SeparacionV)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        Me.frHijo.Controls.Add(Me.cmdAsistenteIA)
        resources.ApplyResources(Me.frHijo, "frHijo")
        Me.frHijo.Name = "frHijo"
        resources.ApplyResources(Me.lblDll, "lblDll")
        Me.lblDll.Name = "lblDll"
        resources.ApplyResources(Me.BotonAyuda1, "BotonAyuda1")
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.WebAyuda = "https://ayuda.example/sms"
        Me.frCompra.Controls.Add(Me.Button1)
        Me.frCompra.Controls.Add(Me.Label4)
        Me.frCompra.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.frCompra, "frCompra")
        Me.frCompra.Name = "frCompra"
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Name = "Label3"
        Me.fr_menu.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.fr_menu.Controls.Add(Me.cmdCambioRemitente)
        Me.fr_menu.Controls.Add(Me.cmdGenericos)
        Me.fr_menu.Controls.Add(Me.cmdCadBonos)
        Me.fr_menu.Controls.Add(Me.cmdDeudas)
        Me.fr_menu.Controls.Add(Me.cmdCumples)
        Me.fr_menu.Controls.Add(Me.cmdCitas)
        Me.fr_menu.Controls.Add(Me.cmdPromos)
        Me.fr_menu.Controls.Add(Me.cmdPlantillas)
        Me.fr_menu.Controls.Add(Me.cmdEnvioIndividual)
        Me.fr_menu.Controls.Add(Me.cmdInformes)
        Me.fr_menu.Controls.Add(Me.cmdComprar)
        Me.fr_menu.Controls.Add(Me.cmdAlta)
        Me.fr_menu.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.fr_menu, "fr_menu")
        Me.fr_menu.Name = "fr_menu"
        Me.cmdCambioRemitente.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmdCambioRemitente, "cmdCambioRemitente")
        Me.cmdCambioRemitente.Name = "cmdCambioRemitente"
        Me.cmdCambioRemitente.UseVisualStyleBackColor = False
        Me.cmdGenericos.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmdGenericos, "cmdGenericos")
        Me.cmdGenericos.Name = "cmdGenericos"
        Me.cmdGenericos.UseVisualStyleBackColor = False
        Me.cmdCadBonos.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmdCadBonos, "cmdCadBonos")
        Me.cmdCadBonos.Name = "cmdCadBonos"
        Me.cmdCadBonos.UseVisualStyleBackColor = False
        Me.cmdDeudas.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmdDeudas, "cmdDeudas")
        Me.cmdDeudas.Name = "cmdDeudas"
        Me.cmdDeudas.UseVisualStyleBackColor = False
        Me.cmdCumples.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmdCumples, "cmdCumples")
        Me.cmdCumples.Name = "cmdCumples"
        Me.cmdCumples.UseVisualStyleBackColor = False
        Me.cmdCitas.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmdCitas, "cmdCitas")
        Me.cmdCitas.Name = "cmdCitas"
        Me.cmdCitas.UseVisualStyleBackColor = False
        Me.cmdPromos.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmdPromos, "cmdPromos")
        Me.cmdPromos.Name = "cmdPromos"
        Me.cmdPromos.UseVisualStyleBackColor = False
        Me.cmdPlantillas.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmdPlantillas, "cmdPlantillas")
        Me.cmdPlantillas.Name = "cmdPlantillas"
        Me.cmdPlantillas.UseVisualStyleBackColor = False
        Me.cmdEnvioIndividual.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmdEnvioIndividual, "cmdEnvioIndividual")
        Me.cmdEnvioIndividual.Name = "cmdEnvioIndividual"
        Me.cmdEnvioIndividual.UseVisualStyleBackColor = False
        Me.cmdInformes.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmdInformes, "cmdInformes")
        Me.cmdInformes.Name = "cmdInformes"
        Me.cmdInformes.UseVisualStyleBackColor = False
        Me.cmdComprar.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmdComprar, "cmdComprar")
        Me.cmdComprar.Name = "cmdComprar"
        Me.cmdComprar.UseVisualStyleBackColor = False
        Me.cmdAlta.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmdAlta, "cmdAlta")
        Me.cmdAlta.Name = "cmdAlta"
        Me.cmdAlta.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Name = "Label2"
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmd_Salir, "cmd_Salir")
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.UseVisualStyleBackColor = False
        Me.Panel2.BackColor = System.Drawing.Color.DarkGray
        Me.Panel2.Controls.Add(Me.Panel3)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.picTpv)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.picPellarix)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.picSolver)
        Me.Panel3.Controls.Add(Me.lbl_Telefonos)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Name = "Label7"
        resources.ApplyResources(Me.picTpv, "picTpv")
        Me.picTpv.Name = "picTpv"
        Me.picTpv.TabStop = False
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Name = "Label6"
        resources.ApplyResources(Me.picPellarix, "picPellarix")
        Me.picPellarix.Name = "picPellarix"
        Me.picPellarix.TabStop = False
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Name = "Label5"
        Me.picSolver.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.picSolver, "picSolver")
        Me.picSolver.Name = "picSolver"
        Me.picSolver.TabStop = False
        resources.ApplyResources(Me.lbl_Telefonos, "lbl_Telefonos")
        Me.lbl_Telefonos.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Telefonos.Name = "lbl_Telefonos"
        Me.fr_SeparacionH3.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH3, "fr_SeparacionH3")
        Me.fr_SeparacionH3.Name = "fr_SeparacionH3"
        Me.fr_SeparacionV.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionV, "fr_SeparacionV")
        Me.fr_SeparacionV.Name = "fr_SeparacionV"
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH1, "fr_SeparacionH1")
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        Me.cmdAsistenteIA.BackColor = System.Drawing.Color.FromArgb(64, 64, 64)
        resources.ApplyResources(Me.cmdAsistenteIA, "cmdAsistenteIA")
        Me.cmdAsistenteIA.Name = "cmdAsistenteIA"
        Me.cmdAsistenteIA.UseVisualStyleBackColor = False
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Name = "Label1"
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.fr_cabecera)
        Me.Name = "frmPrincipal"
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.frHijo.ResumeLayout(False)
        Me.frHijo.PerformLayout()
        Me.frCompra.ResumeLayout(False)
        Me.fr_menu.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.picTpv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPellarix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSolver, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents lbIdiomas As System.Windows.Forms.ListBox
    Friend WithEvents fr_Zoom4 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom3 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom2 As System.Windows.Forms.Button
    Friend WithEvents fr_Zoom1 As System.Windows.Forms.Button
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents frHijo As System.Windows.Forms.Panel
    Friend WithEvents fr_menu As System.Windows.Forms.Panel
    Friend WithEvents cmdGenericos As System.Windows.Forms.Button
    Friend WithEvents cmdCadBonos As System.Windows.Forms.Button
    Friend WithEvents cmdDeudas As System.Windows.Forms.Button
    Friend WithEvents cmdCumples As System.Windows.Forms.Button
    Friend WithEvents cmdCitas As System.Windows.Forms.Button
    Friend WithEvents cmdPromos As System.Windows.Forms.Button
    Friend WithEvents cmdPlantillas As System.Windows.Forms.Button
    Friend WithEvents cmdEnvioIndividual As System.Windows.Forms.Button
    Friend WithEvents cmdInformes As System.Windows.Forms.Button
    Friend WithEvents cmdComprar As System.Windows.Forms.Button
    Friend WithEvents cmdAlta As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents picSolver As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Telefonos As System.Windows.Forms.Label
    Friend WithEvents fr_SeparacionH3 As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionV As System.Windows.Forms.Panel
    Friend WithEvents fr_SeparacionH1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents cmdCambioRemitente As System.Windows.Forms.Button
    Friend WithEvents frCompra As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents picTpv As System.Windows.Forms.PictureBox
    Friend WithEvents picPellarix As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    Friend WithEvents cmdAsistenteIA As Button
    Friend WithEvents lblDll As Label
End Class
