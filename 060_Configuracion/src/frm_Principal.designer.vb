Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Principal))
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.Components)
        Me.LblInfo_Zoom3 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom4 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom1 = New System.Windows.Forms.Label()
        Me.lblInfo_bandera = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom2 = New System.Windows.Forms.Label()
        Me.frEliminarDatosPrueba = New System.Windows.Forms.Panel()
        Me.LocucionVoz3 = New LocucionVoz.LocucionVoz()
        Me.fr_SeparacionH5 = New System.Windows.Forms.Panel()
        Me.cmdCancelarEliminarDatosPrueba = New System.Windows.Forms.Button()
        Me.cmdAceptarEliminarDatosPrueba = New System.Windows.Forms.Button()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.frHorario = New System.Windows.Forms.Panel()
        Me.LocucionVoz2 = New LocucionVoz.LocucionVoz()
        Me.fr_SeparacionH4 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtHastaMinutos = New System.Windows.Forms.ComboBox()
        Me.txtDesdeMinutos = New System.Windows.Forms.ComboBox()
        Me.txtHasta = New System.Windows.Forms.ComboBox()
        Me.txtDesde = New System.Windows.Forms.ComboBox()
        Me.cmdCancelarHorario = New System.Windows.Forms.Button()
        Me.cmdAceptarHorario = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.fr_Generales = New System.Windows.Forms.Panel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmdNoImagen = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PicPellarix = New System.Windows.Forms.PictureBox()
        Me.picTPV = New System.Windows.Forms.PictureBox()
        Me.piclogo = New System.Windows.Forms.PictureBox()
        Me.cmdImgDefecto = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTelefono = New System.Windows.Forms.TextBox()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCIF = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblIdFiscal = New System.Windows.Forms.Label()
        Me.txtDireccion = New System.Windows.Forms.TextBox()
        Me.txtCP = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPoblacion = New System.Windows.Forms.TextBox()
        Me.txtProvincia = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkAnimaciones = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Lb_color16 = New System.Windows.Forms.Label()
        Me.txt_color16 = New System.Windows.Forms.TextBox()
        Me.Lb_color15 = New System.Windows.Forms.Label()
        Me.txt_color15 = New System.Windows.Forms.TextBox()
        Me.Lb_color14 = New System.Windows.Forms.Label()
        Me.Lb_color13 = New System.Windows.Forms.Label()
        Me.txt_color11 = New System.Windows.Forms.TextBox()
        Me.txt_color13 = New System.Windows.Forms.TextBox()
        Me.Lb_color10 = New System.Windows.Forms.Label()
        Me.txt_color10 = New System.Windows.Forms.TextBox()
        Me.Lb_color12 = New System.Windows.Forms.Label()
        Me.txt_color12 = New System.Windows.Forms.TextBox()
        Me.txt_color14 = New System.Windows.Forms.TextBox()
        Me.Lb_color11 = New System.Windows.Forms.Label()
        Me.Lb_color9 = New System.Windows.Forms.Label()
        Me.txt_color9 = New System.Windows.Forms.TextBox()
        Me.lb_color_actual = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Lb_color8 = New System.Windows.Forms.Label()
        Me.txt_color1 = New System.Windows.Forms.TextBox()
        Me.Lb_color7 = New System.Windows.Forms.Label()
        Me.txt_color3 = New System.Windows.Forms.TextBox()
        Me.Lb_color2 = New System.Windows.Forms.Label()
        Me.txt_color5 = New System.Windows.Forms.TextBox()
        Me.Lb_color3 = New System.Windows.Forms.Label()
        Me.txt_color7 = New System.Windows.Forms.TextBox()
        Me.Lb_color4 = New System.Windows.Forms.Label()
        Me.txt_color4 = New System.Windows.Forms.TextBox()
        Me.Lb_color6 = New System.Windows.Forms.Label()
        Me.txt_color6 = New System.Windows.Forms.TextBox()
        Me.txt_color8 = New System.Windows.Forms.TextBox()
        Me.Lb_color5 = New System.Windows.Forms.Label()
        Me.txt_color2 = New System.Windows.Forms.TextBox()
        Me.Lb_color1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optNoIncluido = New System.Windows.Forms.RadioButton()
        Me.optIncluido = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtNumCopias = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.optAlbaran = New System.Windows.Forms.RadioButton()
        Me.optTickets = New System.Windows.Forms.RadioButton()
        Me.optFacturas = New System.Windows.Forms.RadioButton()
        Me.fr_SeparacionH2 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.cmdConfRegional = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.txtUltBoleta = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtBoletaInicial = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkDobleNumeracion = New System.Windows.Forms.CheckBox()
        Me.txtUltimoNum = New System.Windows.Forms.TextBox()
        Me.txtNumFacInicial = New System.Windows.Forms.TextBox()
        Me.txtUltimoRect = New System.Windows.Forms.TextBox()
        Me.txtNumRectInicial = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.fr_Otros = New System.Windows.Forms.Panel()
        Me.fr_balanza = New System.Windows.Forms.Panel()
        Me.BotonAyuda2 = New BotonAyuda.BotonAyuda()
        Me.bt_salir_balanza = New System.Windows.Forms.Button()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.chk_ean13_nuevo = New System.Windows.Forms.CheckBox()
        Me.bt_cerrar = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chkBalanza = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.check_code128 = New System.Windows.Forms.CheckBox()
        Me.check_ean13 = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkNoCambiarFechaVenta = New System.Windows.Forms.CheckBox()
        Me.chkVeriFactu = New System.Windows.Forms.CheckBox()
        Me.LocucionVozMini12 = New LocucionVoz.LocucionVozMini()
        Me.LocucionVozMini11 = New LocucionVoz.LocucionVozMini()
        Me.LocucionVozMini10 = New LocucionVoz.LocucionVozMini()
        Me.LocucionVozMini9 = New LocucionVoz.LocucionVozMini()
        Me.LocucionVozMini8 = New LocucionVoz.LocucionVozMini()
        Me.LocucionVozMini7 = New LocucionVoz.LocucionVozMini()
        Me.LocucionVozMini6 = New LocucionVoz.LocucionVozMini()
        Me.LocucionVozMini5 = New LocucionVoz.LocucionVozMini()
        Me.LocucionVozMini4 = New LocucionVoz.LocucionVozMini()
        Me.LocucionVozMini3 = New LocucionVoz.LocucionVozMini()
        Me.LocucionVozMini2 = New LocucionVoz.LocucionVozMini()
        Me.LocucionVozMini1 = New LocucionVoz.LocucionVozMini()
        Me.chkFacturasRect = New System.Windows.Forms.CheckBox()
        Me.cmdAceptarSqlServer = New System.Windows.Forms.Button()
        Me.txtServidorSqlServer = New System.Windows.Forms.TextBox()
        Me.ChkPedirEmpleado = New System.Windows.Forms.CheckBox()
        Me.chkBloqueoSinStock = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkActivarFiltroTerminal = New System.Windows.Forms.CheckBox()
        Me.chkContraseñas = New System.Windows.Forms.CheckBox()
        Me.chkConteoCierre = New System.Windows.Forms.CheckBox()
        Me.chkEspDinDep = New System.Windows.Forms.CheckBox()
        Me.chkVariosPrecios = New System.Windows.Forms.CheckBox()
        Me.chkPrivacidad = New System.Windows.Forms.CheckBox()
        Me.lblServidorSqlServer = New System.Windows.Forms.Label()
        Me.chkCajaDiaria = New System.Windows.Forms.CheckBox()
        Me.txtHelp = New System.Windows.Forms.TextBox()
        Me.chkSqlServer = New System.Windows.Forms.CheckBox()
        Me.chkTicketBai = New System.Windows.Forms.CheckBox()
        Me.chkCierreCiego = New System.Windows.Forms.CheckBox()
        Me.cb_balanza = New System.Windows.Forms.Button()
        Me.cmdEtiqueta = New System.Windows.Forms.Button()
        Me.fr_SeparacionH3 = New System.Windows.Forms.Panel()
        Me.cmdHorario = New System.Windows.Forms.Button()
        Me.cmdConfigVisor = New System.Windows.Forms.Button()
        Me.cmdIncidencias = New System.Windows.Forms.Button()
        Me.cmdPWDireccion = New System.Windows.Forms.Button()
        Me.cmdPermisos = New System.Windows.Forms.Button()
        Me.cmdContratro = New System.Windows.Forms.Button()
        Me.cmdIdiomas = New System.Windows.Forms.Button()
        Me.cmdTicket = New System.Windows.Forms.Button()
        Me.cmdConfCajetin = New System.Windows.Forms.Button()
        Me.cmdImpresoras = New System.Windows.Forms.Button()
        Me.cmdProteccion = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.cmdCajonInteligente = New System.Windows.Forms.Button()
        Me.cmdObsFactura = New System.Windows.Forms.Button()
        Me.cmdEliminarDatosPrueba = New System.Windows.Forms.Button()
        Me.cmdCierreAño = New System.Windows.Forms.Button()
        Me.LocucionVoz1 = New LocucionVoz.LocucionVoz()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.lblDll = New System.Windows.Forms.Label()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.fm_boton = New System.Windows.Forms.Panel()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.cmdCodigoQR = New System.Windows.Forms.Button()
        Me.lblTapaFacturas = New System.Windows.Forms.Label()
        Me.cmdRetiradas = New System.Windows.Forms.Button()
        Me.cmdFacturas = New System.Windows.Forms.Button()
        Me.cmdPrecios = New System.Windows.Forms.Button()
        Me.cmdCopiaSeguridad = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.cmdAsistenteIA = New System.Windows.Forms.Button()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.cmd_Otros = New System.Windows.Forms.Button()
        Me.cmd_Generales = New System.Windows.Forms.Button()
        Me.frEliminarDatosPrueba.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.frHorario.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.fr_Generales.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PicPellarix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTPV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.fr_Otros.SuspendLayout()
        Me.fr_balanza.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.fr_botones.SuspendLayout()
        Me.fm_boton.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 300
        '
        'LblInfo_Zoom3
        '
        resources.ApplyResources(Me.LblInfo_Zoom3, "LblInfo_Zoom3")
        Me.LblInfo_Zoom3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom3.Name = "LblInfo_Zoom3"
        '
        'LblInfo_Zoom4
        '
        resources.ApplyResources(Me.LblInfo_Zoom4, "LblInfo_Zoom4")
        Me.LblInfo_Zoom4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom4.Name = "LblInfo_Zoom4"
        '
        'LblInfo_Zoom1
        '
        resources.ApplyResources(Me.LblInfo_Zoom1, "LblInfo_Zoom1")
        Me.LblInfo_Zoom1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom1.Name = "LblInfo_Zoom1"
        '
        'lblInfo_bandera
        '
        resources.ApplyResources(Me.lblInfo_bandera, "lblInfo_bandera")
        Me.lblInfo_bandera.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfo_bandera.Name = "lblInfo_bandera"
        '
        'LblInfo_Zoom2
        '
        resources.ApplyResources(Me.LblInfo_Zoom2, "LblInfo_Zoom2")
        Me.LblInfo_Zoom2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom2.Name = "LblInfo_Zoom2"
        '
        'frEliminarDatosPrueba
        '
        Me.frEliminarDatosPrueba.BackColor = System.Drawing.Color.Silver
        Me.frEliminarDatosPrueba.Controls.Add(Me.LocucionVoz3)
        Me.frEliminarDatosPrueba.Controls.Add(Me.fr_SeparacionH5)
        Me.frEliminarDatosPrueba.Controls.Add(Me.cmdCancelarEliminarDatosPrueba)
        Me.frEliminarDatosPrueba.Controls.Add(Me.cmdAceptarEliminarDatosPrueba)
        Me.frEliminarDatosPrueba.Controls.Add(Me.Panel12)
        resources.ApplyResources(Me.frEliminarDatosPrueba, "frEliminarDatosPrueba")
        Me.frEliminarDatosPrueba.Name = "frEliminarDatosPrueba"
        '
        'LocucionVoz3
        '
        Me.LocucionVoz3.AudiosBotonAyuda = ""
        Me.LocucionVoz3.AudiosNomPrograma = "P2_SETUP"
        Me.LocucionVoz3.AudiosTipoProgramaAyuda = ""
        Me.LocucionVoz3.CambiarTextoBoton = "text"
        Me.LocucionVoz3.IdAudio = "L13"
        resources.ApplyResources(Me.LocucionVoz3, "LocucionVoz3")
        Me.LocucionVoz3.Name = "LocucionVoz3"
        '
        'fr_SeparacionH5
        '
        Me.fr_SeparacionH5.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH5, "fr_SeparacionH5")
        Me.fr_SeparacionH5.Name = "fr_SeparacionH5"
        '
        'cmdCancelarEliminarDatosPrueba
        '
        Me.cmdCancelarEliminarDatosPrueba.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdCancelarEliminarDatosPrueba, "cmdCancelarEliminarDatosPrueba")
        Me.cmdCancelarEliminarDatosPrueba.Name = "cmdCancelarEliminarDatosPrueba"
        Me.cmdCancelarEliminarDatosPrueba.UseVisualStyleBackColor = False
        '
        'cmdAceptarEliminarDatosPrueba
        '
        Me.cmdAceptarEliminarDatosPrueba.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdAceptarEliminarDatosPrueba, "cmdAceptarEliminarDatosPrueba")
        Me.cmdAceptarEliminarDatosPrueba.Name = "cmdAceptarEliminarDatosPrueba"
        Me.cmdAceptarEliminarDatosPrueba.UseVisualStyleBackColor = False
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Label22)
        Me.Panel12.Controls.Add(Me.Label24)
        Me.Panel12.Controls.Add(Me.Label25)
        resources.ApplyResources(Me.Panel12, "Panel12")
        Me.Panel12.Name = "Panel12"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label25.Name = "Label25"
        '
        'frHorario
        '
        Me.frHorario.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.frHorario.Controls.Add(Me.LocucionVoz2)
        Me.frHorario.Controls.Add(Me.fr_SeparacionH4)
        Me.frHorario.Controls.Add(Me.Label21)
        Me.frHorario.Controls.Add(Me.Panel11)
        resources.ApplyResources(Me.frHorario, "frHorario")
        Me.frHorario.Name = "frHorario"
        '
        'LocucionVoz2
        '
        Me.LocucionVoz2.AudiosBotonAyuda = ""
        Me.LocucionVoz2.AudiosNomPrograma = "P2_SETUP"
        Me.LocucionVoz2.AudiosTipoProgramaAyuda = ""
        Me.LocucionVoz2.CambiarTextoBoton = "text"
        Me.LocucionVoz2.IdAudio = "L9"
        resources.ApplyResources(Me.LocucionVoz2, "LocucionVoz2")
        Me.LocucionVoz2.Name = "LocucionVoz2"
        '
        'fr_SeparacionH4
        '
        Me.fr_SeparacionH4.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH4, "fr_SeparacionH4")
        Me.fr_SeparacionH4.Name = "fr_SeparacionH4"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label33)
        Me.Panel11.Controls.Add(Me.Label32)
        Me.Panel11.Controls.Add(Me.txtHastaMinutos)
        Me.Panel11.Controls.Add(Me.txtDesdeMinutos)
        Me.Panel11.Controls.Add(Me.txtHasta)
        Me.Panel11.Controls.Add(Me.txtDesde)
        Me.Panel11.Controls.Add(Me.cmdCancelarHorario)
        Me.Panel11.Controls.Add(Me.cmdAceptarHorario)
        Me.Panel11.Controls.Add(Me.Label19)
        Me.Panel11.Controls.Add(Me.Label18)
        Me.Panel11.Controls.Add(Me.Label16)
        resources.ApplyResources(Me.Panel11, "Panel11")
        Me.Panel11.Name = "Panel11"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'txtHastaMinutos
        '
        Me.txtHastaMinutos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.txtHastaMinutos, "txtHastaMinutos")
        Me.txtHastaMinutos.FormattingEnabled = True
        Me.txtHastaMinutos.Items.AddRange(New Object() {resources.GetString("txtHastaMinutos.Items"), resources.GetString("txtHastaMinutos.Items1"), resources.GetString("txtHastaMinutos.Items2"), resources.GetString("txtHastaMinutos.Items3"), resources.GetString("txtHastaMinutos.Items4"), resources.GetString("txtHastaMinutos.Items5"), resources.GetString("txtHastaMinutos.Items6"), resources.GetString("txtHastaMinutos.Items7"), resources.GetString("txtHastaMinutos.Items8"), resources.GetString("txtHastaMinutos.Items9"), resources.GetString("txtHastaMinutos.Items10"), resources.GetString("txtHastaMinutos.Items11"), resources.GetString("txtHastaMinutos.Items12"), resources.GetString("txtHastaMinutos.Items13"), resources.GetString("txtHastaMinutos.Items14"), resources.GetString("txtHastaMinutos.Items15"), resources.GetString("txtHastaMinutos.Items16"), resources.GetString("txtHastaMinutos.Items17"), resources.GetString("txtHastaMinutos.Items18"), resources.GetString("txtHastaMinutos.Items19"), resources.GetString("txtHastaMinutos.Items20"), resources.GetString("txtHastaMinutos.Items21"), resources.GetString("txtHastaMinutos.Items22"), resources.GetString("txtHastaMinutos.Items23"), resources.GetString("txtHastaMinutos.Items24"), resources.GetString("txtHastaMinutos.Items25"), resources.GetString("txtHastaMinutos.Items26"), resources.GetString("txtHastaMinutos.Items27"), resources.GetString("txtHastaMinutos.Items28"), resources.GetString("txtHastaMinutos.Items29"), resources.GetString("txtHastaMinutos.Items30"), resources.GetString("txtHastaMinutos.Items31"), resources.GetString("txtHastaMinutos.Items32"), resources.GetString("txtHastaMinutos.Items33"), resources.GetString("txtHastaMinutos.Items34"), resources.GetString("txtHastaMinutos.Items35"), resources.GetString("txtHastaMinutos.Items36"), resources.GetString("txtHastaMinutos.Items37"), resources.GetString("txtHastaMinutos.Items38"), resources.GetString("txtHastaMinutos.Items39"), resources.GetString("txtHastaMinutos.Items40"), resources.GetString("txtHastaMinutos.Items41"), resources.GetString("txtHastaMinutos.Items42"), resources.GetString("txtHastaMinutos.Items43"), resources.GetString("txtHastaMinutos.Items44"), resources.GetString("txtHastaMinutos.Items45"), resources.GetString("txtHastaMinutos.Items46"), resources.GetString("txtHastaMinutos.Items47"), resources.GetString("txtHastaMinutos.Items48"), resources.GetString("txtHastaMinutos.Items49"), resources.GetString("txtHastaMinutos.Items50"), resources.GetString("txtHastaMinutos.Items51"), resources.GetString("txtHastaMinutos.Items52"), resources.GetString("txtHastaMinutos.Items53"), resources.GetString("txtHastaMinutos.Items54"), resources.GetString("txtHastaMinutos.Items55"), resources.GetString("txtHastaMinutos.Items56"), resources.GetString("txtHastaMinutos.Items57"), resources.GetString("txtHastaMinutos.Items58"), resources.GetString("txtHastaMinutos.Items59")})
        Me.txtHastaMinutos.Name = "txtHastaMinutos"
        '
        'txtDesdeMinutos
        '
        Me.txtDesdeMinutos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.txtDesdeMinutos, "txtDesdeMinutos")
        Me.txtDesdeMinutos.FormattingEnabled = True
        Me.txtDesdeMinutos.Items.AddRange(New Object() {resources.GetString("txtDesdeMinutos.Items"), resources.GetString("txtDesdeMinutos.Items1"), resources.GetString("txtDesdeMinutos.Items2"), resources.GetString("txtDesdeMinutos.Items3"), resources.GetString("txtDesdeMinutos.Items4"), resources.GetString("txtDesdeMinutos.Items5"), resources.GetString("txtDesdeMinutos.Items6"), resources.GetString("txtDesdeMinutos.Items7"), resources.GetString("txtDesdeMinutos.Items8"), resources.GetString("txtDesdeMinutos.Items9"), resources.GetString("txtDesdeMinutos.Items10"), resources.GetString("txtDesdeMinutos.Items11"), resources.GetString("txtDesdeMinutos.Items12"), resources.GetString("txtDesdeMinutos.Items13"), resources.GetString("txtDesdeMinutos.Items14"), resources.GetString("txtDesdeMinutos.Items15"), resources.GetString("txtDesdeMinutos.Items16"), resources.GetString("txtDesdeMinutos.Items17"), resources.GetString("txtDesdeMinutos.Items18"), resources.GetString("txtDesdeMinutos.Items19"), resources.GetString("txtDesdeMinutos.Items20"), resources.GetString("txtDesdeMinutos.Items21"), resources.GetString("txtDesdeMinutos.Items22"), resources.GetString("txtDesdeMinutos.Items23"), resources.GetString("txtDesdeMinutos.Items24"), resources.GetString("txtDesdeMinutos.Items25"), resources.GetString("txtDesdeMinutos.Items26"), resources.GetString("txtDesdeMinutos.Items27"), resources.GetString("txtDesdeMinutos.Items28"), resources.GetString("txtDesdeMinutos.Items29"), resources.GetString("txtDesdeMinutos.Items30"), resources.GetString("txtDesdeMinutos.Items31"), resources.GetString("txtDesdeMinutos.Items32"), resources.GetString("txtDesdeMinutos.Items33"), resources.GetString("txtDesdeMinutos.Items34"), resources.GetString("txtDesdeMinutos.Items35"), resources.GetString("txtDesdeMinutos.Items36"), resources.GetString("txtDesdeMinutos.Items37"), resources.GetString("txtDesdeMinutos.Items38"), resources.GetString("txtDesdeMinutos.Items39"), resources.GetString("txtDesdeMinutos.Items40"), resources.GetString("txtDesdeMinutos.Items41"), resources.GetString("txtDesdeMinutos.Items42"), resources.GetString("txtDesdeMinutos.Items43"), resources.GetString("txtDesdeMinutos.Items44"), resources.GetString("txtDesdeMinutos.Items45"), resources.GetString("txtDesdeMinutos.Items46"), resources.GetString("txtDesdeMinutos.Items47"), resources.GetString("txtDesdeMinutos.Items48"), resources.GetString("txtDesdeMinutos.Items49"), resources.GetString("txtDesdeMinutos.Items50"), resources.GetString("txtDesdeMinutos.Items51"), resources.GetString("txtDesdeMinutos.Items52"), resources.GetString("txtDesdeMinutos.Items53"), resources.GetString("txtDesdeMinutos.Items54"), resources.GetString("txtDesdeMinutos.Items55"), resources.GetString("txtDesdeMinutos.Items56"), resources.GetString("txtDesdeMinutos.Items57"), resources.GetString("txtDesdeMinutos.Items58"), resources.GetString("txtDesdeMinutos.Items59")})
        Me.txtDesdeMinutos.Name = "txtDesdeMinutos"
        '
        'txtHasta
        '
        Me.txtHasta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.txtHasta, "txtHasta")
        Me.txtHasta.FormattingEnabled = True
        Me.txtHasta.Items.AddRange(New Object() {resources.GetString("txtHasta.Items"), resources.GetString("txtHasta.Items1"), resources.GetString("txtHasta.Items2"), resources.GetString("txtHasta.Items3"), resources.GetString("txtHasta.Items4"), resources.GetString("txtHasta.Items5"), resources.GetString("txtHasta.Items6"), resources.GetString("txtHasta.Items7"), resources.GetString("txtHasta.Items8"), resources.GetString("txtHasta.Items9"), resources.GetString("txtHasta.Items10"), resources.GetString("txtHasta.Items11"), resources.GetString("txtHasta.Items12"), resources.GetString("txtHasta.Items13"), resources.GetString("txtHasta.Items14"), resources.GetString("txtHasta.Items15"), resources.GetString("txtHasta.Items16"), resources.GetString("txtHasta.Items17"), resources.GetString("txtHasta.Items18"), resources.GetString("txtHasta.Items19"), resources.GetString("txtHasta.Items20"), resources.GetString("txtHasta.Items21"), resources.GetString("txtHasta.Items22"), resources.GetString("txtHasta.Items23")})
        Me.txtHasta.Name = "txtHasta"
        '
        'txtDesde
        '
        Me.txtDesde.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.txtDesde, "txtDesde")
        Me.txtDesde.FormattingEnabled = True
        Me.txtDesde.Items.AddRange(New Object() {resources.GetString("txtDesde.Items"), resources.GetString("txtDesde.Items1"), resources.GetString("txtDesde.Items2"), resources.GetString("txtDesde.Items3"), resources.GetString("txtDesde.Items4"), resources.GetString("txtDesde.Items5"), resources.GetString("txtDesde.Items6"), resources.GetString("txtDesde.Items7"), resources.GetString("txtDesde.Items8"), resources.GetString("txtDesde.Items9"), resources.GetString("txtDesde.Items10"), resources.GetString("txtDesde.Items11"), resources.GetString("txtDesde.Items12"), resources.GetString("txtDesde.Items13"), resources.GetString("txtDesde.Items14"), resources.GetString("txtDesde.Items15"), resources.GetString("txtDesde.Items16"), resources.GetString("txtDesde.Items17"), resources.GetString("txtDesde.Items18"), resources.GetString("txtDesde.Items19"), resources.GetString("txtDesde.Items20"), resources.GetString("txtDesde.Items21"), resources.GetString("txtDesde.Items22"), resources.GetString("txtDesde.Items23")})
        Me.txtDesde.Name = "txtDesde"
        '
        'cmdCancelarHorario
        '
        Me.cmdCancelarHorario.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdCancelarHorario, "cmdCancelarHorario")
        Me.cmdCancelarHorario.Name = "cmdCancelarHorario"
        Me.cmdCancelarHorario.UseVisualStyleBackColor = False
        '
        'cmdAceptarHorario
        '
        Me.cmdAceptarHorario.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdAceptarHorario, "cmdAceptarHorario")
        Me.cmdAceptarHorario.Name = "cmdAceptarHorario"
        Me.cmdAceptarHorario.UseVisualStyleBackColor = False
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label16.Name = "Label16"
        '
        'fr_Generales
        '
        Me.fr_Generales.BackColor = System.Drawing.SystemColors.Control
        Me.fr_Generales.Controls.Add(Me.GroupBox6)
        Me.fr_Generales.Controls.Add(Me.GroupBox5)
        Me.fr_Generales.Controls.Add(Me.GroupBox4)
        Me.fr_Generales.Controls.Add(Me.GroupBox3)
        Me.fr_Generales.Controls.Add(Me.GroupBox2)
        Me.fr_Generales.Controls.Add(Me.GroupBox1)
        Me.fr_Generales.Controls.Add(Me.fr_SeparacionH2)
        Me.fr_Generales.Controls.Add(Me.Panel9)
        Me.fr_Generales.Controls.Add(Me.Panel5)
        resources.ApplyResources(Me.fr_Generales, "fr_Generales")
        Me.fr_Generales.Name = "fr_Generales"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.cmdNoImagen)
        Me.GroupBox6.Controls.Add(Me.Panel4)
        Me.GroupBox6.Controls.Add(Me.cmdImgDefecto)
        Me.GroupBox6.Controls.Add(Me.Label17)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Name = "Label34"
        '
        'cmdNoImagen
        '
        Me.cmdNoImagen.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdNoImagen, "cmdNoImagen")
        Me.cmdNoImagen.Name = "cmdNoImagen"
        Me.cmdNoImagen.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Panel4.Controls.Add(Me.PicPellarix)
        Me.Panel4.Controls.Add(Me.picTPV)
        Me.Panel4.Controls.Add(Me.piclogo)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'PicPellarix
        '
        Me.PicPellarix.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PicPellarix, "PicPellarix")
        Me.PicPellarix.Name = "PicPellarix"
        Me.PicPellarix.TabStop = False
        '
        'picTPV
        '
        Me.picTPV.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.picTPV, "picTPV")
        Me.picTPV.Name = "picTPV"
        Me.picTPV.TabStop = False
        '
        'piclogo
        '
        Me.piclogo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.piclogo, "piclogo")
        Me.piclogo.Name = "piclogo"
        Me.piclogo.TabStop = False
        '
        'cmdImgDefecto
        '
        Me.cmdImgDefecto.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdImgDefecto, "cmdImgDefecto")
        Me.cmdImgDefecto.Name = "cmdImgDefecto"
        Me.cmdImgDefecto.UseVisualStyleBackColor = False
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtEmail)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.txtTelefono)
        Me.GroupBox5.Controls.Add(Me.txtnombre)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.txtCIF)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.lblIdFiscal)
        Me.GroupBox5.Controls.Add(Me.txtDireccion)
        Me.GroupBox5.Controls.Add(Me.txtCP)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.txtPoblacion)
        Me.GroupBox5.Controls.Add(Me.txtProvincia)
        Me.GroupBox5.Controls.Add(Me.Label5)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtEmail, "txtEmail")
        Me.txtEmail.Name = "txtEmail"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Name = "Label9"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        '
        'txtTelefono
        '
        Me.txtTelefono.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtTelefono, "txtTelefono")
        Me.txtTelefono.Name = "txtTelefono"
        '
        'txtnombre
        '
        Me.txtnombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtnombre, "txtnombre")
        Me.txtnombre.Name = "txtnombre"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Name = "Label8"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtCIF
        '
        Me.txtCIF.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCIF, "txtCIF")
        Me.txtCIF.Name = "txtCIF"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        '
        'lblIdFiscal
        '
        resources.ApplyResources(Me.lblIdFiscal, "lblIdFiscal")
        Me.lblIdFiscal.ForeColor = System.Drawing.Color.Black
        Me.lblIdFiscal.Name = "lblIdFiscal"
        '
        'txtDireccion
        '
        Me.txtDireccion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDireccion, "txtDireccion")
        Me.txtDireccion.Name = "txtDireccion"
        '
        'txtCP
        '
        Me.txtCP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtCP, "txtCP")
        Me.txtCP.Name = "txtCP"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        '
        'txtPoblacion
        '
        Me.txtPoblacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPoblacion, "txtPoblacion")
        Me.txtPoblacion.Name = "txtPoblacion"
        '
        'txtProvincia
        '
        Me.txtProvincia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtProvincia, "txtProvincia")
        Me.txtProvincia.Name = "txtProvincia"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkAnimaciones)
        Me.GroupBox4.Controls.Add(Me.Label13)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'chkAnimaciones
        '
        resources.ApplyResources(Me.chkAnimaciones, "chkAnimaciones")
        Me.chkAnimaciones.Name = "chkAnimaciones"
        Me.chkAnimaciones.UseVisualStyleBackColor = True
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Lb_color16)
        Me.GroupBox3.Controls.Add(Me.txt_color16)
        Me.GroupBox3.Controls.Add(Me.Lb_color15)
        Me.GroupBox3.Controls.Add(Me.txt_color15)
        Me.GroupBox3.Controls.Add(Me.Lb_color14)
        Me.GroupBox3.Controls.Add(Me.Lb_color13)
        Me.GroupBox3.Controls.Add(Me.txt_color11)
        Me.GroupBox3.Controls.Add(Me.txt_color13)
        Me.GroupBox3.Controls.Add(Me.Lb_color10)
        Me.GroupBox3.Controls.Add(Me.txt_color10)
        Me.GroupBox3.Controls.Add(Me.Lb_color12)
        Me.GroupBox3.Controls.Add(Me.txt_color12)
        Me.GroupBox3.Controls.Add(Me.txt_color14)
        Me.GroupBox3.Controls.Add(Me.Lb_color11)
        Me.GroupBox3.Controls.Add(Me.Lb_color9)
        Me.GroupBox3.Controls.Add(Me.txt_color9)
        Me.GroupBox3.Controls.Add(Me.lb_color_actual)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Lb_color8)
        Me.GroupBox3.Controls.Add(Me.txt_color1)
        Me.GroupBox3.Controls.Add(Me.Lb_color7)
        Me.GroupBox3.Controls.Add(Me.txt_color3)
        Me.GroupBox3.Controls.Add(Me.Lb_color2)
        Me.GroupBox3.Controls.Add(Me.txt_color5)
        Me.GroupBox3.Controls.Add(Me.Lb_color3)
        Me.GroupBox3.Controls.Add(Me.txt_color7)
        Me.GroupBox3.Controls.Add(Me.Lb_color4)
        Me.GroupBox3.Controls.Add(Me.txt_color4)
        Me.GroupBox3.Controls.Add(Me.Lb_color6)
        Me.GroupBox3.Controls.Add(Me.txt_color6)
        Me.GroupBox3.Controls.Add(Me.txt_color8)
        Me.GroupBox3.Controls.Add(Me.Lb_color5)
        Me.GroupBox3.Controls.Add(Me.txt_color2)
        Me.GroupBox3.Controls.Add(Me.Lb_color1)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Lb_color16
        '
        resources.ApplyResources(Me.Lb_color16, "Lb_color16")
        Me.Lb_color16.Name = "Lb_color16"
        '
        'txt_color16
        '
        Me.txt_color16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color16, "txt_color16")
        Me.txt_color16.Name = "txt_color16"
        '
        'Lb_color15
        '
        resources.ApplyResources(Me.Lb_color15, "Lb_color15")
        Me.Lb_color15.Name = "Lb_color15"
        '
        'txt_color15
        '
        Me.txt_color15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color15, "txt_color15")
        Me.txt_color15.Name = "txt_color15"
        '
        'Lb_color14
        '
        resources.ApplyResources(Me.Lb_color14, "Lb_color14")
        Me.Lb_color14.Name = "Lb_color14"
        '
        'Lb_color13
        '
        resources.ApplyResources(Me.Lb_color13, "Lb_color13")
        Me.Lb_color13.Name = "Lb_color13"
        '
        'txt_color11
        '
        Me.txt_color11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color11, "txt_color11")
        Me.txt_color11.Name = "txt_color11"
        '
        'txt_color13
        '
        Me.txt_color13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color13, "txt_color13")
        Me.txt_color13.Name = "txt_color13"
        '
        'Lb_color10
        '
        resources.ApplyResources(Me.Lb_color10, "Lb_color10")
        Me.Lb_color10.Name = "Lb_color10"
        '
        'txt_color10
        '
        Me.txt_color10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color10, "txt_color10")
        Me.txt_color10.Name = "txt_color10"
        '
        'Lb_color12
        '
        resources.ApplyResources(Me.Lb_color12, "Lb_color12")
        Me.Lb_color12.Name = "Lb_color12"
        '
        'txt_color12
        '
        Me.txt_color12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color12, "txt_color12")
        Me.txt_color12.Name = "txt_color12"
        '
        'txt_color14
        '
        Me.txt_color14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color14, "txt_color14")
        Me.txt_color14.Name = "txt_color14"
        '
        'Lb_color11
        '
        resources.ApplyResources(Me.Lb_color11, "Lb_color11")
        Me.Lb_color11.Name = "Lb_color11"
        '
        'Lb_color9
        '
        resources.ApplyResources(Me.Lb_color9, "Lb_color9")
        Me.Lb_color9.Name = "Lb_color9"
        '
        'txt_color9
        '
        Me.txt_color9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color9, "txt_color9")
        Me.txt_color9.Name = "txt_color9"
        '
        'lb_color_actual
        '
        resources.ApplyResources(Me.lb_color_actual, "lb_color_actual")
        Me.lb_color_actual.Name = "lb_color_actual"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Lb_color8
        '
        resources.ApplyResources(Me.Lb_color8, "Lb_color8")
        Me.Lb_color8.Name = "Lb_color8"
        '
        'txt_color1
        '
        Me.txt_color1.BackColor = System.Drawing.Color.FromArgb(CType(CType(173, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.txt_color1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color1, "txt_color1")
        Me.txt_color1.Name = "txt_color1"
        '
        'Lb_color7
        '
        resources.ApplyResources(Me.Lb_color7, "Lb_color7")
        Me.Lb_color7.Name = "Lb_color7"
        '
        'txt_color3
        '
        Me.txt_color3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color3, "txt_color3")
        Me.txt_color3.Name = "txt_color3"
        '
        'Lb_color2
        '
        resources.ApplyResources(Me.Lb_color2, "Lb_color2")
        Me.Lb_color2.Name = "Lb_color2"
        '
        'txt_color5
        '
        Me.txt_color5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color5, "txt_color5")
        Me.txt_color5.Name = "txt_color5"
        '
        'Lb_color3
        '
        resources.ApplyResources(Me.Lb_color3, "Lb_color3")
        Me.Lb_color3.Name = "Lb_color3"
        '
        'txt_color7
        '
        Me.txt_color7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color7, "txt_color7")
        Me.txt_color7.Name = "txt_color7"
        '
        'Lb_color4
        '
        resources.ApplyResources(Me.Lb_color4, "Lb_color4")
        Me.Lb_color4.Name = "Lb_color4"
        '
        'txt_color4
        '
        Me.txt_color4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color4, "txt_color4")
        Me.txt_color4.Name = "txt_color4"
        '
        'Lb_color6
        '
        resources.ApplyResources(Me.Lb_color6, "Lb_color6")
        Me.Lb_color6.Name = "Lb_color6"
        '
        'txt_color6
        '
        Me.txt_color6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color6, "txt_color6")
        Me.txt_color6.Name = "txt_color6"
        '
        'txt_color8
        '
        Me.txt_color8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color8, "txt_color8")
        Me.txt_color8.Name = "txt_color8"
        '
        'Lb_color5
        '
        resources.ApplyResources(Me.Lb_color5, "Lb_color5")
        Me.Lb_color5.Name = "Lb_color5"
        '
        'txt_color2
        '
        Me.txt_color2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_color2, "txt_color2")
        Me.txt_color2.Name = "txt_color2"
        '
        'Lb_color1
        '
        resources.ApplyResources(Me.Lb_color1, "Lb_color1")
        Me.Lb_color1.Name = "Lb_color1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optNoIncluido)
        Me.GroupBox2.Controls.Add(Me.optIncluido)
        Me.GroupBox2.Controls.Add(Me.Label14)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'optNoIncluido
        '
        resources.ApplyResources(Me.optNoIncluido, "optNoIncluido")
        Me.optNoIncluido.Name = "optNoIncluido"
        Me.optNoIncluido.TabStop = True
        Me.optNoIncluido.UseVisualStyleBackColor = True
        '
        'optIncluido
        '
        resources.ApplyResources(Me.optIncluido, "optIncluido")
        Me.optIncluido.Name = "optIncluido"
        Me.optIncluido.TabStop = True
        Me.optIncluido.UseVisualStyleBackColor = True
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtNumCopias)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.optAlbaran)
        Me.GroupBox1.Controls.Add(Me.optTickets)
        Me.GroupBox1.Controls.Add(Me.optFacturas)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'txtNumCopias
        '
        Me.txtNumCopias.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNumCopias, "txtNumCopias")
        Me.txtNumCopias.Name = "txtNumCopias"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Name = "Label12"
        '
        'optAlbaran
        '
        resources.ApplyResources(Me.optAlbaran, "optAlbaran")
        Me.optAlbaran.Name = "optAlbaran"
        Me.optAlbaran.TabStop = True
        Me.optAlbaran.UseVisualStyleBackColor = True
        '
        'optTickets
        '
        resources.ApplyResources(Me.optTickets, "optTickets")
        Me.optTickets.Name = "optTickets"
        Me.optTickets.TabStop = True
        Me.optTickets.UseVisualStyleBackColor = True
        '
        'optFacturas
        '
        resources.ApplyResources(Me.optFacturas, "optFacturas")
        Me.optFacturas.Name = "optFacturas"
        Me.optFacturas.TabStop = True
        Me.optFacturas.UseVisualStyleBackColor = True
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH2, "fr_SeparacionH2")
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.cmdConfRegional)
        resources.ApplyResources(Me.Panel9, "Panel9")
        Me.Panel9.Name = "Panel9"
        '
        'cmdConfRegional
        '
        Me.cmdConfRegional.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdConfRegional, "cmdConfRegional")
        Me.cmdConfRegional.Name = "cmdConfRegional"
        Me.cmdConfRegional.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.txtUltBoleta)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.txtBoletaInicial)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.chkDobleNumeracion)
        Me.Panel5.Controls.Add(Me.txtUltimoNum)
        Me.Panel5.Controls.Add(Me.txtNumFacInicial)
        Me.Panel5.Controls.Add(Me.txtUltimoRect)
        Me.Panel5.Controls.Add(Me.txtNumRectInicial)
        Me.Panel5.Controls.Add(Me.Label36)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.Label35)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'txtUltBoleta
        '
        Me.txtUltBoleta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUltBoleta, "txtUltBoleta")
        Me.txtUltBoleta.Name = "txtUltBoleta"
        Me.txtUltBoleta.ReadOnly = True
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Name = "Label26"
        '
        'txtBoletaInicial
        '
        Me.txtBoletaInicial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBoletaInicial, "txtBoletaInicial")
        Me.txtBoletaInicial.Name = "txtBoletaInicial"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Name = "Label23"
        '
        'chkDobleNumeracion
        '
        resources.ApplyResources(Me.chkDobleNumeracion, "chkDobleNumeracion")
        Me.chkDobleNumeracion.BackColor = System.Drawing.Color.Transparent
        Me.chkDobleNumeracion.Name = "chkDobleNumeracion"
        Me.chkDobleNumeracion.UseVisualStyleBackColor = False
        '
        'txtUltimoNum
        '
        Me.txtUltimoNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUltimoNum, "txtUltimoNum")
        Me.txtUltimoNum.Name = "txtUltimoNum"
        Me.txtUltimoNum.ReadOnly = True
        '
        'txtNumFacInicial
        '
        Me.txtNumFacInicial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNumFacInicial, "txtNumFacInicial")
        Me.txtNumFacInicial.Name = "txtNumFacInicial"
        '
        'txtUltimoRect
        '
        Me.txtUltimoRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUltimoRect, "txtUltimoRect")
        Me.txtUltimoRect.Name = "txtUltimoRect"
        Me.txtUltimoRect.ReadOnly = True
        '
        'txtNumRectInicial
        '
        Me.txtNumRectInicial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtNumRectInicial, "txtNumRectInicial")
        Me.txtNumRectInicial.Name = "txtNumRectInicial"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Name = "Label36"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Name = "Label11"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Name = "Label35"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Name = "Label10"
        '
        'fr_Otros
        '
        Me.fr_Otros.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.fr_Otros.Controls.Add(Me.frEliminarDatosPrueba)
        Me.fr_Otros.Controls.Add(Me.fr_balanza)
        Me.fr_Otros.Controls.Add(Me.GroupBox7)
        Me.fr_Otros.Controls.Add(Me.cb_balanza)
        Me.fr_Otros.Controls.Add(Me.cmdEtiqueta)
        Me.fr_Otros.Controls.Add(Me.fr_SeparacionH3)
        Me.fr_Otros.Controls.Add(Me.cmdHorario)
        Me.fr_Otros.Controls.Add(Me.cmdConfigVisor)
        Me.fr_Otros.Controls.Add(Me.cmdIncidencias)
        Me.fr_Otros.Controls.Add(Me.cmdPWDireccion)
        Me.fr_Otros.Controls.Add(Me.cmdPermisos)
        Me.fr_Otros.Controls.Add(Me.cmdContratro)
        Me.fr_Otros.Controls.Add(Me.cmdIdiomas)
        Me.fr_Otros.Controls.Add(Me.cmdTicket)
        Me.fr_Otros.Controls.Add(Me.cmdConfCajetin)
        Me.fr_Otros.Controls.Add(Me.cmdImpresoras)
        Me.fr_Otros.Controls.Add(Me.cmdProteccion)
        Me.fr_Otros.Controls.Add(Me.Button3)
        Me.fr_Otros.Controls.Add(Me.cmdCajonInteligente)
        Me.fr_Otros.Controls.Add(Me.cmdObsFactura)
        Me.fr_Otros.Controls.Add(Me.cmdEliminarDatosPrueba)
        Me.fr_Otros.Controls.Add(Me.cmdCierreAño)
        resources.ApplyResources(Me.fr_Otros, "fr_Otros")
        Me.fr_Otros.Name = "fr_Otros"
        '
        'fr_balanza
        '
        Me.fr_balanza.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.fr_balanza.Controls.Add(Me.BotonAyuda2)
        Me.fr_balanza.Controls.Add(Me.bt_salir_balanza)
        Me.fr_balanza.Controls.Add(Me.Panel13)
        Me.fr_balanza.Controls.Add(Me.Panel14)
        resources.ApplyResources(Me.fr_balanza, "fr_balanza")
        Me.fr_balanza.Name = "fr_balanza"
        '
        'BotonAyuda2
        '
        resources.ApplyResources(Me.BotonAyuda2, "BotonAyuda2")
        Me.BotonAyuda2.Name = "BotonAyuda2"
        Me.BotonAyuda2.WebAyuda = ""
        '
        'bt_salir_balanza
        '
        Me.bt_salir_balanza.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.bt_salir_balanza, "bt_salir_balanza")
        Me.bt_salir_balanza.Name = "bt_salir_balanza"
        Me.bt_salir_balanza.UseVisualStyleBackColor = False
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.Name = "Panel13"
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.Label37)
        Me.Panel14.Controls.Add(Me.chk_ean13_nuevo)
        Me.Panel14.Controls.Add(Me.bt_cerrar)
        Me.Panel14.Controls.Add(Me.PictureBox1)
        Me.Panel14.Controls.Add(Me.Label27)
        Me.Panel14.Controls.Add(Me.Label29)
        Me.Panel14.Controls.Add(Me.chkBalanza)
        Me.Panel14.Controls.Add(Me.Label28)
        Me.Panel14.Controls.Add(Me.check_code128)
        Me.Panel14.Controls.Add(Me.check_ean13)
        Me.Panel14.Controls.Add(Me.Label30)
        resources.ApplyResources(Me.Panel14, "Panel14")
        Me.Panel14.Name = "Panel14"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'chk_ean13_nuevo
        '
        resources.ApplyResources(Me.chk_ean13_nuevo, "chk_ean13_nuevo")
        Me.chk_ean13_nuevo.Name = "chk_ean13_nuevo"
        Me.chk_ean13_nuevo.UseVisualStyleBackColor = True
        '
        'bt_cerrar
        '
        resources.ApplyResources(Me.bt_cerrar, "bt_cerrar")
        Me.bt_cerrar.Name = "bt_cerrar"
        Me.bt_cerrar.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'chkBalanza
        '
        resources.ApplyResources(Me.chkBalanza, "chkBalanza")
        Me.chkBalanza.Name = "chkBalanza"
        Me.chkBalanza.UseVisualStyleBackColor = True
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'check_code128
        '
        resources.ApplyResources(Me.check_code128, "check_code128")
        Me.check_code128.Name = "check_code128"
        Me.check_code128.UseVisualStyleBackColor = True
        '
        'check_ean13
        '
        resources.ApplyResources(Me.check_ean13, "check_ean13")
        Me.check_ean13.Name = "check_ean13"
        Me.check_ean13.UseVisualStyleBackColor = True
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label30.Name = "Label30"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkNoCambiarFechaVenta)
        Me.GroupBox7.Controls.Add(Me.chkVeriFactu)
        Me.GroupBox7.Controls.Add(Me.LocucionVozMini12)
        Me.GroupBox7.Controls.Add(Me.LocucionVozMini11)
        Me.GroupBox7.Controls.Add(Me.LocucionVozMini10)
        Me.GroupBox7.Controls.Add(Me.LocucionVozMini9)
        Me.GroupBox7.Controls.Add(Me.LocucionVozMini8)
        Me.GroupBox7.Controls.Add(Me.LocucionVozMini7)
        Me.GroupBox7.Controls.Add(Me.LocucionVozMini6)
        Me.GroupBox7.Controls.Add(Me.LocucionVozMini5)
        Me.GroupBox7.Controls.Add(Me.LocucionVozMini4)
        Me.GroupBox7.Controls.Add(Me.LocucionVozMini3)
        Me.GroupBox7.Controls.Add(Me.LocucionVozMini2)
        Me.GroupBox7.Controls.Add(Me.LocucionVozMini1)
        Me.GroupBox7.Controls.Add(Me.chkFacturasRect)
        Me.GroupBox7.Controls.Add(Me.cmdAceptarSqlServer)
        Me.GroupBox7.Controls.Add(Me.txtServidorSqlServer)
        Me.GroupBox7.Controls.Add(Me.ChkPedirEmpleado)
        Me.GroupBox7.Controls.Add(Me.chkBloqueoSinStock)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.chkActivarFiltroTerminal)
        Me.GroupBox7.Controls.Add(Me.chkContraseñas)
        Me.GroupBox7.Controls.Add(Me.chkConteoCierre)
        Me.GroupBox7.Controls.Add(Me.chkEspDinDep)
        Me.GroupBox7.Controls.Add(Me.chkVariosPrecios)
        Me.GroupBox7.Controls.Add(Me.chkPrivacidad)
        Me.GroupBox7.Controls.Add(Me.lblServidorSqlServer)
        Me.GroupBox7.Controls.Add(Me.chkCajaDiaria)
        Me.GroupBox7.Controls.Add(Me.txtHelp)
        Me.GroupBox7.Controls.Add(Me.chkSqlServer)
        Me.GroupBox7.Controls.Add(Me.chkTicketBai)
        Me.GroupBox7.Controls.Add(Me.chkCierreCiego)
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'chkNoCambiarFechaVenta
        '
        resources.ApplyResources(Me.chkNoCambiarFechaVenta, "chkNoCambiarFechaVenta")
        Me.chkNoCambiarFechaVenta.Name = "chkNoCambiarFechaVenta"
        Me.chkNoCambiarFechaVenta.UseVisualStyleBackColor = True
        '
        'chkVeriFactu
        '
        resources.ApplyResources(Me.chkVeriFactu, "chkVeriFactu")
        Me.chkVeriFactu.Name = "chkVeriFactu"
        Me.chkVeriFactu.UseVisualStyleBackColor = True
        '
        'LocucionVozMini12
        '
        Me.LocucionVozMini12.AudiosBotonAyuda = ""
        Me.LocucionVozMini12.AudiosNomPrograma = ""
        Me.LocucionVozMini12.AudiosTipoProgramaAyuda = ""
        Me.LocucionVozMini12.ColorFondoBoton = System.Drawing.Color.Yellow
        Me.LocucionVozMini12.IdAudio = ""
        resources.ApplyResources(Me.LocucionVozMini12, "LocucionVozMini12")
        Me.LocucionVozMini12.Name = "LocucionVozMini12"
        Me.LocucionVozMini12.Tag = "ALL"
        '
        'LocucionVozMini11
        '
        Me.LocucionVozMini11.AudiosBotonAyuda = ""
        Me.LocucionVozMini11.AudiosNomPrograma = "P2_SETUP"
        Me.LocucionVozMini11.AudiosTipoProgramaAyuda = ""
        Me.LocucionVozMini11.ColorFondoBoton = System.Drawing.Color.Yellow
        Me.LocucionVozMini11.IdAudio = "L389"
        resources.ApplyResources(Me.LocucionVozMini11, "LocucionVozMini11")
        Me.LocucionVozMini11.Name = "LocucionVozMini11"
        Me.LocucionVozMini11.Tag = "ALL"
        '
        'LocucionVozMini10
        '
        Me.LocucionVozMini10.AudiosBotonAyuda = ""
        Me.LocucionVozMini10.AudiosNomPrograma = ""
        Me.LocucionVozMini10.AudiosTipoProgramaAyuda = ""
        Me.LocucionVozMini10.ColorFondoBoton = System.Drawing.Color.Yellow
        Me.LocucionVozMini10.IdAudio = ""
        resources.ApplyResources(Me.LocucionVozMini10, "LocucionVozMini10")
        Me.LocucionVozMini10.Name = "LocucionVozMini10"
        Me.LocucionVozMini10.Tag = "ALL"
        '
        'LocucionVozMini9
        '
        Me.LocucionVozMini9.AudiosBotonAyuda = ""
        Me.LocucionVozMini9.AudiosNomPrograma = "P2_SETUP"
        Me.LocucionVozMini9.AudiosTipoProgramaAyuda = ""
        Me.LocucionVozMini9.ColorFondoBoton = System.Drawing.Color.Yellow
        Me.LocucionVozMini9.IdAudio = "L438"
        resources.ApplyResources(Me.LocucionVozMini9, "LocucionVozMini9")
        Me.LocucionVozMini9.Name = "LocucionVozMini9"
        Me.LocucionVozMini9.Tag = "ALL"
        '
        'LocucionVozMini8
        '
        Me.LocucionVozMini8.AudiosBotonAyuda = ""
        Me.LocucionVozMini8.AudiosNomPrograma = "P2_SETUP"
        Me.LocucionVozMini8.AudiosTipoProgramaAyuda = ""
        Me.LocucionVozMini8.ColorFondoBoton = System.Drawing.Color.Yellow
        Me.LocucionVozMini8.IdAudio = "L388"
        resources.ApplyResources(Me.LocucionVozMini8, "LocucionVozMini8")
        Me.LocucionVozMini8.Name = "LocucionVozMini8"
        Me.LocucionVozMini8.Tag = "ALL"
        '
        'LocucionVozMini7
        '
        Me.LocucionVozMini7.AudiosBotonAyuda = ""
        Me.LocucionVozMini7.AudiosNomPrograma = "P2_SETUP"
        Me.LocucionVozMini7.AudiosTipoProgramaAyuda = ""
        Me.LocucionVozMini7.ColorFondoBoton = System.Drawing.Color.Yellow
        Me.LocucionVozMini7.IdAudio = "L517"
        resources.ApplyResources(Me.LocucionVozMini7, "LocucionVozMini7")
        Me.LocucionVozMini7.Name = "LocucionVozMini7"
        Me.LocucionVozMini7.Tag = "ALL"
        '
        'LocucionVozMini6
        '
        Me.LocucionVozMini6.AudiosBotonAyuda = ""
        Me.LocucionVozMini6.AudiosNomPrograma = "frm_Principal"
        Me.LocucionVozMini6.AudiosTipoProgramaAyuda = ""
        Me.LocucionVozMini6.ColorFondoBoton = System.Drawing.Color.Yellow
        Me.LocucionVozMini6.IdAudio = "L2228"
        resources.ApplyResources(Me.LocucionVozMini6, "LocucionVozMini6")
        Me.LocucionVozMini6.Name = "LocucionVozMini6"
        Me.LocucionVozMini6.Tag = "ALL"
        '
        'LocucionVozMini5
        '
        Me.LocucionVozMini5.AudiosBotonAyuda = ""
        Me.LocucionVozMini5.AudiosNomPrograma = ""
        Me.LocucionVozMini5.AudiosTipoProgramaAyuda = ""
        Me.LocucionVozMini5.ColorFondoBoton = System.Drawing.Color.Yellow
        Me.LocucionVozMini5.IdAudio = ""
        resources.ApplyResources(Me.LocucionVozMini5, "LocucionVozMini5")
        Me.LocucionVozMini5.Name = "LocucionVozMini5"
        Me.LocucionVozMini5.Tag = "ALL"
        '
        'LocucionVozMini4
        '
        Me.LocucionVozMini4.AudiosBotonAyuda = ""
        Me.LocucionVozMini4.AudiosNomPrograma = "P2_SETUP"
        Me.LocucionVozMini4.AudiosTipoProgramaAyuda = ""
        Me.LocucionVozMini4.ColorFondoBoton = System.Drawing.Color.Yellow
        Me.LocucionVozMini4.IdAudio = "L477"
        resources.ApplyResources(Me.LocucionVozMini4, "LocucionVozMini4")
        Me.LocucionVozMini4.Name = "LocucionVozMini4"
        Me.LocucionVozMini4.Tag = "ALL"
        '
        'LocucionVozMini3
        '
        Me.LocucionVozMini3.AudiosBotonAyuda = ""
        Me.LocucionVozMini3.AudiosNomPrograma = "P2_SETUP"
        Me.LocucionVozMini3.AudiosTipoProgramaAyuda = ""
        Me.LocucionVozMini3.ColorFondoBoton = System.Drawing.Color.Yellow
        Me.LocucionVozMini3.IdAudio = "L406"
        resources.ApplyResources(Me.LocucionVozMini3, "LocucionVozMini3")
        Me.LocucionVozMini3.Name = "LocucionVozMini3"
        Me.LocucionVozMini3.Tag = "ALL"
        '
        'LocucionVozMini2
        '
        Me.LocucionVozMini2.AudiosBotonAyuda = ""
        Me.LocucionVozMini2.AudiosNomPrograma = "P2_SETUP"
        Me.LocucionVozMini2.AudiosTipoProgramaAyuda = ""
        Me.LocucionVozMini2.ColorFondoBoton = System.Drawing.Color.Goldenrod
        Me.LocucionVozMini2.IdAudio = "L393"
        resources.ApplyResources(Me.LocucionVozMini2, "LocucionVozMini2")
        Me.LocucionVozMini2.Name = "LocucionVozMini2"
        Me.LocucionVozMini2.Tag = "ALL"
        '
        'LocucionVozMini1
        '
        Me.LocucionVozMini1.AudiosBotonAyuda = ""
        Me.LocucionVozMini1.AudiosNomPrograma = "P2_SETUP"
        Me.LocucionVozMini1.AudiosTipoProgramaAyuda = ""
        Me.LocucionVozMini1.ColorFondoBoton = System.Drawing.Color.DarkGray
        Me.LocucionVozMini1.IdAudio = "L375"
        resources.ApplyResources(Me.LocucionVozMini1, "LocucionVozMini1")
        Me.LocucionVozMini1.Name = "LocucionVozMini1"
        Me.LocucionVozMini1.Tag = "ALL"
        '
        'chkFacturasRect
        '
        resources.ApplyResources(Me.chkFacturasRect, "chkFacturasRect")
        Me.chkFacturasRect.Name = "chkFacturasRect"
        Me.chkFacturasRect.UseVisualStyleBackColor = True
        '
        'cmdAceptarSqlServer
        '
        Me.cmdAceptarSqlServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdAceptarSqlServer, "cmdAceptarSqlServer")
        Me.cmdAceptarSqlServer.Name = "cmdAceptarSqlServer"
        Me.cmdAceptarSqlServer.UseVisualStyleBackColor = False
        '
        'txtServidorSqlServer
        '
        Me.txtServidorSqlServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtServidorSqlServer, "txtServidorSqlServer")
        Me.txtServidorSqlServer.Name = "txtServidorSqlServer"
        '
        'ChkPedirEmpleado
        '
        resources.ApplyResources(Me.ChkPedirEmpleado, "ChkPedirEmpleado")
        Me.ChkPedirEmpleado.Name = "ChkPedirEmpleado"
        Me.ChkPedirEmpleado.UseVisualStyleBackColor = True
        '
        'chkBloqueoSinStock
        '
        resources.ApplyResources(Me.chkBloqueoSinStock, "chkBloqueoSinStock")
        Me.chkBloqueoSinStock.Name = "chkBloqueoSinStock"
        Me.chkBloqueoSinStock.UseVisualStyleBackColor = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'chkActivarFiltroTerminal
        '
        resources.ApplyResources(Me.chkActivarFiltroTerminal, "chkActivarFiltroTerminal")
        Me.chkActivarFiltroTerminal.Name = "chkActivarFiltroTerminal"
        Me.chkActivarFiltroTerminal.UseVisualStyleBackColor = True
        '
        'chkContraseñas
        '
        resources.ApplyResources(Me.chkContraseñas, "chkContraseñas")
        Me.chkContraseñas.Name = "chkContraseñas"
        Me.chkContraseñas.UseVisualStyleBackColor = True
        '
        'chkConteoCierre
        '
        resources.ApplyResources(Me.chkConteoCierre, "chkConteoCierre")
        Me.chkConteoCierre.Name = "chkConteoCierre"
        Me.chkConteoCierre.UseVisualStyleBackColor = True
        '
        'chkEspDinDep
        '
        resources.ApplyResources(Me.chkEspDinDep, "chkEspDinDep")
        Me.chkEspDinDep.Name = "chkEspDinDep"
        Me.chkEspDinDep.UseVisualStyleBackColor = True
        '
        'chkVariosPrecios
        '
        resources.ApplyResources(Me.chkVariosPrecios, "chkVariosPrecios")
        Me.chkVariosPrecios.Name = "chkVariosPrecios"
        Me.chkVariosPrecios.UseVisualStyleBackColor = True
        '
        'chkPrivacidad
        '
        resources.ApplyResources(Me.chkPrivacidad, "chkPrivacidad")
        Me.chkPrivacidad.Name = "chkPrivacidad"
        Me.chkPrivacidad.UseVisualStyleBackColor = True
        '
        'lblServidorSqlServer
        '
        resources.ApplyResources(Me.lblServidorSqlServer, "lblServidorSqlServer")
        Me.lblServidorSqlServer.Name = "lblServidorSqlServer"
        '
        'chkCajaDiaria
        '
        resources.ApplyResources(Me.chkCajaDiaria, "chkCajaDiaria")
        Me.chkCajaDiaria.Name = "chkCajaDiaria"
        Me.chkCajaDiaria.UseVisualStyleBackColor = True
        '
        'txtHelp
        '
        Me.txtHelp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtHelp, "txtHelp")
        Me.txtHelp.Name = "txtHelp"
        '
        'chkSqlServer
        '
        resources.ApplyResources(Me.chkSqlServer, "chkSqlServer")
        Me.chkSqlServer.Name = "chkSqlServer"
        Me.chkSqlServer.UseVisualStyleBackColor = True
        '
        'chkTicketBai
        '
        resources.ApplyResources(Me.chkTicketBai, "chkTicketBai")
        Me.chkTicketBai.Name = "chkTicketBai"
        Me.chkTicketBai.UseVisualStyleBackColor = True
        '
        'chkCierreCiego
        '
        resources.ApplyResources(Me.chkCierreCiego, "chkCierreCiego")
        Me.chkCierreCiego.Name = "chkCierreCiego"
        Me.chkCierreCiego.UseVisualStyleBackColor = True
        '
        'cb_balanza
        '
        Me.cb_balanza.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cb_balanza, "cb_balanza")
        Me.cb_balanza.Name = "cb_balanza"
        Me.cb_balanza.UseVisualStyleBackColor = True
        '
        'cmdEtiqueta
        '
        Me.cmdEtiqueta.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdEtiqueta, "cmdEtiqueta")
        Me.cmdEtiqueta.Name = "cmdEtiqueta"
        Me.cmdEtiqueta.UseVisualStyleBackColor = True
        '
        'fr_SeparacionH3
        '
        Me.fr_SeparacionH3.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH3, "fr_SeparacionH3")
        Me.fr_SeparacionH3.Name = "fr_SeparacionH3"
        '
        'cmdHorario
        '
        Me.cmdHorario.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdHorario, "cmdHorario")
        Me.cmdHorario.Name = "cmdHorario"
        Me.cmdHorario.UseVisualStyleBackColor = True
        '
        'cmdConfigVisor
        '
        Me.cmdConfigVisor.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdConfigVisor, "cmdConfigVisor")
        Me.cmdConfigVisor.Name = "cmdConfigVisor"
        Me.cmdConfigVisor.UseVisualStyleBackColor = True
        '
        'cmdIncidencias
        '
        Me.cmdIncidencias.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdIncidencias, "cmdIncidencias")
        Me.cmdIncidencias.Name = "cmdIncidencias"
        Me.cmdIncidencias.UseVisualStyleBackColor = True
        '
        'cmdPWDireccion
        '
        Me.cmdPWDireccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdPWDireccion, "cmdPWDireccion")
        Me.cmdPWDireccion.Name = "cmdPWDireccion"
        Me.cmdPWDireccion.UseVisualStyleBackColor = True
        '
        'cmdPermisos
        '
        Me.cmdPermisos.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdPermisos, "cmdPermisos")
        Me.cmdPermisos.Name = "cmdPermisos"
        Me.cmdPermisos.UseVisualStyleBackColor = True
        '
        'cmdContratro
        '
        Me.cmdContratro.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdContratro, "cmdContratro")
        Me.cmdContratro.Name = "cmdContratro"
        Me.cmdContratro.UseVisualStyleBackColor = True
        '
        'cmdIdiomas
        '
        Me.cmdIdiomas.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdIdiomas, "cmdIdiomas")
        Me.cmdIdiomas.Name = "cmdIdiomas"
        Me.cmdIdiomas.UseVisualStyleBackColor = True
        '
        'cmdTicket
        '
        Me.cmdTicket.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdTicket, "cmdTicket")
        Me.cmdTicket.Name = "cmdTicket"
        Me.cmdTicket.UseVisualStyleBackColor = True
        '
        'cmdConfCajetin
        '
        Me.cmdConfCajetin.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdConfCajetin, "cmdConfCajetin")
        Me.cmdConfCajetin.Name = "cmdConfCajetin"
        Me.cmdConfCajetin.UseVisualStyleBackColor = True
        '
        'cmdImpresoras
        '
        Me.cmdImpresoras.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdImpresoras, "cmdImpresoras")
        Me.cmdImpresoras.Name = "cmdImpresoras"
        Me.cmdImpresoras.UseVisualStyleBackColor = True
        '
        'cmdProteccion
        '
        Me.cmdProteccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdProteccion, "cmdProteccion")
        Me.cmdProteccion.Name = "cmdProteccion"
        Me.cmdProteccion.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cmdCajonInteligente
        '
        Me.cmdCajonInteligente.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdCajonInteligente, "cmdCajonInteligente")
        Me.cmdCajonInteligente.Name = "cmdCajonInteligente"
        Me.cmdCajonInteligente.UseVisualStyleBackColor = True
        '
        'cmdObsFactura
        '
        Me.cmdObsFactura.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdObsFactura, "cmdObsFactura")
        Me.cmdObsFactura.Name = "cmdObsFactura"
        Me.cmdObsFactura.UseVisualStyleBackColor = True
        '
        'cmdEliminarDatosPrueba
        '
        Me.cmdEliminarDatosPrueba.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdEliminarDatosPrueba, "cmdEliminarDatosPrueba")
        Me.cmdEliminarDatosPrueba.Name = "cmdEliminarDatosPrueba"
        Me.cmdEliminarDatosPrueba.UseVisualStyleBackColor = True
        '
        'cmdCierreAño
        '
        Me.cmdCierreAño.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdCierreAño, "cmdCierreAño")
        Me.cmdCierreAño.Name = "cmdCierreAño"
        Me.cmdCierreAño.UseVisualStyleBackColor = True
        '
        'LocucionVoz1
        '
        Me.LocucionVoz1.AudiosBotonAyuda = "P0_Principal.wav"
        Me.LocucionVoz1.AudiosNomPrograma = "P2_SETUP"
        Me.LocucionVoz1.AudiosTipoProgramaAyuda = "con pc."
        Me.LocucionVoz1.CambiarTextoBoton = ""
        Me.LocucionVoz1.IdAudio = ""
        resources.ApplyResources(Me.LocucionVoz1, "LocucionVoz1")
        Me.LocucionVoz1.Name = "LocucionVoz1"
        '
        'lblTitulo
        '
        resources.ApplyResources(Me.lblTitulo, "lblTitulo")
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.Name = "lblTitulo"
        '
        'fr_botones
        '
        Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fr_botones.Controls.Add(Me.lblDll)
        Me.fr_botones.Controls.Add(Me.BotonAyuda1)
        Me.fr_botones.Controls.Add(Me.fm_boton)
        Me.fr_botones.Controls.Add(Me.cmdCodigoQR)
        Me.fr_botones.Controls.Add(Me.lblTapaFacturas)
        Me.fr_botones.Controls.Add(Me.cmdRetiradas)
        Me.fr_botones.Controls.Add(Me.cmdFacturas)
        Me.fr_botones.Controls.Add(Me.cmdPrecios)
        Me.fr_botones.Controls.Add(Me.cmdCopiaSeguridad)
        Me.fr_botones.Controls.Add(Me.cmd_Ayuda)
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        Me.fr_botones.Controls.Add(Me.cmdAsistenteIA)
        resources.ApplyResources(Me.fr_botones, "fr_botones")
        Me.fr_botones.Name = "fr_botones"
        '
        'lblDll
        '
        resources.ApplyResources(Me.lblDll, "lblDll")
        Me.lblDll.Name = "lblDll"
        '
        'BotonAyuda1
        '
        resources.ApplyResources(Me.BotonAyuda1, "BotonAyuda1")
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.WebAyuda = "setup.html"
        '
        'fm_boton
        '
        Me.fm_boton.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.fm_boton.Controls.Add(Me.cmdCancelar)
        Me.fm_boton.Controls.Add(Me.cmdAceptar)
        resources.ApplyResources(Me.fm_boton, "fm_boton")
        Me.fm_boton.Name = "fm_boton"
        '
        'cmdCancelar
        '
        Me.cmdCancelar.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdCancelar, "cmdCancelar")
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.UseVisualStyleBackColor = False
        '
        'cmdAceptar
        '
        Me.cmdAceptar.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdAceptar, "cmdAceptar")
        Me.cmdAceptar.Name = "cmdAceptar"
        Me.cmdAceptar.UseVisualStyleBackColor = False
        '
        'cmdCodigoQR
        '
        Me.cmdCodigoQR.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdCodigoQR, "cmdCodigoQR")
        Me.cmdCodigoQR.Name = "cmdCodigoQR"
        Me.cmdCodigoQR.UseVisualStyleBackColor = False
        '
        'lblTapaFacturas
        '
        resources.ApplyResources(Me.lblTapaFacturas, "lblTapaFacturas")
        Me.lblTapaFacturas.Name = "lblTapaFacturas"
        '
        'cmdRetiradas
        '
        Me.cmdRetiradas.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdRetiradas, "cmdRetiradas")
        Me.cmdRetiradas.Name = "cmdRetiradas"
        Me.cmdRetiradas.UseVisualStyleBackColor = False
        '
        'cmdFacturas
        '
        Me.cmdFacturas.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdFacturas, "cmdFacturas")
        Me.cmdFacturas.Name = "cmdFacturas"
        Me.cmdFacturas.UseVisualStyleBackColor = False
        '
        'cmdPrecios
        '
        Me.cmdPrecios.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdPrecios, "cmdPrecios")
        Me.cmdPrecios.Name = "cmdPrecios"
        Me.cmdPrecios.UseVisualStyleBackColor = False
        '
        'cmdCopiaSeguridad
        '
        Me.cmdCopiaSeguridad.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdCopiaSeguridad, "cmdCopiaSeguridad")
        Me.cmdCopiaSeguridad.Name = "cmdCopiaSeguridad"
        Me.cmdCopiaSeguridad.UseVisualStyleBackColor = False
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmd_Ayuda, "cmd_Ayuda")
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmd_Salir, "cmd_Salir")
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'cmdAsistenteIA
        '
        Me.cmdAsistenteIA.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmdAsistenteIA, "cmdAsistenteIA")
        Me.cmdAsistenteIA.Name = "cmdAsistenteIA"
        Me.cmdAsistenteIA.UseVisualStyleBackColor = False
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.ImagenTitulo, "ImagenTitulo")
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.frHorario)
        Me.fr_cabecera.Controls.Add(Me.LocucionVoz1)
        Me.fr_cabecera.Controls.Add(Me.Button2)
        Me.fr_cabecera.Controls.Add(Me.Button1)
        Me.fr_cabecera.Controls.Add(Me.fr_Otros)
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.cmd_Otros)
        Me.fr_cabecera.Controls.Add(Me.fr_Generales)
        Me.fr_cabecera.Controls.Add(Me.fr_botones)
        Me.fr_cabecera.Controls.Add(Me.cmd_Generales)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom2)
        Me.fr_cabecera.Controls.Add(Me.lblInfo_bandera)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom1)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom4)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom3)
        resources.ApplyResources(Me.fr_cabecera, "fr_cabecera")
        Me.fr_cabecera.Name = "fr_cabecera"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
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
        'Bandera
        '
        resources.ApplyResources(Me.Bandera, "Bandera")
        Me.Bandera.Name = "Bandera"
        Me.Bandera.TabStop = False
        '
        'cmd_Otros
        '
        Me.cmd_Otros.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmd_Otros, "cmd_Otros")
        Me.cmd_Otros.Name = "cmd_Otros"
        Me.cmd_Otros.UseVisualStyleBackColor = False
        '
        'cmd_Generales
        '
        Me.cmd_Generales.BackColor = System.Drawing.Color.FromArgb(CType(CType(108, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(175, Byte), Integer))
        resources.ApplyResources(Me.cmd_Generales, "cmd_Generales")
        Me.cmd_Generales.Name = "cmd_Generales"
        Me.cmd_Generales.UseVisualStyleBackColor = False
        '
        'frm_Principal
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.fr_cabecera)
        Me.Name = "frm_Principal"
        Me.frEliminarDatosPrueba.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.frHorario.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.fr_Generales.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.PicPellarix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTPV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.fr_Otros.ResumeLayout(False)
        Me.fr_balanza.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.fr_botones.ResumeLayout(False)
        Me.fr_botones.PerformLayout()
        Me.fm_boton.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
