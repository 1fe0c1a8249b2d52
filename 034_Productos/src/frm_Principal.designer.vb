Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Principal))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.LblInfo_Zoom3 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom4 = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom1 = New System.Windows.Forms.Label()
        Me.lblInfo_bandera = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom2 = New System.Windows.Forms.Label()
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.frUnidadMedida = New System.Windows.Forms.Panel()
        Me.frPrecioXMedida = New System.Windows.Forms.Panel()
        Me.txtPrecioXMedida = New System.Windows.Forms.TextBox()
        Me.lblPrecioXMedida = New System.Windows.Forms.Label()
        Me.cmbUnidad = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.frTPV = New System.Windows.Forms.Panel()
        Me.cmdQuitarImagen = New System.Windows.Forms.Button()
        Me.picImagenTPV = New System.Windows.Forms.PictureBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.picColorTPV = New System.Windows.Forms.Button()
        Me.chMostrarEnCaja = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.optPeso = New System.Windows.Forms.RadioButton()
        Me.optUnidades = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblPos = New System.Windows.Forms.Label()
        Me.bt_botonSig = New System.Windows.Forms.Button()
        Me.bt_botonAnt = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblEjemploColor = New System.Windows.Forms.Label()
        Me.picImagen = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optA = New System.Windows.Forms.RadioButton()
        Me.optI = New System.Windows.Forms.RadioButton()
        Me.optV = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCI = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtStockMinimo = New System.Windows.Forms.TextBox()
        Me.txtSalida = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSegundoImpuesto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbProveedor = New System.Windows.Forms.ComboBox()
        Me.cbSeccion = New System.Windows.Forms.ComboBox()
        Me.txtCodigoBarras = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtStock = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtEntrada = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtmargen = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCoste = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtImpuesto = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPrecio = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.panelCR = New System.Windows.Forms.GroupBox()
        Me.cmbCodTarifaImpuesto = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCodCabys = New System.Windows.Forms.TextBox()
        Me.cmbCodImpCR = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cmbTipoProdCR = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblFiltro = New System.Windows.Forms.Label()
        Me.panelSecciones = New PanelTactil.PanelTactil()
        Me.panelProveedores = New PanelTactil.PanelTactil()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grid_Productos = New System.Windows.Forms.DataGridView()
        Me.CodigoCliente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtnombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtcodigo = New System.Windows.Forms.TextBox()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.lblCodigo = New System.Windows.Forms.Label()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.fm_boton = New System.Windows.Forms.Panel()
        Me.lblInfoEliminando = New System.Windows.Forms.Label()
        Me.lblInfoModificando = New System.Windows.Forms.Label()
        Me.lblInfoAlta = New System.Windows.Forms.Label()
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdAceptar = New System.Windows.Forms.Button()
        Me.lblMensajeEliminar = New System.Windows.Forms.Label()
        Me.cmdImprimirEtiqueta = New System.Windows.Forms.Button()
        Me.lblDll = New System.Windows.Forms.Label()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.cmdNuevoCodigo = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.cmdBuscar = New System.Windows.Forms.Button()
        Me.cmdNuevo = New System.Windows.Forms.Button()
        Me.cmdRecuperar = New System.Windows.Forms.Button()
        Me.cmdUltimo = New System.Windows.Forms.Button()
        Me.cmdSiguiente = New System.Windows.Forms.Button()
        Me.cmdAnterior = New System.Windows.Forms.Button()
        Me.cmdPrimero = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.fr_NuevoCodigo_2 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblProducto = New System.Windows.Forms.Label()
        Me.cmdCancelarCod = New System.Windows.Forms.Button()
        Me.grid_Codigos = New System.Windows.Forms.DataGridView()
        Me.codbarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fechacodbarras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtNuevoCodigo = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.fr_NuevoCodigo = New System.Windows.Forms.Panel()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.frHijo.SuspendLayout()
        Me.frUnidadMedida.SuspendLayout()
        Me.frPrecioXMedida.SuspendLayout()
        Me.frTPV.SuspendLayout()
        CType(Me.picImagenTPV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panelCR.SuspendLayout()
        CType(Me.grid_Productos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fr_botones.SuspendLayout()
        Me.fm_boton.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.fr_NuevoCodigo_2.SuspendLayout()
        CType(Me.grid_Codigos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fr_NuevoCodigo.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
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
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.frHijo.Controls.Add(Me.frUnidadMedida)
        Me.frHijo.Controls.Add(Me.frTPV)
        Me.frHijo.Controls.Add(Me.chMostrarEnCaja)
        Me.frHijo.Controls.Add(Me.Panel5)
        Me.frHijo.Controls.Add(Me.Panel4)
        Me.frHijo.Controls.Add(Me.Panel3)
        Me.frHijo.Controls.Add(Me.Panel2)
        Me.frHijo.Controls.Add(Me.txtCI)
        Me.frHijo.Controls.Add(Me.Label15)
        Me.frHijo.Controls.Add(Me.txtStockMinimo)
        Me.frHijo.Controls.Add(Me.txtSalida)
        Me.frHijo.Controls.Add(Me.Label7)
        Me.frHijo.Controls.Add(Me.txtSegundoImpuesto)
        Me.frHijo.Controls.Add(Me.Label8)
        Me.frHijo.Controls.Add(Me.Label4)
        Me.frHijo.Controls.Add(Me.cbProveedor)
        Me.frHijo.Controls.Add(Me.cbSeccion)
        Me.frHijo.Controls.Add(Me.txtCodigoBarras)
        Me.frHijo.Controls.Add(Me.Label5)
        Me.frHijo.Controls.Add(Me.txtStock)
        Me.frHijo.Controls.Add(Me.Label20)
        Me.frHijo.Controls.Add(Me.Label21)
        Me.frHijo.Controls.Add(Me.Label19)
        Me.frHijo.Controls.Add(Me.txtEntrada)
        Me.frHijo.Controls.Add(Me.Label17)
        Me.frHijo.Controls.Add(Me.txtmargen)
        Me.frHijo.Controls.Add(Me.Label13)
        Me.frHijo.Controls.Add(Me.txtCoste)
        Me.frHijo.Controls.Add(Me.Label14)
        Me.frHijo.Controls.Add(Me.txtImpuesto)
        Me.frHijo.Controls.Add(Me.Label11)
        Me.frHijo.Controls.Add(Me.txtPrecio)
        Me.frHijo.Controls.Add(Me.Label12)
        Me.frHijo.Controls.Add(Me.Label10)
        Me.frHijo.Controls.Add(Me.Label6)
        Me.frHijo.Controls.Add(Me.Panel1)
        Me.frHijo.Controls.Add(Me.txtnombre)
        Me.frHijo.Controls.Add(Me.Label2)
        Me.frHijo.Controls.Add(Me.txtcodigo)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        Me.frHijo.Controls.Add(Me.lblCodigo)
        resources.ApplyResources(Me.frHijo, "frHijo")
        Me.frHijo.Name = "frHijo"
        '
        'frUnidadMedida
        '
        Me.frUnidadMedida.BackColor = System.Drawing.Color.Silver
        Me.frUnidadMedida.Controls.Add(Me.frPrecioXMedida)
        Me.frUnidadMedida.Controls.Add(Me.cmbUnidad)
        Me.frUnidadMedida.Controls.Add(Me.Label29)
        resources.ApplyResources(Me.frUnidadMedida, "frUnidadMedida")
        Me.frUnidadMedida.Name = "frUnidadMedida"
        '
        'frPrecioXMedida
        '
        Me.frPrecioXMedida.Controls.Add(Me.txtPrecioXMedida)
        Me.frPrecioXMedida.Controls.Add(Me.lblPrecioXMedida)
        Me.frPrecioXMedida.Controls.Add(Me.Label35)
        resources.ApplyResources(Me.frPrecioXMedida, "frPrecioXMedida")
        Me.frPrecioXMedida.Name = "frPrecioXMedida"
        '
        'txtPrecioXMedida
        '
        Me.txtPrecioXMedida.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtPrecioXMedida, "txtPrecioXMedida")
        Me.txtPrecioXMedida.Name = "txtPrecioXMedida"
        '
        'lblPrecioXMedida
        '
        resources.ApplyResources(Me.lblPrecioXMedida, "lblPrecioXMedida")
        Me.lblPrecioXMedida.ForeColor = System.Drawing.Color.Black
        Me.lblPrecioXMedida.Name = "lblPrecioXMedida"
        '
        'cmbUnidad
        '
        Me.cmbUnidad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbUnidad, "cmbUnidad")
        Me.cmbUnidad.FormattingEnabled = True
        Me.cmbUnidad.Items.AddRange(New Object() {resources.GetString("cmbUnidad.Items"), resources.GetString("cmbUnidad.Items1"), resources.GetString("cmbUnidad.Items2")})
        Me.cmbUnidad.Name = "cmbUnidad"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Name = "Label29"
        '
        'frTPV
        '
        Me.frTPV.BackColor = System.Drawing.Color.Silver
        Me.frTPV.Controls.Add(Me.cmdQuitarImagen)
        Me.frTPV.Controls.Add(Me.picImagenTPV)
        Me.frTPV.Controls.Add(Me.Label28)
        Me.frTPV.Controls.Add(Me.Label27)
        Me.frTPV.Controls.Add(Me.picColorTPV)
        resources.ApplyResources(Me.frTPV, "frTPV")
        Me.frTPV.Name = "frTPV"
        '
        'cmdQuitarImagen
        '
        Me.cmdQuitarImagen.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.cmdQuitarImagen, "cmdQuitarImagen")
        Me.cmdQuitarImagen.Name = "cmdQuitarImagen"
        Me.cmdQuitarImagen.UseVisualStyleBackColor = False
        '
        'picImagenTPV
        '
        Me.picImagenTPV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.picImagenTPV, "picImagenTPV")
        Me.picImagenTPV.Name = "picImagenTPV"
        Me.picImagenTPV.TabStop = False
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'picColorTPV
        '
        resources.ApplyResources(Me.picColorTPV, "picColorTPV")
        Me.picColorTPV.Name = "picColorTPV"
        Me.picColorTPV.UseVisualStyleBackColor = True
        '
        'chMostrarEnCaja
        '
        resources.ApplyResources(Me.chMostrarEnCaja, "chMostrarEnCaja")
        Me.chMostrarEnCaja.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chMostrarEnCaja.Name = "chMostrarEnCaja"
        Me.chMostrarEnCaja.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Silver
        Me.Panel5.Controls.Add(Me.optPeso)
        Me.Panel5.Controls.Add(Me.optUnidades)
        Me.Panel5.Controls.Add(Me.Label22)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        '
        'optPeso
        '
        resources.ApplyResources(Me.optPeso, "optPeso")
        Me.optPeso.Name = "optPeso"
        Me.optPeso.TabStop = True
        Me.optPeso.UseVisualStyleBackColor = True
        '
        'optUnidades
        '
        resources.ApplyResources(Me.optUnidades, "optUnidades")
        Me.optUnidades.Name = "optUnidades"
        Me.optUnidades.TabStop = True
        Me.optUnidades.UseVisualStyleBackColor = True
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Name = "Label22"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.Controls.Add(Me.lblPos)
        Me.Panel4.Controls.Add(Me.bt_botonSig)
        Me.Panel4.Controls.Add(Me.bt_botonAnt)
        Me.Panel4.Controls.Add(Me.Label18)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'lblPos
        '
        resources.ApplyResources(Me.lblPos, "lblPos")
        Me.lblPos.Name = "lblPos"
        '
        'bt_botonSig
        '
        Me.bt_botonSig.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.bt_botonSig, "bt_botonSig")
        Me.bt_botonSig.Name = "bt_botonSig"
        Me.bt_botonSig.UseVisualStyleBackColor = False
        '
        'bt_botonAnt
        '
        Me.bt_botonAnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.bt_botonAnt, "bt_botonAnt")
        Me.bt_botonAnt.Name = "bt_botonAnt"
        Me.bt_botonAnt.UseVisualStyleBackColor = False
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Name = "Label18"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Controls.Add(Me.lblEjemploColor)
        Me.Panel3.Controls.Add(Me.picImagen)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'lblEjemploColor
        '
        Me.lblEjemploColor.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblEjemploColor, "lblEjemploColor")
        Me.lblEjemploColor.Name = "lblEjemploColor"
        '
        'picImagen
        '
        Me.picImagen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.picImagen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.picImagen, "picImagen")
        Me.picImagen.Name = "picImagen"
        Me.picImagen.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Controls.Add(Me.optA)
        Me.Panel2.Controls.Add(Me.optI)
        Me.Panel2.Controls.Add(Me.optV)
        Me.Panel2.Controls.Add(Me.Label9)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'optA
        '
        resources.ApplyResources(Me.optA, "optA")
        Me.optA.Name = "optA"
        Me.optA.TabStop = True
        Me.optA.UseVisualStyleBackColor = True
        '
        'optI
        '
        resources.ApplyResources(Me.optI, "optI")
        Me.optI.Name = "optI"
        Me.optI.TabStop = True
        Me.optI.UseVisualStyleBackColor = True
        '
        'optV
        '
        resources.ApplyResources(Me.optV, "optV")
        Me.optV.Name = "optV"
        Me.optV.TabStop = True
        Me.optV.UseVisualStyleBackColor = True
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Name = "Label9"
        '
        'txtCI
        '
        Me.txtCI.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtCI, "txtCI")
        Me.txtCI.Name = "txtCI"
        Me.txtCI.ReadOnly = True
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.Name = "Label15"
        '
        'txtStockMinimo
        '
        Me.txtStockMinimo.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtStockMinimo, "txtStockMinimo")
        Me.txtStockMinimo.Name = "txtStockMinimo"
        '
        'txtSalida
        '
        Me.txtSalida.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtSalida, "txtSalida")
        Me.txtSalida.Name = "txtSalida"
        Me.txtSalida.ReadOnly = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Name = "Label7"
        '
        'txtSegundoImpuesto
        '
        Me.txtSegundoImpuesto.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtSegundoImpuesto, "txtSegundoImpuesto")
        Me.txtSegundoImpuesto.Name = "txtSegundoImpuesto"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Name = "Label8"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Name = "Label4"
        '
        'cbProveedor
        '
        Me.cbProveedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbProveedor, "cbProveedor")
        Me.cbProveedor.FormattingEnabled = True
        Me.cbProveedor.Items.AddRange(New Object() {resources.GetString("cbProveedor.Items"), resources.GetString("cbProveedor.Items1")})
        Me.cbProveedor.Name = "cbProveedor"
        '
        'cbSeccion
        '
        Me.cbSeccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cbSeccion, "cbSeccion")
        Me.cbSeccion.FormattingEnabled = True
        Me.cbSeccion.Items.AddRange(New Object() {resources.GetString("cbSeccion.Items"), resources.GetString("cbSeccion.Items1")})
        Me.cbSeccion.Name = "cbSeccion"
        '
        'txtCodigoBarras
        '
        Me.txtCodigoBarras.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtCodigoBarras, "txtCodigoBarras")
        Me.txtCodigoBarras.Name = "txtCodigoBarras"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Name = "Label5"
        '
        'txtStock
        '
        Me.txtStock.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtStock, "txtStock")
        Me.txtStock.Name = "txtStock"
        Me.txtStock.ReadOnly = True
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label20.Name = "Label20"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label21.Name = "Label21"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.Name = "Label19"
        '
        'txtEntrada
        '
        Me.txtEntrada.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtEntrada, "txtEntrada")
        Me.txtEntrada.Name = "txtEntrada"
        Me.txtEntrada.ReadOnly = True
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label17.Name = "Label17"
        '
        'txtmargen
        '
        Me.txtmargen.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtmargen, "txtmargen")
        Me.txtmargen.Name = "txtmargen"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.Name = "Label13"
        '
        'txtCoste
        '
        Me.txtCoste.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtCoste, "txtCoste")
        Me.txtCoste.Name = "txtCoste"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.Name = "Label14"
        '
        'txtImpuesto
        '
        Me.txtImpuesto.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtImpuesto, "txtImpuesto")
        Me.txtImpuesto.Name = "txtImpuesto"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.Name = "Label11"
        '
        'txtPrecio
        '
        Me.txtPrecio.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtPrecio, "txtPrecio")
        Me.txtPrecio.Name = "txtPrecio"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.Name = "Label12"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.Name = "Label10"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Name = "Label6"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.panelCR)
        Me.Panel1.Controls.Add(Me.lblFiltro)
        Me.Panel1.Controls.Add(Me.panelSecciones)
        Me.Panel1.Controls.Add(Me.panelProveedores)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.grid_Productos)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'panelCR
        '
        Me.panelCR.BackColor = System.Drawing.Color.Gainsboro
        Me.panelCR.Controls.Add(Me.cmbCodTarifaImpuesto)
        Me.panelCR.Controls.Add(Me.Label34)
        Me.panelCR.Controls.Add(Me.Label33)
        Me.panelCR.Controls.Add(Me.txtCodCabys)
        Me.panelCR.Controls.Add(Me.cmbCodImpCR)
        Me.panelCR.Controls.Add(Me.Label31)
        Me.panelCR.Controls.Add(Me.cmbTipoProdCR)
        Me.panelCR.Controls.Add(Me.Label32)
        resources.ApplyResources(Me.panelCR, "panelCR")
        Me.panelCR.Name = "panelCR"
        Me.panelCR.TabStop = False
        '
        'cmbCodTarifaImpuesto
        '
        resources.ApplyResources(Me.cmbCodTarifaImpuesto, "cmbCodTarifaImpuesto")
        Me.cmbCodTarifaImpuesto.FormattingEnabled = True
        Me.cmbCodTarifaImpuesto.Items.AddRange(New Object() {resources.GetString("cmbCodTarifaImpuesto.Items"), resources.GetString("cmbCodTarifaImpuesto.Items1"), resources.GetString("cmbCodTarifaImpuesto.Items2"), resources.GetString("cmbCodTarifaImpuesto.Items3"), resources.GetString("cmbCodTarifaImpuesto.Items4"), resources.GetString("cmbCodTarifaImpuesto.Items5"), resources.GetString("cmbCodTarifaImpuesto.Items6"), resources.GetString("cmbCodTarifaImpuesto.Items7")})
        Me.cmbCodTarifaImpuesto.Name = "cmbCodTarifaImpuesto"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Name = "Label34"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Name = "Label33"
        '
        'txtCodCabys
        '
        Me.txtCodCabys.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodCabys.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtCodCabys, "txtCodCabys")
        Me.txtCodCabys.Name = "txtCodCabys"
        '
        'cmbCodImpCR
        '
        resources.ApplyResources(Me.cmbCodImpCR, "cmbCodImpCR")
        Me.cmbCodImpCR.FormattingEnabled = True
        Me.cmbCodImpCR.Items.AddRange(New Object() {resources.GetString("cmbCodImpCR.Items"), resources.GetString("cmbCodImpCR.Items1"), resources.GetString("cmbCodImpCR.Items2"), resources.GetString("cmbCodImpCR.Items3"), resources.GetString("cmbCodImpCR.Items4"), resources.GetString("cmbCodImpCR.Items5"), resources.GetString("cmbCodImpCR.Items6"), resources.GetString("cmbCodImpCR.Items7"), resources.GetString("cmbCodImpCR.Items8"), resources.GetString("cmbCodImpCR.Items9"), resources.GetString("cmbCodImpCR.Items10"), resources.GetString("cmbCodImpCR.Items11"), resources.GetString("cmbCodImpCR.Items12"), resources.GetString("cmbCodImpCR.Items13")})
        Me.cmbCodImpCR.Name = "cmbCodImpCR"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Name = "Label31"
        '
        'cmbTipoProdCR
        '
        resources.ApplyResources(Me.cmbTipoProdCR, "cmbTipoProdCR")
        Me.cmbTipoProdCR.FormattingEnabled = True
        Me.cmbTipoProdCR.Items.AddRange(New Object() {resources.GetString("cmbTipoProdCR.Items"), resources.GetString("cmbTipoProdCR.Items1"), resources.GetString("cmbTipoProdCR.Items2"), resources.GetString("cmbTipoProdCR.Items3"), resources.GetString("cmbTipoProdCR.Items4")})
        Me.cmbTipoProdCR.Name = "cmbTipoProdCR"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Name = "Label32"
        '
        'lblFiltro
        '
        resources.ApplyResources(Me.lblFiltro, "lblFiltro")
        Me.lblFiltro.Name = "lblFiltro"
        '
        'panelSecciones
        '
        Me.panelSecciones.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelSecciones.ColorActivado = True
        Me.panelSecciones.ColorFondoPanel = System.Drawing.Color.WhiteSmoke
        Me.panelSecciones.ColorVisible = False
        Me.panelSecciones.FlechaDerVisible = True
        Me.panelSecciones.FlechaIzqVisible = True
        resources.ApplyResources(Me.panelSecciones, "panelSecciones")
        Me.panelSecciones.MovimientoActivado = True
        Me.panelSecciones.MovimientoVisible = True
        Me.panelSecciones.Name = "panelSecciones"
        Me.panelSecciones.NumColumnasPanelInterno = 2
        Me.panelSecciones.NumFilasPanelInterno = 2
        '
        'panelProveedores
        '
        Me.panelProveedores.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelProveedores.ColorActivado = True
        Me.panelProveedores.ColorFondoPanel = System.Drawing.Color.WhiteSmoke
        Me.panelProveedores.ColorVisible = False
        Me.panelProveedores.FlechaDerVisible = True
        Me.panelProveedores.FlechaIzqVisible = True
        resources.ApplyResources(Me.panelProveedores, "panelProveedores")
        Me.panelProveedores.MovimientoActivado = True
        Me.panelProveedores.MovimientoVisible = True
        Me.panelProveedores.Name = "panelProveedores"
        Me.panelProveedores.NumColumnasPanelInterno = 2
        Me.panelProveedores.NumFilasPanelInterno = 2
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'grid_Productos
        '
        Me.grid_Productos.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.grid_Productos.AllowUserToAddRows = False
        Me.grid_Productos.AllowUserToDeleteRows = False
        Me.grid_Productos.AllowUserToOrderColumns = True
        Me.grid_Productos.AllowUserToResizeColumns = False
        Me.grid_Productos.AllowUserToResizeRows = False
        Me.grid_Productos.BackgroundColor = System.Drawing.Color.White
        Me.grid_Productos.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Productos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grid_Productos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Productos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoCliente, Me.Nombre, Me.Precio, Me.Stock})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Productos.DefaultCellStyle = DataGridViewCellStyle2
        Me.grid_Productos.GridColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.grid_Productos, "grid_Productos")
        Me.grid_Productos.Name = "grid_Productos"
        Me.grid_Productos.ReadOnly = True
        Me.grid_Productos.RowHeadersVisible = False
        Me.grid_Productos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'CodigoCliente
        '
        Me.CodigoCliente.DataPropertyName = "CodigoCliente"
        resources.ApplyResources(Me.CodigoCliente, "CodigoCliente")
        Me.CodigoCliente.Name = "CodigoCliente"
        Me.CodigoCliente.ReadOnly = True
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Nombre"
        resources.ApplyResources(Me.Nombre, "Nombre")
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Precio.DataPropertyName = "Precio"
        resources.ApplyResources(Me.Precio, "Precio")
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'Stock
        '
        Me.Stock.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.Stock.DataPropertyName = "Stock"
        resources.ApplyResources(Me.Stock, "Stock")
        Me.Stock.Name = "Stock"
        Me.Stock.ReadOnly = True
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        '
        'txtnombre
        '
        Me.txtnombre.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtnombre, "txtnombre")
        Me.txtnombre.Name = "txtnombre"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Name = "Label2"
        '
        'txtcodigo
        '
        Me.txtcodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtcodigo, "txtcodigo")
        Me.txtcodigo.Name = "txtcodigo"
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH1, "fr_SeparacionH1")
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        '
        'lblCodigo
        '
        resources.ApplyResources(Me.lblCodigo, "lblCodigo")
        Me.lblCodigo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCodigo.Name = "lblCodigo"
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
        Me.fr_botones.Controls.Add(Me.fm_boton)
        Me.fr_botones.Controls.Add(Me.cmdImprimirEtiqueta)
        Me.fr_botones.Controls.Add(Me.lblDll)
        Me.fr_botones.Controls.Add(Me.BotonAyuda1)
        Me.fr_botones.Controls.Add(Me.cmdNuevoCodigo)
        Me.fr_botones.Controls.Add(Me.cmdEliminar)
        Me.fr_botones.Controls.Add(Me.cmdBuscar)
        Me.fr_botones.Controls.Add(Me.cmdNuevo)
        Me.fr_botones.Controls.Add(Me.cmdRecuperar)
        Me.fr_botones.Controls.Add(Me.cmdUltimo)
        Me.fr_botones.Controls.Add(Me.cmdSiguiente)
        Me.fr_botones.Controls.Add(Me.cmdAnterior)
        Me.fr_botones.Controls.Add(Me.cmdPrimero)
        Me.fr_botones.Controls.Add(Me.cmd_Ayuda)
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        resources.ApplyResources(Me.fr_botones, "fr_botones")
        Me.fr_botones.Name = "fr_botones"
        '
        'fm_boton
        '
        Me.fm_boton.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.fm_boton.Controls.Add(Me.lblInfoEliminando)
        Me.fm_boton.Controls.Add(Me.lblInfoModificando)
        Me.fm_boton.Controls.Add(Me.lblInfoAlta)
        Me.fm_boton.Controls.Add(Me.cmdCancelar)
        Me.fm_boton.Controls.Add(Me.cmdAceptar)
        Me.fm_boton.Controls.Add(Me.lblMensajeEliminar)
        resources.ApplyResources(Me.fm_boton, "fm_boton")
        Me.fm_boton.Name = "fm_boton"
        '
        'lblInfoEliminando
        '
        resources.ApplyResources(Me.lblInfoEliminando, "lblInfoEliminando")
        Me.lblInfoEliminando.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfoEliminando.Name = "lblInfoEliminando"
        '
        'lblInfoModificando
        '
        resources.ApplyResources(Me.lblInfoModificando, "lblInfoModificando")
        Me.lblInfoModificando.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfoModificando.Name = "lblInfoModificando"
        '
        'lblInfoAlta
        '
        resources.ApplyResources(Me.lblInfoAlta, "lblInfoAlta")
        Me.lblInfoAlta.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfoAlta.Name = "lblInfoAlta"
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
        'lblMensajeEliminar
        '
        Me.lblMensajeEliminar.ForeColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.lblMensajeEliminar, "lblMensajeEliminar")
        Me.lblMensajeEliminar.Name = "lblMensajeEliminar"
        '
        'cmdImprimirEtiqueta
        '
        Me.cmdImprimirEtiqueta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdImprimirEtiqueta, "cmdImprimirEtiqueta")
        Me.cmdImprimirEtiqueta.Name = "cmdImprimirEtiqueta"
        Me.cmdImprimirEtiqueta.UseVisualStyleBackColor = False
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
        Me.BotonAyuda1.WebAyuda = "https://ayuda.example/FT/El menu/Productos.html"
        '
        'cmdNuevoCodigo
        '
        Me.cmdNuevoCodigo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdNuevoCodigo, "cmdNuevoCodigo")
        Me.cmdNuevoCodigo.Name = "cmdNuevoCodigo"
        Me.cmdNuevoCodigo.UseVisualStyleBackColor = False
        '
        'cmdEliminar
        '
        Me.cmdEliminar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdEliminar, "cmdEliminar")
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.UseVisualStyleBackColor = False
        '
        'cmdBuscar
        '
        Me.cmdBuscar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdBuscar, "cmdBuscar")
        Me.cmdBuscar.Name = "cmdBuscar"
        Me.cmdBuscar.UseVisualStyleBackColor = False
        '
        'cmdNuevo
        '
        Me.cmdNuevo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdNuevo, "cmdNuevo")
        Me.cmdNuevo.Name = "cmdNuevo"
        Me.cmdNuevo.UseVisualStyleBackColor = False
        '
        'cmdRecuperar
        '
        Me.cmdRecuperar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdRecuperar, "cmdRecuperar")
        Me.cmdRecuperar.Name = "cmdRecuperar"
        Me.cmdRecuperar.UseVisualStyleBackColor = False
        '
        'cmdUltimo
        '
        Me.cmdUltimo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdUltimo, "cmdUltimo")
        Me.cmdUltimo.Name = "cmdUltimo"
        Me.cmdUltimo.UseVisualStyleBackColor = False
        '
        'cmdSiguiente
        '
        Me.cmdSiguiente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdSiguiente, "cmdSiguiente")
        Me.cmdSiguiente.Name = "cmdSiguiente"
        Me.cmdSiguiente.UseVisualStyleBackColor = False
        '
        'cmdAnterior
        '
        Me.cmdAnterior.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdAnterior, "cmdAnterior")
        Me.cmdAnterior.Name = "cmdAnterior"
        Me.cmdAnterior.UseVisualStyleBackColor = False
        '
        'cmdPrimero
        '
        Me.cmdPrimero.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdPrimero, "cmdPrimero")
        Me.cmdPrimero.Name = "cmdPrimero"
        Me.cmdPrimero.UseVisualStyleBackColor = False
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
        'fr_NuevoCodigo_2
        '
        Me.fr_NuevoCodigo_2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label30)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.lblProducto)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.cmdCancelarCod)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.grid_Codigos)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label26)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label25)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.txtNuevoCodigo)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label23)
        Me.fr_NuevoCodigo_2.Controls.Add(Me.Label16)
        resources.ApplyResources(Me.fr_NuevoCodigo_2, "fr_NuevoCodigo_2")
        Me.fr_NuevoCodigo_2.Name = "fr_NuevoCodigo_2"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label30.Name = "Label30"
        '
        'lblProducto
        '
        resources.ApplyResources(Me.lblProducto, "lblProducto")
        Me.lblProducto.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblProducto.Name = "lblProducto"
        '
        'cmdCancelarCod
        '
        Me.cmdCancelarCod.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.cmdCancelarCod, "cmdCancelarCod")
        Me.cmdCancelarCod.Name = "cmdCancelarCod"
        Me.cmdCancelarCod.UseVisualStyleBackColor = False
        '
        'grid_Codigos
        '
        Me.grid_Codigos.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.grid_Codigos.AllowUserToAddRows = False
        Me.grid_Codigos.AllowUserToDeleteRows = False
        Me.grid_Codigos.AllowUserToOrderColumns = True
        Me.grid_Codigos.AllowUserToResizeColumns = False
        Me.grid_Codigos.AllowUserToResizeRows = False
        Me.grid_Codigos.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_Codigos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grid_Codigos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Codigos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.codbarras, Me.fechacodbarras})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_Codigos.DefaultCellStyle = DataGridViewCellStyle4
        Me.grid_Codigos.GridColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.grid_Codigos, "grid_Codigos")
        Me.grid_Codigos.Name = "grid_Codigos"
        Me.grid_Codigos.ReadOnly = True
        Me.grid_Codigos.RowHeadersVisible = False
        Me.grid_Codigos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'codbarras
        '
        Me.codbarras.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.codbarras.DataPropertyName = "c_CodigoBarras"
        resources.ApplyResources(Me.codbarras, "codbarras")
        Me.codbarras.Name = "codbarras"
        Me.codbarras.ReadOnly = True
        '
        'fechacodbarras
        '
        Me.fechacodbarras.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.fechacodbarras.DataPropertyName = "f_FechaAltaCodigoBarras"
        resources.ApplyResources(Me.fechacodbarras, "fechacodbarras")
        Me.fechacodbarras.Name = "fechacodbarras"
        Me.fechacodbarras.ReadOnly = True
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label25.Name = "Label25"
        '
        'txtNuevoCodigo
        '
        Me.txtNuevoCodigo.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtNuevoCodigo, "txtNuevoCodigo")
        Me.txtNuevoCodigo.Name = "txtNuevoCodigo"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label23.Name = "Label23"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label16.Name = "Label16"
        '
        'fr_NuevoCodigo
        '
        Me.fr_NuevoCodigo.Controls.Add(Me.fr_NuevoCodigo_2)
        resources.ApplyResources(Me.fr_NuevoCodigo, "fr_NuevoCodigo")
        Me.fr_NuevoCodigo.Name = "fr_NuevoCodigo"
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.fr_NuevoCodigo)
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.fr_botones)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom2)
        Me.fr_cabecera.Controls.Add(Me.lblInfo_bandera)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom1)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom4)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom3)
        resources.ApplyResources(Me.fr_cabecera, "fr_cabecera")
        Me.fr_cabecera.Name = "fr_cabecera"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Name = "Label35"
        '
        'frm_Principal
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.fr_cabecera)
        Me.Name = "frm_Principal"
        Me.frHijo.ResumeLayout(False)
        Me.frHijo.PerformLayout()
        Me.frUnidadMedida.ResumeLayout(False)
        Me.frUnidadMedida.PerformLayout()
        Me.frPrecioXMedida.ResumeLayout(False)
        Me.frPrecioXMedida.PerformLayout()
        Me.frTPV.ResumeLayout(False)
        CType(Me.picImagenTPV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.picImagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panelCR.ResumeLayout(False)
        Me.panelCR.PerformLayout()
        CType(Me.grid_Productos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_botones.ResumeLayout(False)
        Me.fr_botones.PerformLayout()
        Me.fm_boton.ResumeLayout(False)
        Me.fm_boton.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.fr_NuevoCodigo_2.ResumeLayout(False)
        Me.fr_NuevoCodigo_2.PerformLayout()
        CType(Me.grid_Codigos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_NuevoCodigo.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
