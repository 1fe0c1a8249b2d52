' Diseñador de frmPrincipal. Disposición sencilla: los botones arriba, en dos filas, y
' cada control del diseño en una rejilla con su nombre al lado, todo en el ancho de la pantalla; los paneles de sección,
' imágenes y etiquetas numeradas se crean sin mostrarse (sus textos e imágenes estaban en el .resx que falta).
Partial Public Class frmPrincipal

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.tmrIdiomas = New Timer(Me._components)
        Me.cmdGuardarDiseño = New Button()
        Me.bt_salir = New Button()
        Me.cmdPie = New Button()
        Me.cmdDetalles = New Button()
        Me.cmdDatosCliente = New Button()
        Me.cmdCabecera = New Button()
        Me.cmdPruebaConImagen = New Button()
        Me.ListaCabecera = New System.Windows.Forms.ListBox()
        Me.cmdImprimirPrueba = New Button()
        Me.Panel6 = New Panel()
        Me.frImagen = New Panel()
        Me.PictureBox8 = New PictureBox()
        Me.Label1 = New Label()
        Me.picLogo = New PictureBox()
        Me.txtLinea_8 = New TextBox()
        Me.txtLinea_7 = New TextBox()
        Me.txtLinea_6 = New TextBox()
        Me.Label49 = New Label()
        Me.txtLinea_5 = New TextBox()
        Me.txtCodBarras = New TextBox()
        Me.txtLinea_4 = New TextBox()
        Me.txtLinea_3 = New TextBox()
        Me.txtLinea_2 = New TextBox()
        Me.txtLinea_1 = New TextBox()
        Me.lbl_txtComentarioFinal = New TextBox()
        Me.lbl_txtGracias = New TextBox()
        Me.lbl_txtImpuestosIncluidos = New TextBox()
        Me.lbl_txtFormaPago = New TextBox()
        Me.Panel9 = New Panel()
        Me.lblSubtotal = New TextBox()
        Me.lblValSubTotal = New Label()
        Me.lblTottalneFens = New Label()
        Me.Panel10 = New Panel()
        Me.lbl_txtCuota = New TextBox()
        Me.lbl_txtBase = New TextBox()
        Me.lbl_txtNomImpuesto = New TextBox()
        Me.Panel11 = New Panel()
        Me.Label51 = New Label()
        Me.Label52 = New Label()
        Me.Label53 = New Label()
        Me.lbl_txtCambio = New TextBox()
        Me.lbl_txtEntrega = New TextBox()
        Me.Label54 = New Label()
        Me.Label55 = New Label()
        Me.Label56 = New Label()
        Me.Label57 = New Label()
        Me.lbl_txtTotalFinal = New TextBox()
        Me.lbl_txtTotal = New TextBox()
        Me.lbl_txtPUnit = New TextBox()
        Me.lbl_txtDescripcion = New TextBox()
        Me.lbl_txtUds = New TextBox()
        Me.Label58 = New Label()
        Me.Label59 = New Label()
        Me.Label60 = New Label()
        Me.Panel8 = New Panel()
        Me.Label13 = New Label()
        Me.lbl_txtPoblacion = New TextBox()
        Me.Label6 = New Label()
        Me.lbl_txtDireccion = New TextBox()
        Me.Label7 = New Label()
        Me.lbl_txtTelefono = New TextBox()
        Me.Label38 = New Label()
        Me.lbl_txtDNI = New TextBox()
        Me.Label44 = New Label()
        Me.lbl_txtCliente = New TextBox()
        Me.Label45 = New Label()
        Me.lbl_txtEmpleado = New TextBox()
        Me.Label46 = New Label()
        Me.Label47 = New Label()
        Me.lbl_txtNomTicket = New TextBox()
        Me.LineaHorizontal1 = New Global.LineaHorizontal.LineaHorizontal()
        Me.SeparacionSuperior = New Panel()
        Me.lblNumDecimales = New Label()
        Me.PictureBox6 = New PictureBox()
        Me.PictureBox7 = New PictureBox()
        Me.Label43 = New Label()
        Me.PictureBox5 = New PictureBox()
        Me.Label41 = New Label()
        Me.Label40 = New Label()
        Me.lblNumCaracteres = New Label()
        Me.PictureBox3 = New PictureBox()
        Me.PictureBox4 = New PictureBox()
        Me.Label39 = New Label()
        Me.pic_icono = New PictureBox()
        Me.Label2 = New Label()
        Me.Bandera = New PictureBox()
        Me.frPie = New Panel()
        Me.Label61 = New Label()
        Me.lblCaracteres = New Label()
        Me.lblNumLineas = New Label()
        Me.picLineasMas = New PictureBox()
        Me.PicLineasMenos = New PictureBox()
        Me.Label36 = New Label()
        Me.txtComentarioFinal = New TextBox()
        Me.txtGracias = New TextBox()
        Me.txtImpuestosIncluidos = New TextBox()
        Me.txtFormaPago = New TextBox()
        Me.frDetalles = New Panel()
        Me.Panel12 = New Panel()
        Me.BtnOnOffVariasLineasDesc = New btnOnOff()
        Me.btnOnOffCodBarrasDesc = New btnOnOff()
        Me.btnSubTotal = New btnOnOff()
        Me.btnOnOffTottalneFens = New btnOnOff()
        Me.btnOnOffDesglose = New btnOnOff()
        Me.btnOnOffPUnitario = New btnOnOff()
        Me.Label62 = New Label()
        Me.Label50 = New Label()
        Me.Label48 = New Label()
        Me.Label29 = New Label()
        Me.Label30 = New Label()
        Me.Label31 = New Label()
        Me.Label35 = New Label()
        Me.Panel7 = New Panel()
        Me.txtCuota = New TextBox()
        Me.txtBase = New TextBox()
        Me.txtNomImpuesto = New TextBox()
        Me.Panel5 = New Panel()
        Me.Label28 = New Label()
        Me.Label27 = New Label()
        Me.Label26 = New Label()
        Me.txtCambio = New TextBox()
        Me.txtEntrega = New TextBox()
        Me.Label25 = New Label()
        Me.Label24 = New Label()
        Me.Label23 = New Label()
        Me.Label22 = New Label()
        Me.txtTotalFinal = New TextBox()
        Me.txtTotal = New TextBox()
        Me.txtPUnit = New TextBox()
        Me.txtDescripcion = New TextBox()
        Me.txtUds = New TextBox()
        Me.Label34 = New Label()
        Me.Label33 = New Label()
        Me.Label32 = New Label()
        Me.frCabecera = New Panel()
        Me.btnOnOffNombre = New btnOnOff()
        Me.btnOnOffEmail = New btnOnOff()
        Me.btnOnOffTelefono = New btnOnOff()
        Me.btnOnOffWeb = New btnOnOff()
        Me.btnOnOffCIF = New btnOnOff()
        Me.btnOnOffProvincia = New btnOnOff()
        Me.btnOnOffPoblacion = New btnOnOff()
        Me.btnOnOffDireccion = New btnOnOff()
        Me.btnOnOffImagen = New btnOnOff()
        Me.Label14 = New Label()
        Me.Label8 = New Label()
        Me.Label9 = New Label()
        Me.Label37 = New Label()
        Me.Label10 = New Label()
        Me.txtEditar = New TextBox()
        Me.Label11 = New Label()
        Me.Label4 = New Label()
        Me.Label5 = New Label()
        Me.Label12 = New Label()
        Me.Label15 = New Label()
        Me.lblTituloCabecera = New Label()
        Me.btnOnOffCodBarras = New btnOnOff()
        Me.frDatosCliente = New Panel()
        Me.Label16 = New Label()
        Me.txtPoblacion = New TextBox()
        Me.Label21 = New Label()
        Me.txtDireccion = New TextBox()
        Me.Label20 = New Label()
        Me.txtTelefono = New TextBox()
        Me.Label17 = New Label()
        Me.txtDNI = New TextBox()
        Me.Label19 = New Label()
        Me.txtCliente = New TextBox()
        Me.Label18 = New Label()
        Me.txtEmpleado = New TextBox()
        Me.Label42 = New Label()
        Me.Label63 = New Label()
        Me.txtNomTicket = New TextBox()
        Me.lb_stopie = New Label()
        Me.lb_stodetallesticket = New Label()
        Me.lb_stodatoscliente = New Label()
        Me.lb_stocabecera = New Label()
        Me.cmdconfiguracion = New Button()
        Me.frconfiguracion = New Panel()
        Me.lblTipoLetra = New Label()
        Me.lblTamLetraCuerpo = New Label()
        Me.lblTamLetraTitulo = New Label()
        Me.SelectorTamCuerpo = New TrackBar()
        Me.SelectorTamTitulo = New TrackBar()
        Me.ListTipoFuente = New ListBox()
        Me.Label66 = New Label()
        Me.Label65 = New Label()
        Me.Label64 = New Label()
        Me.lblTituloConfiguracion = New Label()
        Me.lblPosImagen = New Label()
        Me.PictureBox9 = New PictureBox()
        Me.VScrollBar1 = New VScrollBar()
        Me.HScrollBar1 = New HScrollBar()
        Me.lblTamLetraCocina = New Label()
        Me.SelectorTamCocina = New TrackBar()
        Me.Label69 = New Label()
        Me.btnDiseñoEcuador = New btnOnOff()
        Me.Label68 = New Label()
        Me.BtnOnOffCodQR = New btnOnOff()
        Me.Label70 = New Label()
        Me.BotonAyuda1 = New Global.BotonAyuda.BotonAyuda()
        Me.chkGraciasCentrado = New CheckBox()
        Me.chkImpuestosCentrado = New CheckBox()
        Me.chkFPagoCentrado = New CheckBox()
        Me.frPropina = New Panel()
        Me.btnActivarPropina = New btnOnOff()
        Me.BtnOnOffPropinaPreticket = New btnOnOff()
        Me.Label74 = New Label()
        Me.Label76 = New Label()
        Me.Label75 = New Label()
        Me.BtnOnOffConceptoPropina = New btnOnOff()
        Me.Label73 = New Label()
        Me.Label71 = New Label()
        Me.txtConcepto = New TextBox()
        Me.txtPorcentajeRecargo = New TextBox()
        Me.btnVerPropina = New Button()
        Me.lblRecargoProbina = New Label()
        Me.lbl_txtConceptoPropina = New TextBox()
        Me.lblTituloPropina = New Label()
        Me.lblTituloDatosclientes = New Label()
        Me.lblTituloPie = New Label()
        Me.lblTituloDetalles = New Label()
        Me.Label3 = New Label()
        Me.Button1 = New Button()
        Me.txtOpc1 = New TextBox()
        Me.Label72 = New Label()
        Me.Label77 = New Label()
        Me.BtnSugerencia = New btnOnOff()
        Me.Label67 = New Label()
        Me.txtOpc3 = New TextBox()
        Me.Label80 = New Label()
        Me.Label81 = New Label()
        Me.txtOpc2 = New TextBox()
        Me.Label78 = New Label()
        Me.Label79 = New Label()
        Me.frSugerenecia = New Panel()
        Me.cmdTam3 = New Button()
        Me.cmdTam2 = New Button()
        Me.cmdTam1 = New Button()
        Me.SuspendLayout()
        Me.PanelFondo.Dock = DockStyle.Fill
        Me.PanelFondo.AutoScroll = True
        Me.PanelFondo.Name = "PanelFondo"
        Me.cmdGuardarDiseño.Name = "cmdGuardarDiseño"
        Me.cmdGuardarDiseño.Text = "GuardarDiseño"
        Me.cmdGuardarDiseño.Location = New Point(10, 10)
        Me.cmdGuardarDiseño.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.cmdGuardarDiseño)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Text = "salir"
        Me.bt_salir.Location = New Point(185, 10)
        Me.bt_salir.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.bt_salir)
        Me.cmdPie.Name = "cmdPie"
        Me.cmdPie.Text = "Pie"
        Me.cmdPie.Location = New Point(360, 10)
        Me.cmdPie.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.cmdPie)
        Me.cmdDetalles.Name = "cmdDetalles"
        Me.cmdDetalles.Text = "Detalles"
        Me.cmdDetalles.Location = New Point(535, 10)
        Me.cmdDetalles.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.cmdDetalles)
        Me.cmdDatosCliente.Name = "cmdDatosCliente"
        Me.cmdDatosCliente.Text = "DatosCliente"
        Me.cmdDatosCliente.Location = New Point(710, 10)
        Me.cmdDatosCliente.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.cmdDatosCliente)
        Me.cmdCabecera.Name = "cmdCabecera"
        Me.cmdCabecera.Text = "Cabecera"
        Me.cmdCabecera.Location = New Point(885, 10)
        Me.cmdCabecera.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.cmdCabecera)
        Me.cmdPruebaConImagen.Name = "cmdPruebaConImagen"
        Me.cmdPruebaConImagen.Text = "PruebaConImagen"
        Me.cmdPruebaConImagen.Location = New Point(1060, 10)
        Me.cmdPruebaConImagen.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.cmdPruebaConImagen)
        Me.cmdImprimirPrueba.Name = "cmdImprimirPrueba"
        Me.cmdImprimirPrueba.Text = "ImprimirPrueba"
        Me.cmdImprimirPrueba.Location = New Point(10, 45)
        Me.cmdImprimirPrueba.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.cmdImprimirPrueba)
        Me.cmdconfiguracion.Name = "cmdconfiguracion"
        Me.cmdconfiguracion.Text = "configuracion"
        Me.cmdconfiguracion.Location = New Point(185, 45)
        Me.cmdconfiguracion.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.cmdconfiguracion)
        Me.btnVerPropina.Name = "btnVerPropina"
        Me.btnVerPropina.Text = "VerPropina"
        Me.btnVerPropina.Location = New Point(360, 45)
        Me.btnVerPropina.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.btnVerPropina)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Button1"
        Me.Button1.Location = New Point(535, 45)
        Me.Button1.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.Button1)
        Me.cmdTam3.Name = "cmdTam3"
        Me.cmdTam3.Text = "Tam3"
        Me.cmdTam3.Location = New Point(710, 45)
        Me.cmdTam3.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.cmdTam3)
        Me.cmdTam2.Name = "cmdTam2"
        Me.cmdTam2.Text = "Tam2"
        Me.cmdTam2.Location = New Point(885, 45)
        Me.cmdTam2.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.cmdTam2)
        Me.cmdTam1.Name = "cmdTam1"
        Me.cmdTam1.Text = "Tam1"
        Me.cmdTam1.Location = New Point(1060, 45)
        Me.cmdTam1.Size = New Size(170, 30)
        Me.PanelFondo.Controls.Add(Me.cmdTam1)
        Me.ListaCabecera.Name = "ListaCabecera"
        Me.ListaCabecera.Location = New Point(140, 85)
        Me.ListaCabecera.Size = New Size(170, 64)
        Me.PanelFondo.Controls.Add(Me.ListaCabecera)
        Me.txtLinea_8.Name = "txtLinea_8"
        Me.txtLinea_8.Location = New Point(450, 85)
        Me.txtLinea_8.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtLinea_8)
        Me.txtLinea_7.Name = "txtLinea_7"
        Me.txtLinea_7.Location = New Point(760, 85)
        Me.txtLinea_7.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtLinea_7)
        Me.txtLinea_6.Name = "txtLinea_6"
        Me.txtLinea_6.Location = New Point(1070, 85)
        Me.txtLinea_6.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtLinea_6)
        Me.txtLinea_5.Name = "txtLinea_5"
        Me.txtLinea_5.Location = New Point(140, 119)
        Me.txtLinea_5.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtLinea_5)
        Me.txtCodBarras.Name = "txtCodBarras"
        Me.txtCodBarras.Location = New Point(450, 119)
        Me.txtCodBarras.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtCodBarras)
        Me.txtLinea_4.Name = "txtLinea_4"
        Me.txtLinea_4.Location = New Point(760, 119)
        Me.txtLinea_4.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtLinea_4)
        Me.txtLinea_3.Name = "txtLinea_3"
        Me.txtLinea_3.Location = New Point(1070, 119)
        Me.txtLinea_3.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtLinea_3)
        Me.txtLinea_2.Name = "txtLinea_2"
        Me.txtLinea_2.Location = New Point(140, 153)
        Me.txtLinea_2.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtLinea_2)
        Me.txtLinea_1.Name = "txtLinea_1"
        Me.txtLinea_1.Location = New Point(450, 153)
        Me.txtLinea_1.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtLinea_1)
        Me.lbl_txtComentarioFinal.Name = "lbl_txtComentarioFinal"
        Me.lbl_txtComentarioFinal.Location = New Point(760, 153)
        Me.lbl_txtComentarioFinal.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtComentarioFinal)
        Me.lbl_txtGracias.Name = "lbl_txtGracias"
        Me.lbl_txtGracias.Location = New Point(1070, 153)
        Me.lbl_txtGracias.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtGracias)
        Me.lbl_txtImpuestosIncluidos.Name = "lbl_txtImpuestosIncluidos"
        Me.lbl_txtImpuestosIncluidos.Location = New Point(140, 187)
        Me.lbl_txtImpuestosIncluidos.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtImpuestosIncluidos)
        Me.lbl_txtFormaPago.Name = "lbl_txtFormaPago"
        Me.lbl_txtFormaPago.Location = New Point(450, 187)
        Me.lbl_txtFormaPago.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtFormaPago)
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Location = New Point(760, 187)
        Me.lblSubtotal.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblSubtotal)
        Me.lblValSubTotal.Name = "lblValSubTotal"
        Me.lblValSubTotal.Text = "ValSubTotal"
        Me.lblValSubTotal.Location = New Point(1070, 187)
        Me.lblValSubTotal.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblValSubTotal)
        Me.lblTottalneFens.Name = "lblTottalneFens"
        Me.lblTottalneFens.Text = "TottalneFens"
        Me.lblTottalneFens.Location = New Point(140, 221)
        Me.lblTottalneFens.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblTottalneFens)
        Me.lbl_txtCuota.Name = "lbl_txtCuota"
        Me.lbl_txtCuota.Location = New Point(450, 221)
        Me.lbl_txtCuota.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtCuota)
        Me.lbl_txtBase.Name = "lbl_txtBase"
        Me.lbl_txtBase.Location = New Point(760, 221)
        Me.lbl_txtBase.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtBase)
        Me.lbl_txtNomImpuesto.Name = "lbl_txtNomImpuesto"
        Me.lbl_txtNomImpuesto.Location = New Point(1070, 221)
        Me.lbl_txtNomImpuesto.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtNomImpuesto)
        Me.lbl_txtCambio.Name = "lbl_txtCambio"
        Me.lbl_txtCambio.Location = New Point(140, 255)
        Me.lbl_txtCambio.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtCambio)
        Me.lbl_txtEntrega.Name = "lbl_txtEntrega"
        Me.lbl_txtEntrega.Location = New Point(450, 255)
        Me.lbl_txtEntrega.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtEntrega)
        Me.lbl_txtTotalFinal.Name = "lbl_txtTotalFinal"
        Me.lbl_txtTotalFinal.Location = New Point(760, 255)
        Me.lbl_txtTotalFinal.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtTotalFinal)
        Me.lbl_txtTotal.Name = "lbl_txtTotal"
        Me.lbl_txtTotal.Location = New Point(1070, 255)
        Me.lbl_txtTotal.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtTotal)
        Me.lbl_txtPUnit.Name = "lbl_txtPUnit"
        Me.lbl_txtPUnit.Location = New Point(140, 289)
        Me.lbl_txtPUnit.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtPUnit)
        Me.lbl_txtDescripcion.Name = "lbl_txtDescripcion"
        Me.lbl_txtDescripcion.Location = New Point(450, 289)
        Me.lbl_txtDescripcion.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtDescripcion)
        Me.lbl_txtUds.Name = "lbl_txtUds"
        Me.lbl_txtUds.Location = New Point(760, 289)
        Me.lbl_txtUds.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtUds)
        Me.lbl_txtPoblacion.Name = "lbl_txtPoblacion"
        Me.lbl_txtPoblacion.Location = New Point(1070, 289)
        Me.lbl_txtPoblacion.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtPoblacion)
        Me.lbl_txtDireccion.Name = "lbl_txtDireccion"
        Me.lbl_txtDireccion.Location = New Point(140, 323)
        Me.lbl_txtDireccion.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtDireccion)
        Me.lbl_txtTelefono.Name = "lbl_txtTelefono"
        Me.lbl_txtTelefono.Location = New Point(450, 323)
        Me.lbl_txtTelefono.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtTelefono)
        Me.lbl_txtDNI.Name = "lbl_txtDNI"
        Me.lbl_txtDNI.Location = New Point(760, 323)
        Me.lbl_txtDNI.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtDNI)
        Me.lbl_txtCliente.Name = "lbl_txtCliente"
        Me.lbl_txtCliente.Location = New Point(1070, 323)
        Me.lbl_txtCliente.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtCliente)
        Me.lbl_txtEmpleado.Name = "lbl_txtEmpleado"
        Me.lbl_txtEmpleado.Location = New Point(140, 357)
        Me.lbl_txtEmpleado.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtEmpleado)
        Me.lbl_txtNomTicket.Name = "lbl_txtNomTicket"
        Me.lbl_txtNomTicket.Location = New Point(450, 357)
        Me.lbl_txtNomTicket.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtNomTicket)
        Me.lblNumDecimales.Name = "lblNumDecimales"
        Me.lblNumDecimales.Text = "NumDecimales"
        Me.lblNumDecimales.Location = New Point(760, 357)
        Me.lblNumDecimales.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblNumDecimales)
        Me.lblNumCaracteres.Name = "lblNumCaracteres"
        Me.lblNumCaracteres.Text = "NumCaracteres"
        Me.lblNumCaracteres.Location = New Point(1070, 357)
        Me.lblNumCaracteres.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblNumCaracteres)
        Me.lblCaracteres.Name = "lblCaracteres"
        Me.lblCaracteres.Text = "Caracteres"
        Me.lblCaracteres.Location = New Point(140, 391)
        Me.lblCaracteres.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblCaracteres)
        Me.lblNumLineas.Name = "lblNumLineas"
        Me.lblNumLineas.Text = "NumLineas"
        Me.lblNumLineas.Location = New Point(450, 391)
        Me.lblNumLineas.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblNumLineas)
        Me.txtComentarioFinal.Name = "txtComentarioFinal"
        Me.txtComentarioFinal.Location = New Point(760, 391)
        Me.txtComentarioFinal.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtComentarioFinal)
        Me.txtGracias.Name = "txtGracias"
        Me.txtGracias.Location = New Point(1070, 391)
        Me.txtGracias.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtGracias)
        Me.txtImpuestosIncluidos.Name = "txtImpuestosIncluidos"
        Me.txtImpuestosIncluidos.Location = New Point(140, 425)
        Me.txtImpuestosIncluidos.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtImpuestosIncluidos)
        Me.txtFormaPago.Name = "txtFormaPago"
        Me.txtFormaPago.Location = New Point(450, 425)
        Me.txtFormaPago.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtFormaPago)
        Me.BtnOnOffVariasLineasDesc.Name = "BtnOnOffVariasLineasDesc"
        Me.BtnOnOffVariasLineasDesc.Location = New Point(760, 425)
        Me.BtnOnOffVariasLineasDesc.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.BtnOnOffVariasLineasDesc)
        Me.btnOnOffCodBarrasDesc.Name = "btnOnOffCodBarrasDesc"
        Me.btnOnOffCodBarrasDesc.Location = New Point(1070, 425)
        Me.btnOnOffCodBarrasDesc.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffCodBarrasDesc)
        Me.btnSubTotal.Name = "btnSubTotal"
        Me.btnSubTotal.Location = New Point(140, 459)
        Me.btnSubTotal.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnSubTotal)
        Me.btnOnOffTottalneFens.Name = "btnOnOffTottalneFens"
        Me.btnOnOffTottalneFens.Location = New Point(450, 459)
        Me.btnOnOffTottalneFens.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffTottalneFens)
        Me.btnOnOffDesglose.Name = "btnOnOffDesglose"
        Me.btnOnOffDesglose.Location = New Point(760, 459)
        Me.btnOnOffDesglose.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffDesglose)
        Me.btnOnOffPUnitario.Name = "btnOnOffPUnitario"
        Me.btnOnOffPUnitario.Location = New Point(1070, 459)
        Me.btnOnOffPUnitario.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffPUnitario)
        Me.txtCuota.Name = "txtCuota"
        Me.txtCuota.Location = New Point(140, 493)
        Me.txtCuota.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtCuota)
        Me.txtBase.Name = "txtBase"
        Me.txtBase.Location = New Point(450, 493)
        Me.txtBase.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtBase)
        Me.txtNomImpuesto.Name = "txtNomImpuesto"
        Me.txtNomImpuesto.Location = New Point(760, 493)
        Me.txtNomImpuesto.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtNomImpuesto)
        Me.txtCambio.Name = "txtCambio"
        Me.txtCambio.Location = New Point(1070, 493)
        Me.txtCambio.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtCambio)
        Me.txtEntrega.Name = "txtEntrega"
        Me.txtEntrega.Location = New Point(140, 527)
        Me.txtEntrega.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtEntrega)
        Me.txtTotalFinal.Name = "txtTotalFinal"
        Me.txtTotalFinal.Location = New Point(450, 527)
        Me.txtTotalFinal.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtTotalFinal)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Location = New Point(760, 527)
        Me.txtTotal.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtTotal)
        Me.txtPUnit.Name = "txtPUnit"
        Me.txtPUnit.Location = New Point(1070, 527)
        Me.txtPUnit.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtPUnit)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Location = New Point(140, 561)
        Me.txtDescripcion.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtDescripcion)
        Me.txtUds.Name = "txtUds"
        Me.txtUds.Location = New Point(450, 561)
        Me.txtUds.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtUds)
        Me.btnOnOffNombre.Name = "btnOnOffNombre"
        Me.btnOnOffNombre.Location = New Point(760, 561)
        Me.btnOnOffNombre.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffNombre)
        Me.btnOnOffEmail.Name = "btnOnOffEmail"
        Me.btnOnOffEmail.Location = New Point(1070, 561)
        Me.btnOnOffEmail.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffEmail)
        Me.btnOnOffTelefono.Name = "btnOnOffTelefono"
        Me.btnOnOffTelefono.Location = New Point(140, 595)
        Me.btnOnOffTelefono.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffTelefono)
        Me.btnOnOffWeb.Name = "btnOnOffWeb"
        Me.btnOnOffWeb.Location = New Point(450, 595)
        Me.btnOnOffWeb.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffWeb)
        Me.btnOnOffCIF.Name = "btnOnOffCIF"
        Me.btnOnOffCIF.Location = New Point(760, 595)
        Me.btnOnOffCIF.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffCIF)
        Me.btnOnOffProvincia.Name = "btnOnOffProvincia"
        Me.btnOnOffProvincia.Location = New Point(1070, 595)
        Me.btnOnOffProvincia.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffProvincia)
        Me.btnOnOffPoblacion.Name = "btnOnOffPoblacion"
        Me.btnOnOffPoblacion.Location = New Point(140, 629)
        Me.btnOnOffPoblacion.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffPoblacion)
        Me.btnOnOffDireccion.Name = "btnOnOffDireccion"
        Me.btnOnOffDireccion.Location = New Point(450, 629)
        Me.btnOnOffDireccion.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffDireccion)
        Me.btnOnOffImagen.Name = "btnOnOffImagen"
        Me.btnOnOffImagen.Location = New Point(760, 629)
        Me.btnOnOffImagen.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffImagen)
        Me.txtEditar.Name = "txtEditar"
        Me.txtEditar.Location = New Point(1070, 629)
        Me.txtEditar.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtEditar)
        Me.lblTituloCabecera.Name = "lblTituloCabecera"
        Me.lblTituloCabecera.Text = "TituloCabecera"
        Me.lblTituloCabecera.Location = New Point(140, 663)
        Me.lblTituloCabecera.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblTituloCabecera)
        Me.btnOnOffCodBarras.Name = "btnOnOffCodBarras"
        Me.btnOnOffCodBarras.Location = New Point(450, 663)
        Me.btnOnOffCodBarras.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnOnOffCodBarras)
        Me.txtPoblacion.Name = "txtPoblacion"
        Me.txtPoblacion.Location = New Point(760, 663)
        Me.txtPoblacion.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtPoblacion)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Location = New Point(1070, 663)
        Me.txtDireccion.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtDireccion)
        Me.txtTelefono.Name = "txtTelefono"
        Me.txtTelefono.Location = New Point(140, 697)
        Me.txtTelefono.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtTelefono)
        Me.txtDNI.Name = "txtDNI"
        Me.txtDNI.Location = New Point(450, 697)
        Me.txtDNI.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtDNI)
        Me.txtCliente.Name = "txtCliente"
        Me.txtCliente.Location = New Point(760, 697)
        Me.txtCliente.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtCliente)
        Me.txtEmpleado.Name = "txtEmpleado"
        Me.txtEmpleado.Location = New Point(1070, 697)
        Me.txtEmpleado.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtEmpleado)
        Me.txtNomTicket.Name = "txtNomTicket"
        Me.txtNomTicket.Location = New Point(140, 731)
        Me.txtNomTicket.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtNomTicket)
        Me.lb_stopie.Name = "lb_stopie"
        Me.lb_stopie.Text = "stopie"
        Me.lb_stopie.Location = New Point(450, 731)
        Me.lb_stopie.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lb_stopie)
        Me.lb_stodetallesticket.Name = "lb_stodetallesticket"
        Me.lb_stodetallesticket.Text = "stodetallesticket"
        Me.lb_stodetallesticket.Location = New Point(760, 731)
        Me.lb_stodetallesticket.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lb_stodetallesticket)
        Me.lb_stodatoscliente.Name = "lb_stodatoscliente"
        Me.lb_stodatoscliente.Text = "stodatoscliente"
        Me.lb_stodatoscliente.Location = New Point(1070, 731)
        Me.lb_stodatoscliente.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lb_stodatoscliente)
        Me.lb_stocabecera.Name = "lb_stocabecera"
        Me.lb_stocabecera.Text = "stocabecera"
        Me.lb_stocabecera.Location = New Point(140, 765)
        Me.lb_stocabecera.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lb_stocabecera)
        Me.lblTipoLetra.Name = "lblTipoLetra"
        Me.lblTipoLetra.Text = "TipoLetra"
        Me.lblTipoLetra.Location = New Point(450, 765)
        Me.lblTipoLetra.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblTipoLetra)
        Me.lblTamLetraCuerpo.Name = "lblTamLetraCuerpo"
        Me.lblTamLetraCuerpo.Text = "TamLetraCuerpo"
        Me.lblTamLetraCuerpo.Location = New Point(760, 765)
        Me.lblTamLetraCuerpo.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblTamLetraCuerpo)
        Me.lblTamLetraTitulo.Name = "lblTamLetraTitulo"
        Me.lblTamLetraTitulo.Text = "TamLetraTitulo"
        Me.lblTamLetraTitulo.Location = New Point(1070, 765)
        Me.lblTamLetraTitulo.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblTamLetraTitulo)
        Me.SelectorTamCuerpo.Name = "SelectorTamCuerpo"
        Me.SelectorTamCuerpo.Location = New Point(140, 799)
        Me.SelectorTamCuerpo.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.SelectorTamCuerpo)
        Me.SelectorTamTitulo.Name = "SelectorTamTitulo"
        Me.SelectorTamTitulo.Location = New Point(450, 799)
        Me.SelectorTamTitulo.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.SelectorTamTitulo)
        Me.ListTipoFuente.Name = "ListTipoFuente"
        Me.ListTipoFuente.Location = New Point(760, 799)
        Me.ListTipoFuente.Size = New Size(170, 64)
        Me.PanelFondo.Controls.Add(Me.ListTipoFuente)
        Me.lblTituloConfiguracion.Name = "lblTituloConfiguracion"
        Me.lblTituloConfiguracion.Text = "TituloConfiguracion"
        Me.lblTituloConfiguracion.Location = New Point(1070, 799)
        Me.lblTituloConfiguracion.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblTituloConfiguracion)
        Me.lblPosImagen.Name = "lblPosImagen"
        Me.lblPosImagen.Text = "PosImagen"
        Me.lblPosImagen.Location = New Point(140, 833)
        Me.lblPosImagen.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblPosImagen)
        Me.lblTamLetraCocina.Name = "lblTamLetraCocina"
        Me.lblTamLetraCocina.Text = "TamLetraCocina"
        Me.lblTamLetraCocina.Location = New Point(450, 833)
        Me.lblTamLetraCocina.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblTamLetraCocina)
        Me.SelectorTamCocina.Name = "SelectorTamCocina"
        Me.SelectorTamCocina.Location = New Point(760, 833)
        Me.SelectorTamCocina.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.SelectorTamCocina)
        Me.btnDiseñoEcuador.Name = "btnDiseñoEcuador"
        Me.btnDiseñoEcuador.Location = New Point(1070, 833)
        Me.btnDiseñoEcuador.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnDiseñoEcuador)
        Me.BtnOnOffCodQR.Name = "BtnOnOffCodQR"
        Me.BtnOnOffCodQR.Location = New Point(140, 867)
        Me.BtnOnOffCodQR.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.BtnOnOffCodQR)
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.Location = New Point(450, 867)
        Me.BotonAyuda1.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.BotonAyuda1)
        Me.chkGraciasCentrado.Name = "chkGraciasCentrado"
        Me.chkGraciasCentrado.Text = "GraciasCentrado"
        Me.chkGraciasCentrado.Location = New Point(760, 867)
        Me.chkGraciasCentrado.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.chkGraciasCentrado)
        Me.chkImpuestosCentrado.Name = "chkImpuestosCentrado"
        Me.chkImpuestosCentrado.Text = "ImpuestosCentrado"
        Me.chkImpuestosCentrado.Location = New Point(1070, 867)
        Me.chkImpuestosCentrado.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.chkImpuestosCentrado)
        Me.chkFPagoCentrado.Name = "chkFPagoCentrado"
        Me.chkFPagoCentrado.Text = "FPagoCentrado"
        Me.chkFPagoCentrado.Location = New Point(140, 901)
        Me.chkFPagoCentrado.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.chkFPagoCentrado)
        Me.btnActivarPropina.Name = "btnActivarPropina"
        Me.btnActivarPropina.Location = New Point(450, 901)
        Me.btnActivarPropina.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.btnActivarPropina)
        Me.BtnOnOffPropinaPreticket.Name = "BtnOnOffPropinaPreticket"
        Me.BtnOnOffPropinaPreticket.Location = New Point(760, 901)
        Me.BtnOnOffPropinaPreticket.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.BtnOnOffPropinaPreticket)
        Me.BtnOnOffConceptoPropina.Name = "BtnOnOffConceptoPropina"
        Me.BtnOnOffConceptoPropina.Location = New Point(1070, 901)
        Me.BtnOnOffConceptoPropina.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.BtnOnOffConceptoPropina)
        Me.txtConcepto.Name = "txtConcepto"
        Me.txtConcepto.Location = New Point(140, 935)
        Me.txtConcepto.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtConcepto)
        Me.txtPorcentajeRecargo.Name = "txtPorcentajeRecargo"
        Me.txtPorcentajeRecargo.Location = New Point(450, 935)
        Me.txtPorcentajeRecargo.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtPorcentajeRecargo)
        Me.lblRecargoProbina.Name = "lblRecargoProbina"
        Me.lblRecargoProbina.Text = "RecargoProbina"
        Me.lblRecargoProbina.Location = New Point(760, 935)
        Me.lblRecargoProbina.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblRecargoProbina)
        Me.lbl_txtConceptoPropina.Name = "lbl_txtConceptoPropina"
        Me.lbl_txtConceptoPropina.Location = New Point(1070, 935)
        Me.lbl_txtConceptoPropina.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lbl_txtConceptoPropina)
        Me.lblTituloPropina.Name = "lblTituloPropina"
        Me.lblTituloPropina.Text = "TituloPropina"
        Me.lblTituloPropina.Location = New Point(140, 969)
        Me.lblTituloPropina.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblTituloPropina)
        Me.lblTituloDatosclientes.Name = "lblTituloDatosclientes"
        Me.lblTituloDatosclientes.Text = "TituloDatosclientes"
        Me.lblTituloDatosclientes.Location = New Point(450, 969)
        Me.lblTituloDatosclientes.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblTituloDatosclientes)
        Me.lblTituloPie.Name = "lblTituloPie"
        Me.lblTituloPie.Text = "TituloPie"
        Me.lblTituloPie.Location = New Point(760, 969)
        Me.lblTituloPie.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblTituloPie)
        Me.lblTituloDetalles.Name = "lblTituloDetalles"
        Me.lblTituloDetalles.Text = "TituloDetalles"
        Me.lblTituloDetalles.Location = New Point(1070, 969)
        Me.lblTituloDetalles.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.lblTituloDetalles)
        Me.txtOpc1.Name = "txtOpc1"
        Me.txtOpc1.Location = New Point(140, 1003)
        Me.txtOpc1.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtOpc1)
        Me.BtnSugerencia.Name = "BtnSugerencia"
        Me.BtnSugerencia.Location = New Point(450, 1003)
        Me.BtnSugerencia.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.BtnSugerencia)
        Me.txtOpc3.Name = "txtOpc3"
        Me.txtOpc3.Location = New Point(760, 1003)
        Me.txtOpc3.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtOpc3)
        Me.txtOpc2.Name = "txtOpc2"
        Me.txtOpc2.Location = New Point(1070, 1003)
        Me.txtOpc2.Size = New Size(170, 28)
        Me.PanelFondo.Controls.Add(Me.txtOpc2)
        Me.SelectorTamCuerpo.Maximum = 30
        Me.SelectorTamTitulo.Maximum = 30
        Me.SelectorTamCocina.Maximum = 30
        Me.Controls.Add(Me.PanelFondo)
        Me.ClientSize = New Size(1260, 760)
        Me.Name = "frmPrincipal"
        Me.Text = "Diseño de ticket"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        PonerNombres()
    End Sub

    ''' <summary>
    ''' A la izquierda de cada control, en lugar de los textos del .resx que falta, el texto con que el código lo nombra
    ''' al guardar el diseño (SaveTicket: su columna de TEMAS o de empresa; Concepto, el de su aviso) o, si no lo nombra,
    ''' el nombre del control.
    ''' </summary>
    Private Sub PonerNombres()
        Dim textos As New Dictionary(Of String, String) From {
            {"txtNomTicket", "NOMTICKET"}, {"txtEmpleado", "EMPLEADO"}, {"txtCliente", "CLIENTE"}, {"txtDNI", "DNI"},
            {"txtTelefono", "TELEFONO"}, {"txtDireccion", "DIRECCION"}, {"txtPoblacion", "POBLACION"},
            {"btnOnOffPUnitario", "PRECIOUNIDAD"}, {"btnOnOffTottalneFens", "TOTTALNEFENS"}, {"txtFormaPago", "FORMAP"},
            {"txtImpuestosIncluidos", "IMPUESTOSINCLUIDOS"}, {"txtGracias", "GRACIAS"}, {"lbl_txtComentarioFinal", "COMENTARIOFINAL"},
            {"txtUds", "UDS"}, {"txtDescripcion", "DESCRIPCION"}, {"txtPUnit", "PUNIT"}, {"txtTotal", "TOTAL"},
            {"txtTotalFinal", "TOTALFINAL"}, {"txtEntrega", "ENTREGA"}, {"txtCambio", "CAMBIO"}, {"txtNomImpuesto", "NOMIMPUESTO"},
            {"txtBase", "BASE"}, {"txtCuota", "CUOTA"}, {"btnOnOffDesglose", "DESGLOSE"}, {"btnSubTotal", "SUBTOTAL"},
            {"btnOnOffCodBarrasDesc", "BARRASDESC"}, {"BtnOnOffVariasLineasDesc", "VARIAS"}, {"txtConcepto", "Concepto"},
            {"txtPorcentajeRecargo", "propinateo"}, {"btnActivarPropina", "propinae"},
            {"txtOpc1", "RECOMENDADOR1"}, {"txtOpc2", "RECOMENDADOR2"}, {"txtOpc3", "RECOMENDADOR3"}}
        For Each control As Control In PanelFondo.Controls.Cast(Of Control).ToList()
            If TypeOf control Is Button OrElse TypeOf control Is Label OrElse TypeOf control Is CheckBox Then Continue For
            Dim texto As String = Nothing
            If Not textos.TryGetValue(control.Name, texto) Then texto = control.Name
            PanelFondo.Controls.Add(New Label With {.Text = texto, .Location = New Point(control.Left - 135, control.Top), .Size = New Size(130, 24)})
        Next
    End Sub
End Class
