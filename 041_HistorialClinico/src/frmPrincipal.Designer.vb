Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._componentes = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me._componentes)
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.lblFechaFoto = New System.Windows.Forms.Label()
        Me.cmdFotoAnt = New System.Windows.Forms.Button()
        Me.lblNumFoto = New System.Windows.Forms.Label()
        Me.cmdFotoSig = New System.Windows.Forms.Button()
        Me.picFoto = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEdad = New System.Windows.Forms.TextBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.txtSubes = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtArea = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtCuadri = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtSuprai = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtTri = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtBi = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtGrasa = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtIMC = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPeso = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTalla = New System.Windows.Forms.TextBox()
        Me.cmdDeterminacionesAnt = New System.Windows.Forms.Button()
        Me.lblFechaDeterminaciones = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblNumDeterminaciones = New System.Windows.Forms.Label()
        Me.cmdDeterminacionesSig = New System.Windows.Forms.Button()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.cmdObservacionesAnt = New System.Windows.Forms.Button()
        Me.lblFechaObservaciones = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblNumObservaciones = New System.Windows.Forms.Label()
        Me.cmdObservacionesSig = New System.Windows.Forms.Button()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.cmdPropuestasAnt = New System.Windows.Forms.Button()
        Me.lblFechaPropuestas = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblNumPropuestas = New System.Windows.Forms.Label()
        Me.cmdPropuestasSig = New System.Windows.Forms.Button()
        Me.txtPropuestas = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.cmdInestetismosAnt = New System.Windows.Forms.Button()
        Me.lblFechaInestetismos = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblNumInestetismos = New System.Windows.Forms.Label()
        Me.cmdInestetismosSig = New System.Windows.Forms.Button()
        Me.txtInestetismos = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.cmdPruebasAnt = New System.Windows.Forms.Button()
        Me.lblFechaPruebas = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblNumPruebas = New System.Windows.Forms.Label()
        Me.cmdPruebasSig = New System.Windows.Forms.Button()
        Me.txtPruebas = New System.Windows.Forms.TextBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.cmdFechaAnt = New System.Windows.Forms.Button()
        Me.lblFechaFecha = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblNumFecha = New System.Windows.Forms.Label()
        Me.cmdFechaSig = New System.Windows.Forms.Button()
        Me.txtFecha = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.cmdPerimetroAnt = New System.Windows.Forms.Button()
        Me.lblFechaPerimetro = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblNumPerimetro = New System.Windows.Forms.Label()
        Me.cmdPerimetroSig = New System.Windows.Forms.Button()
        Me.txtPerimetro = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.cmdExploracionAnt = New System.Windows.Forms.Button()
        Me.lblFechaExploracion = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblNumExploracion = New System.Windows.Forms.Label()
        Me.cmdExploracionSig = New System.Windows.Forms.Button()
        Me.txtExploracion = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cmdSituacionAnt = New System.Windows.Forms.Button()
        Me.lblFechaSituacion = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblNumSituacion = New System.Windows.Forms.Label()
        Me.cmdSituacionSig = New System.Windows.Forms.Button()
        Me.txtSituacion = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmdProfilaxisAnt = New System.Windows.Forms.Button()
        Me.lblFechaProfilaxis = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblNumProfilaxis = New System.Windows.Forms.Label()
        Me.cmdProfilaxisSig = New System.Windows.Forms.Button()
        Me.txtProfilaxis = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdAlergiaAnt = New System.Windows.Forms.Button()
        Me.lblFechaAlergias = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblNumAlergias = New System.Windows.Forms.Label()
        Me.cmdAlergiaSig = New System.Windows.Forms.Button()
        Me.txtAlergias = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdAntecedenteAnt = New System.Windows.Forms.Button()
        Me.lblFechaAntecedente = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblNumAntecedente = New System.Windows.Forms.Label()
        Me.cmdAntecedenteSig = New System.Windows.Forms.Button()
        Me.txtAntecedentes = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdMotivoAnt = New System.Windows.Forms.Button()
        Me.lblFechaMotivo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblNumMotivos = New System.Windows.Forms.Label()
        Me.cmdMotivoSig = New System.Windows.Forms.Button()
        Me.txtMotivos = New System.Windows.Forms.TextBox()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.cmdAyudaHtml = New System.Windows.Forms.Button()
        Me.frOKCancel = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdBuscar = New System.Windows.Forms.Button()
        Me.cmdListado = New System.Windows.Forms.Button()
        Me.cmdObservaciones = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.lblNomPaciente = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdProfesional = New System.Windows.Forms.Button()
        Me.lblDll = New System.Windows.Forms.Label()
        Me.frHijo.SuspendLayout()
        Me.Panel15.SuspendLayout()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fr_botones.SuspendLayout()
        Me.frOKCancel.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.frHijo.Controls.Add(Me.Panel15)
        Me.frHijo.Controls.Add(Me.Panel14)
        Me.frHijo.Controls.Add(Me.Panel13)
        Me.frHijo.Controls.Add(Me.Panel11)
        Me.frHijo.Controls.Add(Me.Panel12)
        Me.frHijo.Controls.Add(Me.Panel9)
        Me.frHijo.Controls.Add(Me.Panel10)
        Me.frHijo.Controls.Add(Me.Panel8)
        Me.frHijo.Controls.Add(Me.Panel7)
        Me.frHijo.Controls.Add(Me.Panel6)
        Me.frHijo.Controls.Add(Me.Panel5)
        Me.frHijo.Controls.Add(Me.Panel4)
        Me.frHijo.Controls.Add(Me.Panel3)
        Me.frHijo.Controls.Add(Me.Panel2)
        Me.frHijo.Controls.Add(Me.Panel1)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        resources.ApplyResources(Me.frHijo, "frHijo")
        Me.frHijo.Name = "frHijo"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel15.Controls.Add(Me.lblFechaFoto)
        Me.Panel15.Controls.Add(Me.cmdFotoAnt)
        Me.Panel15.Controls.Add(Me.lblNumFoto)
        Me.Panel15.Controls.Add(Me.cmdFotoSig)
        Me.Panel15.Controls.Add(Me.picFoto)
        Me.Panel15.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.Panel15, "Panel15")
        Me.Panel15.Name = "Panel15"
        '
        'lblFechaFoto
        '
        resources.ApplyResources(Me.lblFechaFoto, "lblFechaFoto")
        Me.lblFechaFoto.Name = "lblFechaFoto"
        '
        'cmdFotoAnt
        '
        Me.cmdFotoAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdFotoAnt, "cmdFotoAnt")
        Me.cmdFotoAnt.Name = "cmdFotoAnt"
        Me.cmdFotoAnt.UseVisualStyleBackColor = False
        '
        'lblNumFoto
        '
        resources.ApplyResources(Me.lblNumFoto, "lblNumFoto")
        Me.lblNumFoto.Name = "lblNumFoto"
        '
        'cmdFotoSig
        '
        Me.cmdFotoSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdFotoSig, "cmdFotoSig")
        Me.cmdFotoSig.Name = "cmdFotoSig"
        Me.cmdFotoSig.UseVisualStyleBackColor = False
        '
        'picFoto
        '
        resources.ApplyResources(Me.picFoto, "picFoto")
        Me.picFoto.Name = "picFoto"
        Me.picFoto.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel14.Controls.Add(Me.Label10)
        Me.Panel14.Controls.Add(Me.txtEdad)
        resources.ApplyResources(Me.Panel14, "Panel14")
        Me.Panel14.Name = "Panel14"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'txtEdad
        '
        Me.txtEdad.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtEdad, "txtEdad")
        Me.txtEdad.Name = "txtEdad"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel13.Controls.Add(Me.txtSubes)
        Me.Panel13.Controls.Add(Me.Label26)
        Me.Panel13.Controls.Add(Me.txtArea)
        Me.Panel13.Controls.Add(Me.Label25)
        Me.Panel13.Controls.Add(Me.txtCuadri)
        Me.Panel13.Controls.Add(Me.Label24)
        Me.Panel13.Controls.Add(Me.Label18)
        Me.Panel13.Controls.Add(Me.txtSuprai)
        Me.Panel13.Controls.Add(Me.Label19)
        Me.Panel13.Controls.Add(Me.Label21)
        Me.Panel13.Controls.Add(Me.txtTri)
        Me.Panel13.Controls.Add(Me.Label22)
        Me.Panel13.Controls.Add(Me.txtBi)
        Me.Panel13.Controls.Add(Me.Label16)
        Me.Panel13.Controls.Add(Me.txtGrasa)
        Me.Panel13.Controls.Add(Me.Label15)
        Me.Panel13.Controls.Add(Me.txtIMC)
        Me.Panel13.Controls.Add(Me.Label13)
        Me.Panel13.Controls.Add(Me.txtPeso)
        Me.Panel13.Controls.Add(Me.Label12)
        Me.Panel13.Controls.Add(Me.txtTalla)
        Me.Panel13.Controls.Add(Me.cmdDeterminacionesAnt)
        Me.Panel13.Controls.Add(Me.lblFechaDeterminaciones)
        Me.Panel13.Controls.Add(Me.Label9)
        Me.Panel13.Controls.Add(Me.lblNumDeterminaciones)
        Me.Panel13.Controls.Add(Me.cmdDeterminacionesSig)
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.Name = "Panel13"
        '
        'txtSubes
        '
        Me.txtSubes.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtSubes, "txtSubes")
        Me.txtSubes.Name = "txtSubes"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'txtArea
        '
        Me.txtArea.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtArea, "txtArea")
        Me.txtArea.Name = "txtArea"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'txtCuadri
        '
        Me.txtCuadri.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtCuadri, "txtCuadri")
        Me.txtCuadri.Name = "txtCuadri"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'txtSuprai
        '
        Me.txtSuprai.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtSuprai, "txtSuprai")
        Me.txtSuprai.Name = "txtSuprai"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'txtTri
        '
        Me.txtTri.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtTri, "txtTri")
        Me.txtTri.Name = "txtTri"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'txtBi
        '
        Me.txtBi.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtBi, "txtBi")
        Me.txtBi.Name = "txtBi"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'txtGrasa
        '
        Me.txtGrasa.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtGrasa, "txtGrasa")
        Me.txtGrasa.Name = "txtGrasa"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'txtIMC
        '
        Me.txtIMC.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtIMC, "txtIMC")
        Me.txtIMC.Name = "txtIMC"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'txtPeso
        '
        Me.txtPeso.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtPeso, "txtPeso")
        Me.txtPeso.Name = "txtPeso"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'txtTalla
        '
        Me.txtTalla.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtTalla, "txtTalla")
        Me.txtTalla.Name = "txtTalla"
        '
        'cmdDeterminacionesAnt
        '
        Me.cmdDeterminacionesAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdDeterminacionesAnt, "cmdDeterminacionesAnt")
        Me.cmdDeterminacionesAnt.Name = "cmdDeterminacionesAnt"
        Me.cmdDeterminacionesAnt.UseVisualStyleBackColor = False
        '
        'lblFechaDeterminaciones
        '
        resources.ApplyResources(Me.lblFechaDeterminaciones, "lblFechaDeterminaciones")
        Me.lblFechaDeterminaciones.Name = "lblFechaDeterminaciones"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'lblNumDeterminaciones
        '
        resources.ApplyResources(Me.lblNumDeterminaciones, "lblNumDeterminaciones")
        Me.lblNumDeterminaciones.Name = "lblNumDeterminaciones"
        '
        'cmdDeterminacionesSig
        '
        Me.cmdDeterminacionesSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdDeterminacionesSig, "cmdDeterminacionesSig")
        Me.cmdDeterminacionesSig.Name = "cmdDeterminacionesSig"
        Me.cmdDeterminacionesSig.UseVisualStyleBackColor = False
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel11.Controls.Add(Me.cmdObservacionesAnt)
        Me.Panel11.Controls.Add(Me.lblFechaObservaciones)
        Me.Panel11.Controls.Add(Me.Label20)
        Me.Panel11.Controls.Add(Me.lblNumObservaciones)
        Me.Panel11.Controls.Add(Me.cmdObservacionesSig)
        Me.Panel11.Controls.Add(Me.txtObservaciones)
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.Name = "Panel11"
        '
        'cmdObservacionesAnt
        '
        Me.cmdObservacionesAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdObservacionesAnt, "cmdObservacionesAnt")
        Me.cmdObservacionesAnt.Name = "cmdObservacionesAnt"
        Me.cmdObservacionesAnt.UseVisualStyleBackColor = False
        '
        'lblFechaObservaciones
        '
        resources.ApplyResources(Me.lblFechaObservaciones, "lblFechaObservaciones")
        Me.lblFechaObservaciones.Name = "lblFechaObservaciones"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'lblNumObservaciones
        '
        resources.ApplyResources(Me.lblNumObservaciones, "lblNumObservaciones")
        Me.lblNumObservaciones.Name = "lblNumObservaciones"
        '
        'cmdObservacionesSig
        '
        Me.cmdObservacionesSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdObservacionesSig, "cmdObservacionesSig")
        Me.cmdObservacionesSig.Name = "cmdObservacionesSig"
        Me.cmdObservacionesSig.UseVisualStyleBackColor = False
        '
        'txtObservaciones
        '
        Me.txtObservaciones.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtObservaciones, "txtObservaciones")
        Me.txtObservaciones.Name = "txtObservaciones"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel12.Controls.Add(Me.cmdPropuestasAnt)
        Me.Panel12.Controls.Add(Me.lblFechaPropuestas)
        Me.Panel12.Controls.Add(Me.Label23)
        Me.Panel12.Controls.Add(Me.lblNumPropuestas)
        Me.Panel12.Controls.Add(Me.cmdPropuestasSig)
        Me.Panel12.Controls.Add(Me.txtPropuestas)
        resources.ApplyResources(Me.Panel12, "Panel12")
        Me.Panel12.Name = "Panel12"
        '
        'cmdPropuestasAnt
        '
        Me.cmdPropuestasAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdPropuestasAnt, "cmdPropuestasAnt")
        Me.cmdPropuestasAnt.Name = "cmdPropuestasAnt"
        Me.cmdPropuestasAnt.UseVisualStyleBackColor = False
        '
        'lblFechaPropuestas
        '
        resources.ApplyResources(Me.lblFechaPropuestas, "lblFechaPropuestas")
        Me.lblFechaPropuestas.Name = "lblFechaPropuestas"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'lblNumPropuestas
        '
        resources.ApplyResources(Me.lblNumPropuestas, "lblNumPropuestas")
        Me.lblNumPropuestas.Name = "lblNumPropuestas"
        '
        'cmdPropuestasSig
        '
        Me.cmdPropuestasSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdPropuestasSig, "cmdPropuestasSig")
        Me.cmdPropuestasSig.Name = "cmdPropuestasSig"
        Me.cmdPropuestasSig.UseVisualStyleBackColor = False
        '
        'txtPropuestas
        '
        Me.txtPropuestas.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtPropuestas, "txtPropuestas")
        Me.txtPropuestas.Name = "txtPropuestas"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel9.Controls.Add(Me.cmdInestetismosAnt)
        Me.Panel9.Controls.Add(Me.lblFechaInestetismos)
        Me.Panel9.Controls.Add(Me.Label14)
        Me.Panel9.Controls.Add(Me.lblNumInestetismos)
        Me.Panel9.Controls.Add(Me.cmdInestetismosSig)
        Me.Panel9.Controls.Add(Me.txtInestetismos)
        resources.ApplyResources(Me.Panel9, "Panel9")
        Me.Panel9.Name = "Panel9"
        '
        'cmdInestetismosAnt
        '
        Me.cmdInestetismosAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdInestetismosAnt, "cmdInestetismosAnt")
        Me.cmdInestetismosAnt.Name = "cmdInestetismosAnt"
        Me.cmdInestetismosAnt.UseVisualStyleBackColor = False
        '
        'lblFechaInestetismos
        '
        resources.ApplyResources(Me.lblFechaInestetismos, "lblFechaInestetismos")
        Me.lblFechaInestetismos.Name = "lblFechaInestetismos"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'lblNumInestetismos
        '
        resources.ApplyResources(Me.lblNumInestetismos, "lblNumInestetismos")
        Me.lblNumInestetismos.Name = "lblNumInestetismos"
        '
        'cmdInestetismosSig
        '
        Me.cmdInestetismosSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdInestetismosSig, "cmdInestetismosSig")
        Me.cmdInestetismosSig.Name = "cmdInestetismosSig"
        Me.cmdInestetismosSig.UseVisualStyleBackColor = False
        '
        'txtInestetismos
        '
        Me.txtInestetismos.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtInestetismos, "txtInestetismos")
        Me.txtInestetismos.Name = "txtInestetismos"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel10.Controls.Add(Me.cmdPruebasAnt)
        Me.Panel10.Controls.Add(Me.lblFechaPruebas)
        Me.Panel10.Controls.Add(Me.Label17)
        Me.Panel10.Controls.Add(Me.lblNumPruebas)
        Me.Panel10.Controls.Add(Me.cmdPruebasSig)
        Me.Panel10.Controls.Add(Me.txtPruebas)
        resources.ApplyResources(Me.Panel10, "Panel10")
        Me.Panel10.Name = "Panel10"
        '
        'cmdPruebasAnt
        '
        Me.cmdPruebasAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdPruebasAnt, "cmdPruebasAnt")
        Me.cmdPruebasAnt.Name = "cmdPruebasAnt"
        Me.cmdPruebasAnt.UseVisualStyleBackColor = False
        '
        'lblFechaPruebas
        '
        resources.ApplyResources(Me.lblFechaPruebas, "lblFechaPruebas")
        Me.lblFechaPruebas.Name = "lblFechaPruebas"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'lblNumPruebas
        '
        resources.ApplyResources(Me.lblNumPruebas, "lblNumPruebas")
        Me.lblNumPruebas.Name = "lblNumPruebas"
        '
        'cmdPruebasSig
        '
        Me.cmdPruebasSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdPruebasSig, "cmdPruebasSig")
        Me.cmdPruebasSig.Name = "cmdPruebasSig"
        Me.cmdPruebasSig.UseVisualStyleBackColor = False
        '
        'txtPruebas
        '
        Me.txtPruebas.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtPruebas, "txtPruebas")
        Me.txtPruebas.Name = "txtPruebas"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel8.Controls.Add(Me.cmdFechaAnt)
        Me.Panel8.Controls.Add(Me.lblFechaFecha)
        Me.Panel8.Controls.Add(Me.Label11)
        Me.Panel8.Controls.Add(Me.lblNumFecha)
        Me.Panel8.Controls.Add(Me.cmdFechaSig)
        Me.Panel8.Controls.Add(Me.txtFecha)
        resources.ApplyResources(Me.Panel8, "Panel8")
        Me.Panel8.Name = "Panel8"
        '
        'cmdFechaAnt
        '
        Me.cmdFechaAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdFechaAnt, "cmdFechaAnt")
        Me.cmdFechaAnt.Name = "cmdFechaAnt"
        Me.cmdFechaAnt.UseVisualStyleBackColor = False
        '
        'lblFechaFecha
        '
        resources.ApplyResources(Me.lblFechaFecha, "lblFechaFecha")
        Me.lblFechaFecha.Name = "lblFechaFecha"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'lblNumFecha
        '
        resources.ApplyResources(Me.lblNumFecha, "lblNumFecha")
        Me.lblNumFecha.Name = "lblNumFecha"
        '
        'cmdFechaSig
        '
        Me.cmdFechaSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdFechaSig, "cmdFechaSig")
        Me.cmdFechaSig.Name = "cmdFechaSig"
        Me.cmdFechaSig.UseVisualStyleBackColor = False
        '
        'txtFecha
        '
        Me.txtFecha.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtFecha, "txtFecha")
        Me.txtFecha.Name = "txtFecha"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel7.Controls.Add(Me.cmdPerimetroAnt)
        Me.Panel7.Controls.Add(Me.lblFechaPerimetro)
        Me.Panel7.Controls.Add(Me.Label8)
        Me.Panel7.Controls.Add(Me.lblNumPerimetro)
        Me.Panel7.Controls.Add(Me.cmdPerimetroSig)
        Me.Panel7.Controls.Add(Me.txtPerimetro)
        resources.ApplyResources(Me.Panel7, "Panel7")
        Me.Panel7.Name = "Panel7"
        '
        'cmdPerimetroAnt
        '
        Me.cmdPerimetroAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdPerimetroAnt, "cmdPerimetroAnt")
        Me.cmdPerimetroAnt.Name = "cmdPerimetroAnt"
        Me.cmdPerimetroAnt.UseVisualStyleBackColor = False
        '
        'lblFechaPerimetro
        '
        resources.ApplyResources(Me.lblFechaPerimetro, "lblFechaPerimetro")
        Me.lblFechaPerimetro.Name = "lblFechaPerimetro"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'lblNumPerimetro
        '
        resources.ApplyResources(Me.lblNumPerimetro, "lblNumPerimetro")
        Me.lblNumPerimetro.Name = "lblNumPerimetro"
        '
        'cmdPerimetroSig
        '
        Me.cmdPerimetroSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdPerimetroSig, "cmdPerimetroSig")
        Me.cmdPerimetroSig.Name = "cmdPerimetroSig"
        Me.cmdPerimetroSig.UseVisualStyleBackColor = False
        '
        'txtPerimetro
        '
        Me.txtPerimetro.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtPerimetro, "txtPerimetro")
        Me.txtPerimetro.Name = "txtPerimetro"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel6.Controls.Add(Me.cmdExploracionAnt)
        Me.Panel6.Controls.Add(Me.lblFechaExploracion)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.lblNumExploracion)
        Me.Panel6.Controls.Add(Me.cmdExploracionSig)
        Me.Panel6.Controls.Add(Me.txtExploracion)
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Name = "Panel6"
        '
        'cmdExploracionAnt
        '
        Me.cmdExploracionAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdExploracionAnt, "cmdExploracionAnt")
        Me.cmdExploracionAnt.Name = "cmdExploracionAnt"
        Me.cmdExploracionAnt.UseVisualStyleBackColor = False
        '
        'lblFechaExploracion
        '
        resources.ApplyResources(Me.lblFechaExploracion, "lblFechaExploracion")
        Me.lblFechaExploracion.Name = "lblFechaExploracion"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'lblNumExploracion
        '
        resources.ApplyResources(Me.lblNumExploracion, "lblNumExploracion")
        Me.lblNumExploracion.Name = "lblNumExploracion"
        '
        'cmdExploracionSig
        '
        Me.cmdExploracionSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdExploracionSig, "cmdExploracionSig")
        Me.cmdExploracionSig.Name = "cmdExploracionSig"
        Me.cmdExploracionSig.UseVisualStyleBackColor = False
        '
        'txtExploracion
        '
        Me.txtExploracion.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtExploracion, "txtExploracion")
        Me.txtExploracion.Name = "txtExploracion"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel5.Controls.Add(Me.cmdSituacionAnt)
        Me.Panel5.Controls.Add(Me.lblFechaSituacion)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.lblNumSituacion)
        Me.Panel5.Controls.Add(Me.cmdSituacionSig)
        Me.Panel5.Controls.Add(Me.txtSituacion)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'cmdSituacionAnt
        '
        Me.cmdSituacionAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdSituacionAnt, "cmdSituacionAnt")
        Me.cmdSituacionAnt.Name = "cmdSituacionAnt"
        Me.cmdSituacionAnt.UseVisualStyleBackColor = False
        '
        'lblFechaSituacion
        '
        resources.ApplyResources(Me.lblFechaSituacion, "lblFechaSituacion")
        Me.lblFechaSituacion.Name = "lblFechaSituacion"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'lblNumSituacion
        '
        resources.ApplyResources(Me.lblNumSituacion, "lblNumSituacion")
        Me.lblNumSituacion.Name = "lblNumSituacion"
        '
        'cmdSituacionSig
        '
        Me.cmdSituacionSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdSituacionSig, "cmdSituacionSig")
        Me.cmdSituacionSig.Name = "cmdSituacionSig"
        Me.cmdSituacionSig.UseVisualStyleBackColor = False
        '
        'txtSituacion
        '
        Me.txtSituacion.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtSituacion, "txtSituacion")
        Me.txtSituacion.Name = "txtSituacion"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel4.Controls.Add(Me.cmdProfilaxisAnt)
        Me.Panel4.Controls.Add(Me.lblFechaProfilaxis)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.lblNumProfilaxis)
        Me.Panel4.Controls.Add(Me.cmdProfilaxisSig)
        Me.Panel4.Controls.Add(Me.txtProfilaxis)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'cmdProfilaxisAnt
        '
        Me.cmdProfilaxisAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdProfilaxisAnt, "cmdProfilaxisAnt")
        Me.cmdProfilaxisAnt.Name = "cmdProfilaxisAnt"
        Me.cmdProfilaxisAnt.UseVisualStyleBackColor = False
        '
        'lblFechaProfilaxis
        '
        resources.ApplyResources(Me.lblFechaProfilaxis, "lblFechaProfilaxis")
        Me.lblFechaProfilaxis.Name = "lblFechaProfilaxis"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lblNumProfilaxis
        '
        resources.ApplyResources(Me.lblNumProfilaxis, "lblNumProfilaxis")
        Me.lblNumProfilaxis.Name = "lblNumProfilaxis"
        '
        'cmdProfilaxisSig
        '
        Me.cmdProfilaxisSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdProfilaxisSig, "cmdProfilaxisSig")
        Me.cmdProfilaxisSig.Name = "cmdProfilaxisSig"
        Me.cmdProfilaxisSig.UseVisualStyleBackColor = False
        '
        'txtProfilaxis
        '
        Me.txtProfilaxis.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtProfilaxis, "txtProfilaxis")
        Me.txtProfilaxis.Name = "txtProfilaxis"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel3.Controls.Add(Me.cmdAlergiaAnt)
        Me.Panel3.Controls.Add(Me.lblFechaAlergias)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.lblNumAlergias)
        Me.Panel3.Controls.Add(Me.cmdAlergiaSig)
        Me.Panel3.Controls.Add(Me.txtAlergias)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'cmdAlergiaAnt
        '
        Me.cmdAlergiaAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdAlergiaAnt, "cmdAlergiaAnt")
        Me.cmdAlergiaAnt.Name = "cmdAlergiaAnt"
        Me.cmdAlergiaAnt.UseVisualStyleBackColor = False
        '
        'lblFechaAlergias
        '
        resources.ApplyResources(Me.lblFechaAlergias, "lblFechaAlergias")
        Me.lblFechaAlergias.Name = "lblFechaAlergias"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'lblNumAlergias
        '
        resources.ApplyResources(Me.lblNumAlergias, "lblNumAlergias")
        Me.lblNumAlergias.Name = "lblNumAlergias"
        '
        'cmdAlergiaSig
        '
        Me.cmdAlergiaSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdAlergiaSig, "cmdAlergiaSig")
        Me.cmdAlergiaSig.Name = "cmdAlergiaSig"
        Me.cmdAlergiaSig.UseVisualStyleBackColor = False
        '
        'txtAlergias
        '
        Me.txtAlergias.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtAlergias, "txtAlergias")
        Me.txtAlergias.Name = "txtAlergias"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel2.Controls.Add(Me.cmdAntecedenteAnt)
        Me.Panel2.Controls.Add(Me.lblFechaAntecedente)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lblNumAntecedente)
        Me.Panel2.Controls.Add(Me.cmdAntecedenteSig)
        Me.Panel2.Controls.Add(Me.txtAntecedentes)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'cmdAntecedenteAnt
        '
        Me.cmdAntecedenteAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdAntecedenteAnt, "cmdAntecedenteAnt")
        Me.cmdAntecedenteAnt.Name = "cmdAntecedenteAnt"
        Me.cmdAntecedenteAnt.UseVisualStyleBackColor = False
        '
        'lblFechaAntecedente
        '
        resources.ApplyResources(Me.lblFechaAntecedente, "lblFechaAntecedente")
        Me.lblFechaAntecedente.Name = "lblFechaAntecedente"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'lblNumAntecedente
        '
        resources.ApplyResources(Me.lblNumAntecedente, "lblNumAntecedente")
        Me.lblNumAntecedente.Name = "lblNumAntecedente"
        '
        'cmdAntecedenteSig
        '
        Me.cmdAntecedenteSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdAntecedenteSig, "cmdAntecedenteSig")
        Me.cmdAntecedenteSig.Name = "cmdAntecedenteSig"
        Me.cmdAntecedenteSig.UseVisualStyleBackColor = False
        '
        'txtAntecedentes
        '
        Me.txtAntecedentes.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtAntecedentes, "txtAntecedentes")
        Me.txtAntecedentes.Name = "txtAntecedentes"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cmdMotivoAnt)
        Me.Panel1.Controls.Add(Me.lblFechaMotivo)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblNumMotivos)
        Me.Panel1.Controls.Add(Me.cmdMotivoSig)
        Me.Panel1.Controls.Add(Me.txtMotivos)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'cmdMotivoAnt
        '
        Me.cmdMotivoAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdMotivoAnt, "cmdMotivoAnt")
        Me.cmdMotivoAnt.Name = "cmdMotivoAnt"
        Me.cmdMotivoAnt.UseVisualStyleBackColor = False
        '
        'lblFechaMotivo
        '
        resources.ApplyResources(Me.lblFechaMotivo, "lblFechaMotivo")
        Me.lblFechaMotivo.Name = "lblFechaMotivo"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lblNumMotivos
        '
        resources.ApplyResources(Me.lblNumMotivos, "lblNumMotivos")
        Me.lblNumMotivos.Name = "lblNumMotivos"
        '
        'cmdMotivoSig
        '
        Me.cmdMotivoSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdMotivoSig, "cmdMotivoSig")
        Me.cmdMotivoSig.Name = "cmdMotivoSig"
        Me.cmdMotivoSig.UseVisualStyleBackColor = False
        '
        'txtMotivos
        '
        Me.txtMotivos.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtMotivos, "txtMotivos")
        Me.txtMotivos.Name = "txtMotivos"
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH1, "fr_SeparacionH1")
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        '
        'lblTitulo
        '
        resources.ApplyResources(Me.lblTitulo, "lblTitulo")
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.Name = "lblTitulo"
        '
        'Bandera
        '
        resources.ApplyResources(Me.Bandera, "Bandera")
        Me.Bandera.Name = "Bandera"
        Me.Bandera.TabStop = False
        '
        'fr_botones
        '
        Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.fr_botones.Controls.Add(Me.lblDll)
        Me.fr_botones.Controls.Add(Me.cmdAyudaHtml)
        Me.fr_botones.Controls.Add(Me.frOKCancel)
        Me.fr_botones.Controls.Add(Me.cmdBuscar)
        Me.fr_botones.Controls.Add(Me.cmdListado)
        Me.fr_botones.Controls.Add(Me.cmdObservaciones)
        Me.fr_botones.Controls.Add(Me.cmdNuevo)
        Me.fr_botones.Controls.Add(Me.cmd_Ayuda)
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        resources.ApplyResources(Me.fr_botones, "fr_botones")
        Me.fr_botones.Name = "fr_botones"
        '
        'cmdAyudaHtml
        '
        Me.cmdAyudaHtml.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdAyudaHtml, "cmdAyudaHtml")
        Me.cmdAyudaHtml.Name = "cmdAyudaHtml"
        Me.cmdAyudaHtml.UseVisualStyleBackColor = False
        '
        'frOKCancel
        '
        Me.frOKCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.frOKCancel.Controls.Add(Me.cmdCancelar)
        Me.frOKCancel.Controls.Add(Me.cmdAceptar)
        resources.ApplyResources(Me.frOKCancel, "frOKCancel")
        Me.frOKCancel.Name = "frOKCancel"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdCancelar, "cmdCancelar")
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdAceptar, "cmdAceptar")
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'cmdBuscar
        '
        Me.cmdBuscar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdBuscar, "cmdBuscar")
        Me.cmdBuscar.Name = "cmdBuscar"
        Me.cmdBuscar.UseVisualStyleBackColor = False
        '
        'cmdListado
        '
        Me.cmdListado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdListado, "cmdListado")
        Me.cmdListado.Name = "cmdListado"
        Me.cmdListado.UseVisualStyleBackColor = False
        '
        'cmdObservaciones
        '
        Me.cmdObservaciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdObservaciones, "cmdObservaciones")
        Me.cmdObservaciones.Name = "cmdObservaciones"
        Me.cmdObservaciones.UseVisualStyleBackColor = False
        '
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdNuevo, "cmdNuevo")
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmd_Ayuda, "cmd_Ayuda")
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmd_Salir, "cmd_Salir")
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.ImagenTitulo, "ImagenTitulo")
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame4.Controls.Add(Me.lbIdiomas)
        Me.Frame4.Controls.Add(Me.fr_Zoom4)
        Me.Frame4.Controls.Add(Me.fr_Zoom3)
        Me.Frame4.Controls.Add(Me.fr_Zoom2)
        Me.Frame4.Controls.Add(Me.fr_Zoom1)
        resources.ApplyResources(Me.Frame4, "Frame4")
        Me.Frame4.Name = "Frame4"
        '
        'lbIdiomas
        '
        Me.lbIdiomas.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.lbIdiomas, "lbIdiomas")
        Me.lbIdiomas.FormattingEnabled = True
        Me.lbIdiomas.Items.AddRange(New Object() {resources.GetString("lbIdiomas.Items"), resources.GetString("lbIdiomas.Items1"), resources.GetString("lbIdiomas.Items2"), resources.GetString("lbIdiomas.Items3"), resources.GetString("lbIdiomas.Items4"), resources.GetString("lbIdiomas.Items5"), resources.GetString("lbIdiomas.Items6")})
        Me.lbIdiomas.Name = "lbIdiomas"
        '
        'fr_Zoom4
        '
        Me.fr_Zoom4.BackColor = System.Drawing.Color.LightGray
        resources.ApplyResources(Me.fr_Zoom4, "fr_Zoom4")
        Me.fr_Zoom4.Name = "fr_Zoom4"
        Me.fr_Zoom4.UseVisualStyleBackColor = False
        '
        'fr_Zoom3
        '
        Me.fr_Zoom3.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.fr_Zoom3, "fr_Zoom3")
        Me.fr_Zoom3.Name = "fr_Zoom3"
        Me.fr_Zoom3.UseVisualStyleBackColor = False
        '
        'fr_Zoom2
        '
        Me.fr_Zoom2.BackColor = System.Drawing.Color.DarkGray
        Me.fr_Zoom2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.fr_Zoom2, "fr_Zoom2")
        Me.fr_Zoom2.Name = "fr_Zoom2"
        Me.fr_Zoom2.UseVisualStyleBackColor = False
        '
        'fr_Zoom1
        '
        Me.fr_Zoom1.BackColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.fr_Zoom1, "fr_Zoom1")
        Me.fr_Zoom1.Name = "fr_Zoom1"
        Me.fr_Zoom1.UseVisualStyleBackColor = False
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.lblNomPaciente)
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Controls.Add(Me.Button1)
        Me.fr_cabecera.Controls.Add(Me.cmdProfesional)
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.fr_botones)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        resources.ApplyResources(Me.fr_cabecera, "fr_cabecera")
        Me.fr_cabecera.Name = "fr_cabecera"
        '
        'lblNomPaciente
        '
        resources.ApplyResources(Me.lblNomPaciente, "lblNomPaciente")
        Me.lblNomPaciente.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblNomPaciente.Name = "lblNomPaciente"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cmdProfesional
        '
        Me.cmdProfesional.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdProfesional, "cmdProfesional")
        Me.cmdProfesional.Name = "cmdProfesional"
        Me.cmdProfesional.UseVisualStyleBackColor = False
        '
        'lblDll
        '
        resources.ApplyResources(Me.lblDll, "lblDll")
        Me.lblDll.Name = "lblDll"
        '
        'frmPrincipal
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.fr_cabecera)
        Me.Name = "frmPrincipal"
        Me.frHijo.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.picFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_botones.ResumeLayout(False)
        Me.fr_botones.PerformLayout()
        Me.frOKCancel.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
