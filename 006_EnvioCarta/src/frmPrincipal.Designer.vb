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
        Me.fr_separacionH1 = New System.Windows.Forms.Panel()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.lblComprar = New System.Windows.Forms.Button()
        Me.lblEnvioPromocion = New System.Windows.Forms.Button()
        Me.lblPlantilas = New System.Windows.Forms.Button()
        Me.lblGrafico = New System.Windows.Forms.Button()
        Me.lblCorreosEnviados = New System.Windows.Forms.Button()
        Me.lblEnvioPuntual = New System.Windows.Forms.Button()
        Me.lblAlta = New System.Windows.Forms.Button()
        Me.PanelMelsaRex = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblNomComercialGS = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnComprar = New System.Windows.Forms.Button()
        Me.lblEstadisticas = New System.Windows.Forms.Button()
        Me.btnEstadisticas = New System.Windows.Forms.Button()
        Me.btnGrafico = New System.Windows.Forms.Button()
        Me.btnCorreosEnviados = New System.Windows.Forms.Button()
        Me.PanelTPV = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnEnvioPromocion = New System.Windows.Forms.Button()
        Me.btnEnvioPuntual = New System.Windows.Forms.Button()
        Me.btnPlantillas = New System.Windows.Forms.Button()
        Me.bt_Alta = New System.Windows.Forms.Button()
        Me.SeparacionPanelInferior = New System.Windows.Forms.Panel()
        Me.Separacion_PanelSuperior = New System.Windows.Forms.Panel()
        Me.btnActualizar = New System.Windows.Forms.Button()
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblEnviados = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblDisponibles = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lb_tituloprograma = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.PanelFondo.SuspendLayout()
        Me.PanelMelsaRex.SuspendLayout()
        Me.PanelTPV.SuspendLayout()
        Me.Separacion_PanelSuperior.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PanelFondo.Controls.Add(Me.fr_separacionH1)
        Me.PanelFondo.Controls.Add(Me.bt_salir)
        Me.PanelFondo.Controls.Add(Me.lblComprar)
        Me.PanelFondo.Controls.Add(Me.lblEnvioPromocion)
        Me.PanelFondo.Controls.Add(Me.lblPlantilas)
        Me.PanelFondo.Controls.Add(Me.lblGrafico)
        Me.PanelFondo.Controls.Add(Me.lblCorreosEnviados)
        Me.PanelFondo.Controls.Add(Me.lblEnvioPuntual)
        Me.PanelFondo.Controls.Add(Me.lblAlta)
        Me.PanelFondo.Controls.Add(Me.PanelMelsaRex)
        Me.PanelFondo.Controls.Add(Me.btnComprar)
        Me.PanelFondo.Controls.Add(Me.lblEstadisticas)
        Me.PanelFondo.Controls.Add(Me.btnEstadisticas)
        Me.PanelFondo.Controls.Add(Me.btnGrafico)
        Me.PanelFondo.Controls.Add(Me.btnCorreosEnviados)
        Me.PanelFondo.Controls.Add(Me.PanelTPV)
        Me.PanelFondo.Controls.Add(Me.btnEnvioPromocion)
        Me.PanelFondo.Controls.Add(Me.btnEnvioPuntual)
        Me.PanelFondo.Controls.Add(Me.btnPlantillas)
        Me.PanelFondo.Controls.Add(Me.bt_Alta)
        Me.PanelFondo.Controls.Add(Me.SeparacionPanelInferior)
        Me.PanelFondo.Controls.Add(Me.Separacion_PanelSuperior)
        Me.PanelFondo.Location = New System.Drawing.Point(1, 0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1024, 768)
        Me.PanelFondo.TabIndex = 0
        '
        'fr_separacionH1
        '
        Me.fr_separacionH1.BackColor = System.Drawing.Color.Red
        Me.fr_separacionH1.Location = New System.Drawing.Point(0, 90)
        Me.fr_separacionH1.Name = "fr_separacionH1"
        Me.fr_separacionH1.Size = New System.Drawing.Size(1008, 1)
        Me.fr_separacionH1.TabIndex = 366
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir.Location = New System.Drawing.Point(33, 612)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(937, 60)
        Me.bt_salir.TabIndex = 4
        Me.bt_salir.Text = "Salir"
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = True
        '
        'lblComprar
        '
        Me.lblComprar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblComprar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblComprar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComprar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblComprar.Location = New System.Drawing.Point(745, 377)
        Me.lblComprar.Name = "lblComprar"
        Me.lblComprar.Size = New System.Drawing.Size(225, 60)
        Me.lblComprar.TabIndex = 260
        Me.lblComprar.Text = "Comprar >>>>>>>"
        Me.lblComprar.UseVisualStyleBackColor = True
        '
        'lblEnvioPromocion
        '
        Me.lblEnvioPromocion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEnvioPromocion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblEnvioPromocion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnvioPromocion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEnvioPromocion.Location = New System.Drawing.Point(745, 279)
        Me.lblEnvioPromocion.Name = "lblEnvioPromocion"
        Me.lblEnvioPromocion.Size = New System.Drawing.Size(225, 60)
        Me.lblEnvioPromocion.TabIndex = 259
        Me.lblEnvioPromocion.Text = "Envío promocional >>>>>>>"
        Me.lblEnvioPromocion.UseVisualStyleBackColor = True
        '
        'lblPlantilas
        '
        Me.lblPlantilas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPlantilas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPlantilas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlantilas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPlantilas.Location = New System.Drawing.Point(745, 181)
        Me.lblPlantilas.Name = "lblPlantilas"
        Me.lblPlantilas.Size = New System.Drawing.Size(225, 60)
        Me.lblPlantilas.TabIndex = 257
        Me.lblPlantilas.Text = "Plantillas >>>>>>>"
        Me.lblPlantilas.UseVisualStyleBackColor = True
        '
        'lblGrafico
        '
        Me.lblGrafico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGrafico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblGrafico.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrafico.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGrafico.Location = New System.Drawing.Point(102, 377)
        Me.lblGrafico.Name = "lblGrafico"
        Me.lblGrafico.Size = New System.Drawing.Size(225, 60)
        Me.lblGrafico.TabIndex = 256
        Me.lblGrafico.Text = "Gráfico <<<<<<<"
        Me.lblGrafico.UseVisualStyleBackColor = True
        '
        'lblCorreosEnviados
        '
        Me.lblCorreosEnviados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCorreosEnviados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCorreosEnviados.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCorreosEnviados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCorreosEnviados.Location = New System.Drawing.Point(102, 279)
        Me.lblCorreosEnviados.Name = "lblCorreosEnviados"
        Me.lblCorreosEnviados.Size = New System.Drawing.Size(225, 60)
        Me.lblCorreosEnviados.TabIndex = 255
        Me.lblCorreosEnviados.Text = "Estadística <<<<<<<"
        Me.lblCorreosEnviados.UseVisualStyleBackColor = True
        '
        'lblEnvioPuntual
        '
        Me.lblEnvioPuntual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEnvioPuntual.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblEnvioPuntual.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnvioPuntual.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEnvioPuntual.Location = New System.Drawing.Point(102, 181)
        Me.lblEnvioPuntual.Name = "lblEnvioPuntual"
        Me.lblEnvioPuntual.Size = New System.Drawing.Size(225, 60)
        Me.lblEnvioPuntual.TabIndex = 254
        Me.lblEnvioPuntual.Text = "Envío puntual <<<<<<<"
        Me.lblEnvioPuntual.UseVisualStyleBackColor = True
        '
        'lblAlta
        '
        Me.lblAlta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAlta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAlta.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAlta.Location = New System.Drawing.Point(783, 510)
        Me.lblAlta.Name = "lblAlta"
        Me.lblAlta.Size = New System.Drawing.Size(225, 60)
        Me.lblAlta.TabIndex = 253
        Me.lblAlta.Text = "Alta >>>>>>>"
        Me.lblAlta.UseVisualStyleBackColor = True
        Me.lblAlta.Visible = False
        '
        'PanelMelsaRex
        '
        Me.PanelMelsaRex.BackColor = System.Drawing.Color.Transparent
        Me.PanelMelsaRex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMelsaRex.Controls.Add(Me.Label15)
        Me.PanelMelsaRex.Controls.Add(Me.lblNomComercialGS)
        Me.PanelMelsaRex.Controls.Add(Me.Label17)
        Me.PanelMelsaRex.Controls.Add(Me.Label18)
        Me.PanelMelsaRex.Controls.Add(Me.Label19)
        Me.PanelMelsaRex.Location = New System.Drawing.Point(368, 451)
        Me.PanelMelsaRex.Name = "PanelMelsaRex"
        Me.PanelMelsaRex.Size = New System.Drawing.Size(306, 241)
        Me.PanelMelsaRex.TabIndex = 250
        Me.PanelMelsaRex.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(96, 196)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(115, 16)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Actualización"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNomComercialGS
        '
        Me.lblNomComercialGS.BackColor = System.Drawing.Color.Transparent
        Me.lblNomComercialGS.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblNomComercialGS.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomComercialGS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNomComercialGS.Location = New System.Drawing.Point(12, 90)
        Me.lblNomComercialGS.Name = "lblNomComercialGS"
        Me.lblNomComercialGS.Size = New System.Drawing.Size(283, 58)
        Me.lblNomComercialGS.TabIndex = 26
        Me.lblNomComercialGS.Text = "----------"
        Me.lblNomComercialGS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label17.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(59, 159)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(189, 16)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Recuerda :"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label18.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(77, 179)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(152, 16)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Es una versión FREE"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 39.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(3, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(300, 69)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "GRATIS"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnComprar
        '
        Me.btnComprar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnComprar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComprar.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnComprar.Image = CType(resources.GetObject("btnComprar.Image"), System.Drawing.Image)
        Me.btnComprar.Location = New System.Drawing.Point(678, 377)
        Me.btnComprar.Name = "btnComprar"
        Me.btnComprar.Size = New System.Drawing.Size(67, 60)
        Me.btnComprar.TabIndex = 247
        Me.btnComprar.UseVisualStyleBackColor = True
        '
        'lblEstadisticas
        '
        Me.lblEstadisticas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEstadisticas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblEstadisticas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstadisticas.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblEstadisticas.Location = New System.Drawing.Point(89, 551)
        Me.lblEstadisticas.Name = "lblEstadisticas"
        Me.lblEstadisticas.Size = New System.Drawing.Size(225, 60)
        Me.lblEstadisticas.TabIndex = 57
        Me.lblEstadisticas.Text = "Estadísticas"
        Me.lblEstadisticas.UseVisualStyleBackColor = True
        Me.lblEstadisticas.Visible = False
        '
        'btnEstadisticas
        '
        Me.btnEstadisticas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEstadisticas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEstadisticas.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnEstadisticas.Image = CType(resources.GetObject("btnEstadisticas.Image"), System.Drawing.Image)
        Me.btnEstadisticas.Location = New System.Drawing.Point(22, 551)
        Me.btnEstadisticas.Name = "btnEstadisticas"
        Me.btnEstadisticas.Size = New System.Drawing.Size(67, 60)
        Me.btnEstadisticas.TabIndex = 42
        Me.btnEstadisticas.UseVisualStyleBackColor = True
        Me.btnEstadisticas.Visible = False
        '
        'btnGrafico
        '
        Me.btnGrafico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGrafico.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnGrafico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrafico.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnGrafico.Image = CType(resources.GetObject("btnGrafico.Image"), System.Drawing.Image)
        Me.btnGrafico.Location = New System.Drawing.Point(38, 377)
        Me.btnGrafico.Name = "btnGrafico"
        Me.btnGrafico.Size = New System.Drawing.Size(67, 60)
        Me.btnGrafico.TabIndex = 244
        Me.btnGrafico.UseVisualStyleBackColor = True
        '
        'btnCorreosEnviados
        '
        Me.btnCorreosEnviados.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCorreosEnviados.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnCorreosEnviados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCorreosEnviados.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnCorreosEnviados.Image = CType(resources.GetObject("btnCorreosEnviados.Image"), System.Drawing.Image)
        Me.btnCorreosEnviados.Location = New System.Drawing.Point(38, 279)
        Me.btnCorreosEnviados.Name = "btnCorreosEnviados"
        Me.btnCorreosEnviados.Size = New System.Drawing.Size(67, 60)
        Me.btnCorreosEnviados.TabIndex = 243
        Me.btnCorreosEnviados.UseVisualStyleBackColor = True
        '
        'PanelTPV
        '
        Me.PanelTPV.BackColor = System.Drawing.Color.Transparent
        Me.PanelTPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTPV.Controls.Add(Me.Label3)
        Me.PanelTPV.Controls.Add(Me.Label1)
        Me.PanelTPV.Controls.Add(Me.Label6)
        Me.PanelTPV.Controls.Add(Me.Label2)
        Me.PanelTPV.Controls.Add(Me.Label4)
        Me.PanelTPV.Location = New System.Drawing.Point(351, 204)
        Me.PanelTPV.Name = "PanelTPV"
        Me.PanelTPV.Size = New System.Drawing.Size(306, 241)
        Me.PanelTPV.TabIndex = 242
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(96, 208)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 16)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Actualización"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(12, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(283, 58)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "----------"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(59, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(189, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Recuerda :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(77, 191)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Es una versión TPV"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 80.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(16, -19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(273, 130)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "TPV"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEnvioPromocion
        '
        Me.btnEnvioPromocion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEnvioPromocion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnvioPromocion.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnEnvioPromocion.Image = CType(resources.GetObject("btnEnvioPromocion.Image"), System.Drawing.Image)
        Me.btnEnvioPromocion.Location = New System.Drawing.Point(678, 279)
        Me.btnEnvioPromocion.Name = "btnEnvioPromocion"
        Me.btnEnvioPromocion.Size = New System.Drawing.Size(67, 60)
        Me.btnEnvioPromocion.TabIndex = 61
        Me.btnEnvioPromocion.UseVisualStyleBackColor = True
        '
        'btnEnvioPuntual
        '
        Me.btnEnvioPuntual.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEnvioPuntual.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnvioPuntual.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnEnvioPuntual.Image = CType(resources.GetObject("btnEnvioPuntual.Image"), System.Drawing.Image)
        Me.btnEnvioPuntual.Location = New System.Drawing.Point(36, 181)
        Me.btnEnvioPuntual.Name = "btnEnvioPuntual"
        Me.btnEnvioPuntual.Size = New System.Drawing.Size(67, 60)
        Me.btnEnvioPuntual.TabIndex = 44
        Me.btnEnvioPuntual.UseVisualStyleBackColor = True
        '
        'btnPlantillas
        '
        Me.btnPlantillas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPlantillas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPlantillas.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnPlantillas.Image = CType(resources.GetObject("btnPlantillas.Image"), System.Drawing.Image)
        Me.btnPlantillas.Location = New System.Drawing.Point(678, 181)
        Me.btnPlantillas.Name = "btnPlantillas"
        Me.btnPlantillas.Size = New System.Drawing.Size(67, 60)
        Me.btnPlantillas.TabIndex = 40
        Me.btnPlantillas.UseVisualStyleBackColor = True
        '
        'bt_Alta
        '
        Me.bt_Alta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_Alta.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.bt_Alta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_Alta.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.bt_Alta.Image = CType(resources.GetObject("bt_Alta.Image"), System.Drawing.Image)
        Me.bt_Alta.Location = New System.Drawing.Point(717, 510)
        Me.bt_Alta.Name = "bt_Alta"
        Me.bt_Alta.Size = New System.Drawing.Size(67, 60)
        Me.bt_Alta.TabIndex = 38
        Me.bt_Alta.UseVisualStyleBackColor = True
        Me.bt_Alta.Visible = False
        '
        'SeparacionPanelInferior
        '
        Me.SeparacionPanelInferior.BackColor = System.Drawing.Color.Transparent
        Me.SeparacionPanelInferior.Location = New System.Drawing.Point(0, 676)
        Me.SeparacionPanelInferior.Name = "SeparacionPanelInferior"
        Me.SeparacionPanelInferior.Size = New System.Drawing.Size(1024, 70)
        Me.SeparacionPanelInferior.TabIndex = 1
        '
        'Separacion_PanelSuperior
        '
        Me.Separacion_PanelSuperior.BackColor = System.Drawing.Color.Transparent
        Me.Separacion_PanelSuperior.Controls.Add(Me.btnActualizar)
        Me.Separacion_PanelSuperior.Controls.Add(Me.LineaHorizontal1)
        Me.Separacion_PanelSuperior.Controls.Add(Me.Label9)
        Me.Separacion_PanelSuperior.Controls.Add(Me.lblEnviados)
        Me.Separacion_PanelSuperior.Controls.Add(Me.Label7)
        Me.Separacion_PanelSuperior.Controls.Add(Me.lblDisponibles)
        Me.Separacion_PanelSuperior.Controls.Add(Me.Label5)
        Me.Separacion_PanelSuperior.Controls.Add(Me.lblID)
        Me.Separacion_PanelSuperior.Controls.Add(Me.PictureBox2)
        Me.Separacion_PanelSuperior.Controls.Add(Me.lb_tituloprograma)
        Me.Separacion_PanelSuperior.Controls.Add(Me.PictureBox1)
        Me.Separacion_PanelSuperior.Location = New System.Drawing.Point(0, 0)
        Me.Separacion_PanelSuperior.Name = "Separacion_PanelSuperior"
        Me.Separacion_PanelSuperior.Size = New System.Drawing.Size(1024, 90)
        Me.Separacion_PanelSuperior.TabIndex = 0
        '
        'btnActualizar
        '
        Me.btnActualizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActualizar.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActualizar.Location = New System.Drawing.Point(652, 32)
        Me.btnActualizar.Name = "btnActualizar"
        Me.btnActualizar.Size = New System.Drawing.Size(124, 25)
        Me.btnActualizar.TabIndex = 367
        Me.btnActualizar.Text = "Actualizar >>"
        Me.btnActualizar.UseVisualStyleBackColor = True
        Me.btnActualizar.Visible = False
        '
        'LineaHorizontal1
        '
        Me.LineaHorizontal1.BackColor = System.Drawing.Color.Transparent
        Me.LineaHorizontal1.ColorLinea = System.Drawing.Color.WhiteSmoke
        Me.LineaHorizontal1.Location = New System.Drawing.Point(0, 90)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.Size = New System.Drawing.Size(1024, 1)
        Me.LineaHorizontal1.TabIndex = 240
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(586, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 18)
        Me.Label9.TabIndex = 238
        Me.Label9.Text = "Enviados"
        Me.Label9.Visible = False
        '
        'lblEnviados
        '
        Me.lblEnviados.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnviados.Location = New System.Drawing.Point(803, 58)
        Me.lblEnviados.Name = "lblEnviados"
        Me.lblEnviados.Size = New System.Drawing.Size(155, 23)
        Me.lblEnviados.TabIndex = 239
        Me.lblEnviados.Text = "Label6"
        Me.lblEnviados.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblEnviados.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(586, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 18)
        Me.Label7.TabIndex = 236
        Me.Label7.Text = "Disponibles:"
        Me.Label7.Visible = False
        '
        'lblDisponibles
        '
        Me.lblDisponibles.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisponibles.Location = New System.Drawing.Point(808, 31)
        Me.lblDisponibles.Name = "lblDisponibles"
        Me.lblDisponibles.Size = New System.Drawing.Size(151, 23)
        Me.lblDisponibles.TabIndex = 237
        Me.lblDisponibles.Text = "Label6"
        Me.lblDisponibles.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDisponibles.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(586, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 23)
        Me.Label5.TabIndex = 234
        Me.Label5.Text = "Mi Cuenta"
        Me.Label5.Visible = False
        '
        'lblID
        '
        Me.lblID.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.Location = New System.Drawing.Point(724, 5)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(234, 23)
        Me.lblID.TabIndex = 235
        Me.lblID.Text = "Label6"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblID.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(25, 22)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox2.TabIndex = 95
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = "Marca"
        '
        'lb_tituloprograma
        '
        Me.lb_tituloprograma.AutoSize = True
        Me.lb_tituloprograma.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_tituloprograma.Location = New System.Drawing.Point(97, 31)
        Me.lb_tituloprograma.Name = "lb_tituloprograma"
        Me.lb_tituloprograma.Size = New System.Drawing.Size(217, 29)
        Me.lb_tituloprograma.TabIndex = 24
        Me.lb_tituloprograma.Text = "Envio de cartas"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(982, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(23, 18)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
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
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ENVIO CARTA - MELSAREX"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelFondo.ResumeLayout(False)
        Me.PanelMelsaRex.ResumeLayout(False)
        Me.PanelTPV.ResumeLayout(False)
        Me.Separacion_PanelSuperior.ResumeLayout(False)
        Me.Separacion_PanelSuperior.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelFondo As Panel
    Friend WithEvents SeparacionPanelInferior As Panel
    Friend WithEvents Separacion_PanelSuperior As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents tmrIdiomas As Timer
    Friend WithEvents btnEnvioPuntual As Button
    Friend WithEvents btnEstadisticas As Button
    Friend WithEvents btnPlantillas As Button
    Friend WithEvents bt_Alta As Button
    Friend WithEvents lb_tituloprograma As Label
    Friend WithEvents lblEstadisticas As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label9 As Label
    Friend WithEvents lblEnviados As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents lblDisponibles As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents lblID As Label
    Friend WithEvents bt_salir As Button
    Friend WithEvents PanelTPV As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btnEnvioPromocion As Button
    Friend WithEvents btnGrafico As Button
    Friend WithEvents btnCorreosEnviados As Button
    Friend WithEvents btnComprar As Button
    Friend WithEvents PanelMelsaRex As Panel
    Friend WithEvents Label15 As Label
    Friend WithEvents lblNomComercialGS As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents lblAlta As Button
    Friend WithEvents lblComprar As Button
    Friend WithEvents lblEnvioPromocion As Button
    Friend WithEvents lblPlantilas As Button
    Friend WithEvents lblGrafico As Button
    Friend WithEvents lblCorreosEnviados As Button
    Friend WithEvents lblEnvioPuntual As Button
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents fr_separacionH1 As Panel
    Friend WithEvents btnActualizar As Button
End Class
