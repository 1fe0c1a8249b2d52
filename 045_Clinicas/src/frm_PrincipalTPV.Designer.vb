<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PrincipalTPV))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.fr_SeparacionPaneles = New System.Windows.Forms.Panel()
        Me.PanelPellarix = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdDocumentos = New System.Windows.Forms.Button()
        Me.cmdCreacionFicha = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cmdHistClinica = New System.Windows.Forms.Button()
        Me.cmdSeguimientoFotografico = New System.Windows.Forms.Button()
        Me.cmdObs = New System.Windows.Forms.Button()
        Me.cmdDiagnosticos = New System.Windows.Forms.Button()
        Me.cmdTratamientoCorporal = New System.Windows.Forms.Button()
        Me.cmdTratamientoFacial = New System.Windows.Forms.Button()
        Me.cmdAECorporal = New System.Windows.Forms.Button()
        Me.cmdAEFacial = New System.Windows.Forms.Button()
        Me.cmdCiclos = New System.Windows.Forms.Button()
        Me.SeparacionH2 = New System.Windows.Forms.Panel()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.SeparacionH1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.lblDll = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.fr_SeparacionPaneles.SuspendLayout()
        Me.PanelPellarix.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SeparacionH2.SuspendLayout()
        Me.SeparacionH1.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.fr_SeparacionPaneles)
        Me.Panel1.Controls.Add(Me.cmdDocumentos)
        Me.Panel1.Controls.Add(Me.cmdCreacionFicha)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.cmdHistClinica)
        Me.Panel1.Controls.Add(Me.cmdSeguimientoFotografico)
        Me.Panel1.Controls.Add(Me.cmdObs)
        Me.Panel1.Controls.Add(Me.cmdDiagnosticos)
        Me.Panel1.Controls.Add(Me.cmdTratamientoCorporal)
        Me.Panel1.Controls.Add(Me.cmdTratamientoFacial)
        Me.Panel1.Controls.Add(Me.cmdAECorporal)
        Me.Panel1.Controls.Add(Me.cmdAEFacial)
        Me.Panel1.Controls.Add(Me.cmdCiclos)
        Me.Panel1.Location = New System.Drawing.Point(0, 97)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 473)
        Me.Panel1.TabIndex = 7
        '
        'fr_SeparacionPaneles
        '
        Me.fr_SeparacionPaneles.Controls.Add(Me.PanelPellarix)
        Me.fr_SeparacionPaneles.Controls.Add(Me.Panel3)
        Me.fr_SeparacionPaneles.Location = New System.Drawing.Point(357, 47)
        Me.fr_SeparacionPaneles.Name = "fr_SeparacionPaneles"
        Me.fr_SeparacionPaneles.Size = New System.Drawing.Size(308, 243)
        Me.fr_SeparacionPaneles.TabIndex = 54
        '
        'PanelPellarix
        '
        Me.PanelPellarix.Controls.Add(Me.Label3)
        Me.PanelPellarix.Controls.Add(Me.Label4)
        Me.PanelPellarix.Location = New System.Drawing.Point(258, 85)
        Me.PanelPellarix.Name = "PanelPellarix"
        Me.PanelPellarix.Size = New System.Drawing.Size(306, 241)
        Me.PanelPellarix.TabIndex = 51
        Me.PanelPellarix.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(12, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(283, 59)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "CENTROS DE ESTÉTICA"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(16, -19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(273, 130)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "GESTIÓN"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(12, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(283, 59)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "TRATAMIENTOS ADICIONALES"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 80.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(16, -19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(273, 130)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "AHORA"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDocumentos
        '
        Me.cmdDocumentos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdDocumentos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDocumentos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdDocumentos.Image = CType(resources.GetObject("cmdDocumentos.Image"), System.Drawing.Image)
        Me.cmdDocumentos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDocumentos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDocumentos.Location = New System.Drawing.Point(31, 377)
        Me.cmdDocumentos.Name = "cmdDocumentos"
        Me.cmdDocumentos.Size = New System.Drawing.Size(304, 60)
        Me.cmdDocumentos.TabIndex = 53
        Me.cmdDocumentos.Text = "DOCUMENTOS"
        Me.cmdDocumentos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDocumentos.UseVisualStyleBackColor = False
        '
        'cmdCreacionFicha
        '
        Me.cmdCreacionFicha.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdCreacionFicha.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCreacionFicha.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdCreacionFicha.Image = CType(resources.GetObject("cmdCreacionFicha.Image"), System.Drawing.Image)
        Me.cmdCreacionFicha.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCreacionFicha.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCreacionFicha.Location = New System.Drawing.Point(31, 441)
        Me.cmdCreacionFicha.Name = "cmdCreacionFicha"
        Me.cmdCreacionFicha.Size = New System.Drawing.Size(304, 60)
        Me.cmdCreacionFicha.TabIndex = 52
        Me.cmdCreacionFicha.Text = "CREACIÓN FICHA"
        Me.cmdCreacionFicha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCreacionFicha.UseVisualStyleBackColor = False
        Me.cmdCreacionFicha.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(682, 311)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(304, 60)
        Me.Button3.TabIndex = 50
        Me.Button3.Text = "PLANTILLAS TPV"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = False
        '
        'cmdHistClinica
        '
        Me.cmdHistClinica.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdHistClinica.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHistClinica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdHistClinica.Image = CType(resources.GetObject("cmdHistClinica.Image"), System.Drawing.Image)
        Me.cmdHistClinica.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdHistClinica.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdHistClinica.Location = New System.Drawing.Point(682, 245)
        Me.cmdHistClinica.Name = "cmdHistClinica"
        Me.cmdHistClinica.Size = New System.Drawing.Size(304, 60)
        Me.cmdHistClinica.TabIndex = 49
        Me.cmdHistClinica.Text = "HISTORIA CLÍNICA"
        Me.cmdHistClinica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdHistClinica.UseVisualStyleBackColor = False
        '
        'cmdSeguimientoFotografico
        '
        Me.cmdSeguimientoFotografico.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdSeguimientoFotografico.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSeguimientoFotografico.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdSeguimientoFotografico.Image = CType(resources.GetObject("cmdSeguimientoFotografico.Image"), System.Drawing.Image)
        Me.cmdSeguimientoFotografico.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSeguimientoFotografico.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSeguimientoFotografico.Location = New System.Drawing.Point(682, 179)
        Me.cmdSeguimientoFotografico.Name = "cmdSeguimientoFotografico"
        Me.cmdSeguimientoFotografico.Size = New System.Drawing.Size(304, 60)
        Me.cmdSeguimientoFotografico.TabIndex = 48
        Me.cmdSeguimientoFotografico.Text = "HISTORIAL FOTOGRÁFICO"
        Me.cmdSeguimientoFotografico.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSeguimientoFotografico.UseVisualStyleBackColor = False
        '
        'cmdObs
        '
        Me.cmdObs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdObs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdObs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdObs.Image = CType(resources.GetObject("cmdObs.Image"), System.Drawing.Image)
        Me.cmdObs.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdObs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdObs.Location = New System.Drawing.Point(682, 113)
        Me.cmdObs.Name = "cmdObs"
        Me.cmdObs.Size = New System.Drawing.Size(304, 60)
        Me.cmdObs.TabIndex = 47
        Me.cmdObs.Text = "HISTORIAL"
        Me.cmdObs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdObs.UseVisualStyleBackColor = False
        '
        'cmdDiagnosticos
        '
        Me.cmdDiagnosticos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdDiagnosticos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDiagnosticos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdDiagnosticos.Image = CType(resources.GetObject("cmdDiagnosticos.Image"), System.Drawing.Image)
        Me.cmdDiagnosticos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDiagnosticos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDiagnosticos.Location = New System.Drawing.Point(682, 47)
        Me.cmdDiagnosticos.Name = "cmdDiagnosticos"
        Me.cmdDiagnosticos.Size = New System.Drawing.Size(304, 60)
        Me.cmdDiagnosticos.TabIndex = 46
        Me.cmdDiagnosticos.Text = "DIAGNOSTICOS"
        Me.cmdDiagnosticos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDiagnosticos.UseVisualStyleBackColor = False
        '
        'cmdTratamientoCorporal
        '
        Me.cmdTratamientoCorporal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdTratamientoCorporal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTratamientoCorporal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdTratamientoCorporal.Image = CType(resources.GetObject("cmdTratamientoCorporal.Image"), System.Drawing.Image)
        Me.cmdTratamientoCorporal.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdTratamientoCorporal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdTratamientoCorporal.Location = New System.Drawing.Point(31, 311)
        Me.cmdTratamientoCorporal.Name = "cmdTratamientoCorporal"
        Me.cmdTratamientoCorporal.Size = New System.Drawing.Size(304, 60)
        Me.cmdTratamientoCorporal.TabIndex = 45
        Me.cmdTratamientoCorporal.Text = "TRATAMIENTO CORPORAL"
        Me.cmdTratamientoCorporal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTratamientoCorporal.UseVisualStyleBackColor = False
        '
        'cmdTratamientoFacial
        '
        Me.cmdTratamientoFacial.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdTratamientoFacial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTratamientoFacial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdTratamientoFacial.Image = CType(resources.GetObject("cmdTratamientoFacial.Image"), System.Drawing.Image)
        Me.cmdTratamientoFacial.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdTratamientoFacial.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdTratamientoFacial.Location = New System.Drawing.Point(31, 245)
        Me.cmdTratamientoFacial.Name = "cmdTratamientoFacial"
        Me.cmdTratamientoFacial.Size = New System.Drawing.Size(304, 60)
        Me.cmdTratamientoFacial.TabIndex = 44
        Me.cmdTratamientoFacial.Text = "TRATAMIENTO FACIAL"
        Me.cmdTratamientoFacial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdTratamientoFacial.UseVisualStyleBackColor = False
        '
        'cmdAECorporal
        '
        Me.cmdAECorporal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAECorporal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAECorporal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdAECorporal.Image = CType(resources.GetObject("cmdAECorporal.Image"), System.Drawing.Image)
        Me.cmdAECorporal.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAECorporal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAECorporal.Location = New System.Drawing.Point(31, 179)
        Me.cmdAECorporal.Name = "cmdAECorporal"
        Me.cmdAECorporal.Size = New System.Drawing.Size(304, 60)
        Me.cmdAECorporal.TabIndex = 43
        Me.cmdAECorporal.Text = "ANÁLISIS ESTÉTICO CORPORAL"
        Me.cmdAECorporal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAECorporal.UseVisualStyleBackColor = False
        '
        'cmdAEFacial
        '
        Me.cmdAEFacial.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAEFacial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAEFacial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdAEFacial.Image = CType(resources.GetObject("cmdAEFacial.Image"), System.Drawing.Image)
        Me.cmdAEFacial.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAEFacial.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAEFacial.Location = New System.Drawing.Point(31, 113)
        Me.cmdAEFacial.Name = "cmdAEFacial"
        Me.cmdAEFacial.Size = New System.Drawing.Size(304, 60)
        Me.cmdAEFacial.TabIndex = 42
        Me.cmdAEFacial.Text = "ANÁLISIS ESTÉTICO FACIAL"
        Me.cmdAEFacial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAEFacial.UseVisualStyleBackColor = False
        '
        'cmdCiclos
        '
        Me.cmdCiclos.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdCiclos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCiclos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdCiclos.Image = CType(resources.GetObject("cmdCiclos.Image"), System.Drawing.Image)
        Me.cmdCiclos.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCiclos.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCiclos.Location = New System.Drawing.Point(31, 47)
        Me.cmdCiclos.Name = "cmdCiclos"
        Me.cmdCiclos.Size = New System.Drawing.Size(304, 60)
        Me.cmdCiclos.TabIndex = 41
        Me.cmdCiclos.Text = "CICLOS"
        Me.cmdCiclos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCiclos.UseVisualStyleBackColor = False
        '
        'SeparacionH2
        '
        Me.SeparacionH2.BackColor = System.Drawing.Color.Black
        Me.SeparacionH2.Controls.Add(Me.lblDll)
        Me.SeparacionH2.Controls.Add(Me.cmd_Salir)
        Me.SeparacionH2.Location = New System.Drawing.Point(0, 571)
        Me.SeparacionH2.Name = "SeparacionH2"
        Me.SeparacionH2.Size = New System.Drawing.Size(1016, 170)
        Me.SeparacionH2.TabIndex = 6
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.Yellow
        Me.cmd_Salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Salir.Image = CType(resources.GetObject("cmd_Salir.Image"), System.Drawing.Image)
        Me.cmd_Salir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Salir.Location = New System.Drawing.Point(31, 99)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.Size = New System.Drawing.Size(955, 59)
        Me.cmd_Salir.TabIndex = 1
        Me.cmd_Salir.Text = "SALIR"
        Me.cmd_Salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'SeparacionH1
        '
        Me.SeparacionH1.BackColor = System.Drawing.Color.Black
        Me.SeparacionH1.Controls.Add(Me.lblTitulo)
        Me.SeparacionH1.Controls.Add(Me.Bandera)
        Me.SeparacionH1.Location = New System.Drawing.Point(0, 0)
        Me.SeparacionH1.Name = "SeparacionH1"
        Me.SeparacionH1.Size = New System.Drawing.Size(1016, 96)
        Me.SeparacionH1.TabIndex = 5
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(25, 30)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(327, 35)
        Me.lblTitulo.TabIndex = 23
        Me.lblTitulo.Text = "TRATAMIENTO CORPORAL"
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
        'lblDll
        '
        Me.lblDll.AutoSize = True
        Me.lblDll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblDll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDll.Location = New System.Drawing.Point(-3, 156)
        Me.lblDll.Name = "lblDll"
        Me.lblDll.Size = New System.Drawing.Size(36, 14)
        Me.lblDll.TabIndex = 15
        Me.lblDll.Text = "lblDll"
        Me.lblDll.Visible = False
        '
        'frm_PrincipalTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.SeparacionH2)
        Me.Controls.Add(Me.SeparacionH1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frm_PrincipalTPV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "TRATAMIENTO CORPORAL"
        Me.Panel1.ResumeLayout(False)
        Me.fr_SeparacionPaneles.ResumeLayout(False)
        Me.PanelPellarix.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.SeparacionH2.ResumeLayout(False)
        Me.SeparacionH2.PerformLayout()
        Me.SeparacionH1.ResumeLayout(False)
        Me.SeparacionH1.PerformLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents SeparacionH2 As Panel
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents SeparacionH1 As Panel
    Friend WithEvents lblTitulo As Label
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents cmdTratamientoCorporal As Button
    Friend WithEvents cmdTratamientoFacial As Button
    Friend WithEvents cmdAECorporal As Button
    Friend WithEvents cmdAEFacial As Button
    Friend WithEvents cmdCiclos As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents cmdHistClinica As Button
    Friend WithEvents cmdSeguimientoFotografico As Button
    Friend WithEvents cmdObs As Button
    Friend WithEvents cmdDiagnosticos As Button
    Friend WithEvents PanelPellarix As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cmdCreacionFicha As Button
    Friend WithEvents cmdDocumentos As Button
    Friend WithEvents fr_SeparacionPaneles As Panel
    Friend WithEvents lblDll As Label
End Class
