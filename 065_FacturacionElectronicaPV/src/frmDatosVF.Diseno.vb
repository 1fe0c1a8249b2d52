' Diseño de frmDatosVF: el diseñador no estaba en el repositorio. Crea cada control declarado en frmDatosVF.vb en una
' disposición sencilla (datos del emisor, tipo, ubicación, modo, impuestos, consentimiento, Guardar/Cancelar/Salir) y une
' los manejadores que no tenían Handles. También los miembros que el formulario llama.
Partial Public Class frmDatosVF
    ''' <summary>Prefijo de las series 1 a 9 y de los nombres del esquema de la tabla emp (ninguno en OleDb).</summary>
    Private Const sU As String = ""
    ''' <summary>Columnas de la tabla emp que crea crearTabla.</summary>
    Private Const tFIELDEMP As String = "nombre VARCHAR(255), tipo VARCHAR(50), numero_id VARCHAR(50), serie VARCHAR(10), pais VARCHAR(50)"

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmdIva = New System.Windows.Forms.Button()
        Me.txtUsuarioHacienda = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbSerie = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNumeroId = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.tmrResalto = New System.Windows.Forms.Timer(Me.components)
        Me.cmdCancelar = New System.Windows.Forms.Button()
        Me.cmdGuardar = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.frOkCancel = New System.Windows.Forms.Panel()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtClaveCert = New System.Windows.Forms.TextBox()
        Me.btnSelCertificado = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtNomCertificado = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdNombre = New System.Windows.Forms.Button()
        Me.cmdComprobarDatos = New System.Windows.Forms.Button()
        Me.cmdDni = New System.Windows.Forms.Button()
        Me.cmdLocal = New System.Windows.Forms.Button()
        Me.cmdClaveCert = New System.Windows.Forms.Button()
        Me.cmdNomCert = New System.Windows.Forms.Button()
        Me.rbCanarias = New System.Windows.Forms.RadioButton()
        Me.rbPeninsula = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbOnline = New System.Windows.Forms.RadioButton()
        Me.rbOffLine = New System.Windows.Forms.RadioButton()
        Me.cmdOffline = New System.Windows.Forms.Button()
        Me.cmdOnline = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.cmdModoUso = New System.Windows.Forms.Button()
        Me.cmdUbicacion = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.frEmpresa = New System.Windows.Forms.GroupBox()
        Me.rbAutonomo = New System.Windows.Forms.RadioButton()
        Me.rbEmpresa = New System.Windows.Forms.RadioButton()
        Me.cmdComprobar = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdComprobarImpuestos = New System.Windows.Forms.Button()
        Me.lblComprobacion = New System.Windows.Forms.Label()
        Me.cmdAutonomo = New System.Windows.Forms.Button()
        Me.cmdEmpresa = New System.Windows.Forms.Button()
        Me.cmdAyudaConfigurar = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.lblFechaAceptacion = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.rbMelilla = New System.Windows.Forms.RadioButton()
        Me.cmdDatosCertificado = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Panel4.Name = "Panel4"
        Me.Panel4.SetBounds(0, 0, 900, 50)
        Me.Controls.Add(Me.Panel4)
        Me.Label1.Name = "Label1"
        Me.Label1.SetBounds(10, 5, 400, 22)
        Me.Label1.Text = "Datos del emisor VeriFactu"
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Label2.Name = "Label2"
        Me.Label2.SetBounds(10, 27, 400, 18)
        Me.Label2.Text = "Sistema de facturación verificable"
        Me.Label2.AutoSize = False
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Label6.Name = "Label6"
        Me.Label6.SetBounds(500, 15, 380, 20)
        Me.Label6.AutoSize = False
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Label14.Name = "Label14"
        Me.Label14.SetBounds(20, 68, 180, 20)
        Me.Label14.Text = "Nombre o razón social"
        Me.Label14.AutoSize = False
        Me.Controls.Add(Me.Label14)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.SetBounds(200, 65, 300, 24)
        Me.Controls.Add(Me.txtNombre)
        Me.cmdNombre.Name = "cmdNombre"
        Me.cmdNombre.SetBounds(505, 65, 28, 24)
        Me.cmdNombre.Text = "?"
        Me.Controls.Add(Me.cmdNombre)
        Me.Label12.Name = "Label12"
        Me.Label12.SetBounds(20, 100, 180, 20)
        Me.Label12.Text = "NIF"
        Me.Label12.AutoSize = False
        Me.Controls.Add(Me.Label12)
        Me.txtNumeroId.Name = "txtNumeroId"
        Me.txtNumeroId.SetBounds(200, 97, 300, 24)
        Me.Controls.Add(Me.txtNumeroId)
        Me.cmdDni.Name = "cmdDni"
        Me.cmdDni.SetBounds(505, 97, 28, 24)
        Me.cmdDni.Text = "?"
        Me.Controls.Add(Me.cmdDni)
        Me.Label3.Name = "Label3"
        Me.Label3.SetBounds(20, 132, 180, 20)
        Me.Label3.Text = "Serie"
        Me.Label3.AutoSize = False
        Me.Controls.Add(Me.Label3)
        Me.cmbSerie.Name = "cmbSerie"
        Me.cmbSerie.SetBounds(200, 129, 300, 24)
        Me.Controls.Add(Me.cmbSerie)
        Me.cmdLocal.Name = "cmdLocal"
        Me.cmdLocal.SetBounds(505, 129, 28, 24)
        Me.cmdLocal.Text = "?"
        Me.Controls.Add(Me.cmdLocal)
        Me.Label22.Name = "Label22"
        Me.Label22.SetBounds(20, 164, 180, 20)
        Me.Label22.Text = "Usuario de Hacienda"
        Me.Label22.AutoSize = False
        Me.Controls.Add(Me.Label22)
        Me.txtUsuarioHacienda.Name = "txtUsuarioHacienda"
        Me.txtUsuarioHacienda.SetBounds(200, 161, 300, 24)
        Me.Controls.Add(Me.txtUsuarioHacienda)
        Me.Label16.Name = "Label16"
        Me.Label16.SetBounds(20, 196, 180, 20)
        Me.Label16.Text = "Certificado"
        Me.Label16.AutoSize = False
        Me.Controls.Add(Me.Label16)
        Me.txtNomCertificado.Name = "txtNomCertificado"
        Me.txtNomCertificado.SetBounds(200, 193, 300, 24)
        Me.Controls.Add(Me.txtNomCertificado)
        Me.cmdNomCert.Name = "cmdNomCert"
        Me.cmdNomCert.SetBounds(505, 193, 28, 24)
        Me.cmdNomCert.Text = "?"
        Me.Controls.Add(Me.cmdNomCert)
        Me.Label15.Name = "Label15"
        Me.Label15.SetBounds(20, 228, 180, 20)
        Me.Label15.Text = "Clave del certificado"
        Me.Label15.AutoSize = False
        Me.Controls.Add(Me.Label15)
        Me.txtClaveCert.Name = "txtClaveCert"
        Me.txtClaveCert.SetBounds(200, 225, 300, 24)
        Me.Controls.Add(Me.txtClaveCert)
        Me.cmdClaveCert.Name = "cmdClaveCert"
        Me.cmdClaveCert.SetBounds(505, 225, 28, 24)
        Me.cmdClaveCert.Text = "?"
        Me.Controls.Add(Me.cmdClaveCert)
        Me.btnSelCertificado.Name = "btnSelCertificado"
        Me.btnSelCertificado.SetBounds(540, 193, 110, 24)
        Me.btnSelCertificado.Text = "Buscar..."
        Me.Controls.Add(Me.btnSelCertificado)
        Me.cmdDatosCertificado.Name = "cmdDatosCertificado"
        Me.cmdDatosCertificado.SetBounds(655, 193, 110, 24)
        Me.cmdDatosCertificado.Text = "Datos"
        Me.Controls.Add(Me.cmdDatosCertificado)
        Me.Button5.Name = "Button5"
        Me.Button5.SetBounds(540, 225, 110, 24)
        Me.Button5.Text = "Ver clave"
        Me.Controls.Add(Me.Button5)
        Me.frEmpresa.Name = "frEmpresa"
        Me.frEmpresa.SetBounds(20, 262, 420, 60)
        Me.frEmpresa.Text = "Tipo de emisor"
        Me.Controls.Add(Me.frEmpresa)
        Me.rbAutonomo.Name = "rbAutonomo"
        Me.rbAutonomo.SetBounds(10, 25, 110, 24)
        Me.rbAutonomo.Text = "Autónomo"
        Me.frEmpresa.Controls.Add(Me.rbAutonomo)
        Me.cmdAutonomo.Name = "cmdAutonomo"
        Me.cmdAutonomo.SetBounds(125, 25, 28, 24)
        Me.cmdAutonomo.Text = "?"
        Me.frEmpresa.Controls.Add(Me.cmdAutonomo)
        Me.rbEmpresa.Name = "rbEmpresa"
        Me.rbEmpresa.SetBounds(200, 25, 110, 24)
        Me.rbEmpresa.Text = "Empresa"
        Me.frEmpresa.Controls.Add(Me.rbEmpresa)
        Me.cmdEmpresa.Name = "cmdEmpresa"
        Me.cmdEmpresa.SetBounds(315, 25, 28, 24)
        Me.cmdEmpresa.Text = "?"
        Me.frEmpresa.Controls.Add(Me.cmdEmpresa)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.SetBounds(450, 262, 420, 60)
        Me.GroupBox8.Text = "Ubicación"
        Me.Controls.Add(Me.GroupBox8)
        Me.rbPeninsula.Name = "rbPeninsula"
        Me.rbPeninsula.SetBounds(10, 25, 120, 24)
        Me.rbPeninsula.Text = "Península"
        Me.GroupBox8.Controls.Add(Me.rbPeninsula)
        Me.rbCanarias.Name = "rbCanarias"
        Me.rbCanarias.SetBounds(140, 25, 110, 24)
        Me.rbCanarias.Text = "Canarias"
        Me.GroupBox8.Controls.Add(Me.rbCanarias)
        Me.rbMelilla.Name = "rbMelilla"
        Me.rbMelilla.SetBounds(260, 25, 100, 24)
        Me.rbMelilla.Text = "Melilla"
        Me.GroupBox8.Controls.Add(Me.rbMelilla)
        Me.cmdUbicacion.Name = "cmdUbicacion"
        Me.cmdUbicacion.SetBounds(380, 25, 28, 24)
        Me.cmdUbicacion.Text = "?"
        Me.GroupBox8.Controls.Add(Me.cmdUbicacion)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.SetBounds(20, 332, 420, 60)
        Me.GroupBox7.Text = "Modo de envío"
        Me.Controls.Add(Me.GroupBox7)
        Me.rbOnline.Name = "rbOnline"
        Me.rbOnline.SetBounds(10, 25, 110, 24)
        Me.rbOnline.Text = "En línea"
        Me.GroupBox7.Controls.Add(Me.rbOnline)
        Me.cmdOnline.Name = "cmdOnline"
        Me.cmdOnline.SetBounds(125, 25, 28, 24)
        Me.cmdOnline.Text = "?"
        Me.GroupBox7.Controls.Add(Me.cmdOnline)
        Me.rbOffLine.Name = "rbOffLine"
        Me.rbOffLine.SetBounds(200, 25, 110, 24)
        Me.rbOffLine.Text = "Sin conexión"
        Me.GroupBox7.Controls.Add(Me.rbOffLine)
        Me.cmdOffline.Name = "cmdOffline"
        Me.cmdOffline.SetBounds(315, 25, 28, 24)
        Me.cmdOffline.Text = "?"
        Me.GroupBox7.Controls.Add(Me.cmdOffline)
        Me.cmdModoUso.Name = "cmdModoUso"
        Me.cmdModoUso.SetBounds(380, 25, 28, 24)
        Me.cmdModoUso.Text = "?"
        Me.GroupBox7.Controls.Add(Me.cmdModoUso)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.SetBounds(450, 332, 420, 60)
        Me.GroupBox2.Text = "Impuestos"
        Me.Controls.Add(Me.GroupBox2)
        Me.cmdComprobar.Name = "cmdComprobar"
        Me.cmdComprobar.SetBounds(10, 22, 120, 28)
        Me.cmdComprobar.Text = "Comprobar"
        Me.GroupBox2.Controls.Add(Me.cmdComprobar)
        Me.lblComprobacion.Name = "lblComprobacion"
        Me.lblComprobacion.SetBounds(135, 27, 220, 20)
        Me.lblComprobacion.AutoSize = False
        Me.GroupBox2.Controls.Add(Me.lblComprobacion)
        Me.cmdComprobarImpuestos.Name = "cmdComprobarImpuestos"
        Me.cmdComprobarImpuestos.SetBounds(360, 22, 28, 28)
        Me.cmdComprobarImpuestos.Text = "?"
        Me.GroupBox2.Controls.Add(Me.cmdComprobarImpuestos)
        Me.cmdIva.Name = "cmdIva"
        Me.cmdIva.SetBounds(390, 22, 28, 28)
        Me.cmdIva.Text = "i"
        Me.GroupBox2.Controls.Add(Me.cmdIva)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.SetBounds(20, 402, 420, 24)
        Me.CheckBox1.Text = "Doy mi consentimiento para firmar digitalmente las facturas"
        Me.Controls.Add(Me.CheckBox1)
        Me.lblFechaAceptacion.Name = "lblFechaAceptacion"
        Me.lblFechaAceptacion.SetBounds(450, 405, 300, 20)
        Me.lblFechaAceptacion.Visible = False
        Me.lblFechaAceptacion.AutoSize = False
        Me.Controls.Add(Me.lblFechaAceptacion)
        Me.cmdComprobarDatos.Name = "cmdComprobarDatos"
        Me.cmdComprobarDatos.SetBounds(20, 432, 200, 30)
        Me.cmdComprobarDatos.Text = "Comprobar datos"
        Me.cmdComprobarDatos.Visible = False
        Me.Controls.Add(Me.cmdComprobarDatos)
        Me.cmdAyudaConfigurar.Name = "cmdAyudaConfigurar"
        Me.cmdAyudaConfigurar.SetBounds(230, 432, 200, 30)
        Me.cmdAyudaConfigurar.Text = "Ayuda para configurar"
        Me.Controls.Add(Me.cmdAyudaConfigurar)
        Me.Button4.Name = "Button4"
        Me.Button4.SetBounds(440, 432, 120, 30)
        Me.Button4.Text = "Ayuda"
        Me.Controls.Add(Me.Button4)
        Me.Label5.Name = "Label5"
        Me.Label5.SetBounds(570, 432, 140, 30)
        Me.Label5.AutoSize = False
        Me.Controls.Add(Me.Label5)
        Me.Label8.Name = "Label8"
        Me.Label8.SetBounds(715, 432, 140, 30)
        Me.Label8.AutoSize = False
        Me.Controls.Add(Me.Label8)
        Me.Label4.Name = "Label4"
        Me.Label4.SetBounds(20, 472, 400, 20)
        Me.Label4.AutoSize = False
        Me.Controls.Add(Me.Label4)
        Me.Label7.Name = "Label7"
        Me.Label7.SetBounds(430, 472, 400, 20)
        Me.Label7.AutoSize = False
        Me.Controls.Add(Me.Label7)
        Me.frOkCancel.Name = "frOkCancel"
        Me.frOkCancel.SetBounds(560, 502, 310, 44)
        Me.frOkCancel.Visible = False
        Me.Controls.Add(Me.frOkCancel)
        Me.cmdGuardar.Name = "cmdGuardar"
        Me.cmdGuardar.SetBounds(5, 5, 145, 34)
        Me.cmdGuardar.Text = "Guardar"
        Me.frOkCancel.Controls.Add(Me.cmdGuardar)
        Me.cmdCancelar.Name = "cmdCancelar"
        Me.cmdCancelar.SetBounds(160, 5, 145, 34)
        Me.cmdCancelar.Text = "Cancelar"
        Me.frOkCancel.Controls.Add(Me.cmdCancelar)
        Me.cmd_Salir.Name = "cmd_Salir"
        Me.cmd_Salir.SetBounds(720, 502, 150, 40)
        Me.cmd_Salir.Text = "Salir"
        Me.Controls.Add(Me.cmd_Salir)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.SetBounds(0, 0, 10, 10)
        Me.Panel1.Visible = False
        Me.Controls.Add(Me.Panel1)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.SetBounds(0, 0, 10, 10)
        Me.ImagenTitulo.Visible = False
        Me.Controls.Add(Me.ImagenTitulo)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.SetBounds(0, 0, 10, 10)
        Me.lblTitulo.Visible = False
        Me.lblTitulo.AutoSize = False
        Me.Controls.Add(Me.lblTitulo)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.SetBounds(0, 0, 10, 10)
        Me.Panel2.Visible = False
        Me.Controls.Add(Me.Panel2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.SetBounds(0, 0, 10, 10)
        Me.Panel3.Visible = False
        Me.Controls.Add(Me.Panel3)
        Me.Button2.Name = "Button2"
        Me.Button2.SetBounds(0, 0, 10, 10)
        Me.Button2.Visible = False
        Me.Controls.Add(Me.Button2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.SetBounds(0, 0, 10, 10)
        Me.PictureBox1.Visible = False
        Me.Controls.Add(Me.PictureBox1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.SetBounds(0, 0, 10, 10)
        Me.PictureBox2.Visible = False
        Me.Controls.Add(Me.PictureBox2)
        Me.Button1.Name = "Button1"
        Me.Button1.SetBounds(0, 0, 10, 10)
        Me.Button1.Visible = False
        Me.Controls.Add(Me.Button1)
        Me.Button3.Name = "Button3"
        Me.Button3.SetBounds(0, 0, 10, 10)
        Me.Button3.Visible = False
        Me.Controls.Add(Me.Button3)
        Me.Button14.Name = "Button14"
        Me.Button14.SetBounds(0, 0, 10, 10)
        Me.Button14.Visible = False
        Me.Controls.Add(Me.Button14)
        Me.Button15.Name = "Button15"
        Me.Button15.SetBounds(0, 0, 10, 10)
        Me.Button15.Visible = False
        Me.Controls.Add(Me.Button15)
        Me.Button16.Name = "Button16"
        Me.Button16.SetBounds(0, 0, 10, 10)
        Me.Button16.Visible = False
        Me.Controls.Add(Me.Button16)
        Me.Button17.Name = "Button17"
        Me.Button17.SetBounds(0, 0, 10, 10)
        Me.Button17.Visible = False
        Me.Controls.Add(Me.Button17)
        Me.Button18.Name = "Button18"
        Me.Button18.SetBounds(0, 0, 10, 10)
        Me.Button18.Visible = False
        Me.Controls.Add(Me.Button18)
        Me.Button19.Name = "Button19"
        Me.Button19.SetBounds(0, 0, 10, 10)
        Me.Button19.Visible = False
        Me.Controls.Add(Me.Button19)
        Me.Button20.Name = "Button20"
        Me.Button20.SetBounds(0, 0, 10, 10)
        Me.Button20.Visible = False
        Me.Controls.Add(Me.Button20)
        Me.Button21.Name = "Button21"
        Me.Button21.SetBounds(0, 0, 10, 10)
        Me.Button21.Visible = False
        Me.Controls.Add(Me.Button21)
        Me.cmbSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.txtClaveCert.UseSystemPasswordChar = True
        Me.Label1.Font = New System.Drawing.Font(Me.Font.FontFamily, 12, System.Drawing.FontStyle.Bold)
        Me.rbPeninsula.Checked = True
        Me.rbOnline.Checked = True
        Me.rbAutonomo.Checked = True
        Me.ClientSize = New System.Drawing.Size(900, 582)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmDatosVF"
        Me.Text = "Datos VeriFactu"
        Me.ResumeLayout(False)
        AddHandler Me.cmdGuardar.Click, AddressOf cmd_Aceptar_Click
        AddHandler Me.cmdCancelar.Click, AddressOf cmd_Cancelar_Click
        AddHandler Me.cmd_Salir.Click, AddressOf cmd_Salir_Click
        AddHandler Me.btnSelCertificado.Click, AddressOf cmdBuscarCertificado_Click
        AddHandler Me.rbOnline.CheckedChanged, AddressOf rbOnline_CheckedChanged
        AddHandler Me.cmdComprobarDatos.Click, AddressOf cmdComprobarDatos_Click_1
        AddHandler Me.cmdIva.Click, AddressOf cmdInfoIva_Click
        AddHandler Me.lblComprobacion.Click, AddressOf lblComprobacion_Click_1
        AddHandler Me.txtNombre.TextChanged, AddressOf Cambio_Datos1
        AddHandler Me.txtNumeroId.TextChanged, AddressOf Cambio_Datos2
        AddHandler Me.cmbSerie.TextChanged, AddressOf Cambio_Datos3
        AddHandler Me.txtUsuarioHacienda.TextChanged, AddressOf Cambio_Datos4
        AddHandler Me.txtNomCertificado.TextChanged, AddressOf Cambio_Datos1
        AddHandler Me.txtClaveCert.TextChanged, AddressOf Cambio_Datos1
        AddHandler Me.rbCanarias.CheckedChanged, AddressOf Cambio_Datos1
        AddHandler Me.rbPeninsula.CheckedChanged, AddressOf Cambio_Datos1
        AddHandler Me.rbOffLine.CheckedChanged, AddressOf Cambio_Datos1
        AddHandler Me.cmdNombre.Click, AddressOf Button4_Click
        AddHandler Me.cmdDni.Click, AddressOf Button4_Click
        AddHandler Me.cmdLocal.Click, AddressOf Button4_Click
        AddHandler Me.cmdNomCert.Click, AddressOf Button4_Click
        AddHandler Me.cmdClaveCert.Click, AddressOf Button4_Click
        AddHandler Me.cmdOnline.Click, AddressOf cmdInformacion_Click
        AddHandler Me.cmdOffline.Click, AddressOf cmdInformacion_Click
        AddHandler Me.txtNombre.Enter, AddressOf Me_Enter
        AddHandler Me.txtNombre.Leave, AddressOf Me_Leave
        AddHandler Me.txtNumeroId.Enter, AddressOf Me_Enter
        AddHandler Me.txtNumeroId.Leave, AddressOf Me_Leave
        AddHandler Me.txtUsuarioHacienda.Enter, AddressOf Me_Enter
        AddHandler Me.txtUsuarioHacienda.Leave, AddressOf Me_Leave
        AddHandler Me.txtNomCertificado.Enter, AddressOf Me_Enter
        AddHandler Me.txtNomCertificado.Leave, AddressOf Me_Leave
        AddHandler Me.txtClaveCert.Enter, AddressOf Me_Enter
        AddHandler Me.txtClaveCert.Leave, AddressOf Me_Leave
    End Sub

    ''' <summary>El tamaño de la ventana se ajusta con el Redimensionar del programa (Principal.tam).</summary>
    Private Sub cargarTamañosMaximizados()
        ' The resizer is created only on the first call. Later calls reuse the instance already
        ' stored in Principal.tam.
        If Principal.tam Is Nothing Then Principal.tam = New RedimensionarNet(Principal.con, Principal.disco_num, Principal.procesador)
    End Sub

    ''' <summary>Carga los datos del emisor (Cargar_Datos) y deja la ventana sin cambios pendientes.</summary>
    Private Sub ObtenerDatos()
        ' _permitircambio stays False while Cargar_Datos fills the controls. LimpiarEstado sets it
        ' back to True only after the load and DesactivarControles have run.
        _permitircambio = False
        Cargar_Datos()
        DesactivarControles()
        LimpiarEstado()
    End Sub

    ''' <summary>
    ''' Thin wrapper, so saving goes through Guardar_Datos and nothing else.
    ''' </summary>
    Private Sub GuardarCambiosEnBBDD()
        Guardar_Datos()
    End Sub

    ''' <summary>Un cambio en los datos muestra Guardar y Cancelar.</summary>
    Private Sub Habilitado(ByVal hab As Boolean)
        HabilitarBotonGrabar(hab)
    End Sub

    Private Sub DesactivarControles()
        ' Passes False to HabilitarBotonGrabar through Habilitado.
        Habilitado(False)
    End Sub

    ''' <summary>Tras cargar, grabar o cancelar: los cambios siguientes vuelven a mostrar Guardar.</summary>
    Private Sub LimpiarEstado()
        _permitircambio = True
        ' PrimerVez is reset together with _permitircambio after every load.
        PrimerVez = True
    End Sub
End Class
