' Diseño de frmGenerica, sin .resx; disposición sencilla.
Partial Public Class frmGenerica

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New Panel()
        Me.PanelTactil_familias = New PanelTactil2017.PanelTactil()
        Me.sto_alta = New Label()
        Me.Label2 = New Label()
        Me.Label3 = New Label()
        Me.Label14 = New Label()
        Me.Label13 = New Label()
        Me.Label10 = New Label()
        Me.lb_proveedores = New Label()
        Me.grid_productos = New DataGridView()
        Me.Panel_lista_producto = New Panel()
        Me.bt_salir1 = New Button()
        Me.PictureBox1 = New PictureBox()
        Me.Label4 = New Label()
        Me.lb_tipofamilia = New Label()
        Me.bt_colorfamiliagenerica = New Button()
        Me.Label11 = New Label()
        Me.SeparacionSuperior = New Panel()
        Me.pic_icono = New PictureBox()
        Me.btnAñadir = New Button()
        Me.picimagenfamiliagen = New PictureBox()
        Me.cmdnuevo = New Button()
        Me.cmdmodificar = New Button()
        Me.cmdeliminar = New Button()
        Me.bt_cancelar = New Button()
        Me.bt_aceptar = New Button()
        Me.bt_salir = New Button()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.lb_sinproductos = New Label()
        Me.Label6 = New Label()
        Me.Panel_datos_generica = New Panel()
        Me.Check_mostrarcaja_si = New CheckBox()
        Me.txt_posicionpantalla = New TextBox()
        Me.Label9 = New Label()
        Me.Label8 = New Label()
        Me.txt_descripcionnumerica = New TextBox()
        Me.Label7 = New Label()
        Me.txt_nombrefamilia = New TextBox()
        Me.lb_nif = New Label()
        Me.PanelTactil_productos_1 = New PanelTactil2017.PanelTactil()
        Me.Label33 = New Label()
        Me.Panel_productosincluidos = New Panel()
        Me.PanelFondo = New Panel()
        Me.SeparacionInferior = New Panel()
        Me.Panel_datosfamiliagenerica = New Panel()
        Me.btnNuevaFamilia = New Button()
        Me.frFamiliaNueva = New Panel()
        Me.lblNuevaFamilia = New Label()
        Me.lblCodFamilia = New Label()
        Me.Label1 = New Label()
        Me.Button1 = New Button()
        Me.ct_buscar_n = New TextBox()
        Me.Label5 = New Label()
        Me.PanelTeclado = New Panel()
        Me.bt_8 = New Button()
        Me.Button24 = New Button()
        Me.bt_9 = New Button()
        Me.Button25 = New Button()
        Me.bt_6 = New Button()
        Me.Button26 = New Button()
        Me.bt_5 = New Button()
        Me.Button27 = New Button()
        Me.bt_4 = New Button()
        Me.Button28 = New Button()
        Me.bt_1 = New Button()
        Me.bt_2 = New Button()
        Me.bt_3 = New Button()
        Me.bt_7 = New Button()
        Me.Button32 = New Button()
        Me.bt_0 = New Button()
        Me.Button33 = New Button()
        Me.bt_ce = New Button()
        Me.Button11 = New Button()
        Me.Button13 = New Button()
        Me.Button10 = New Button()
        Me.Button14 = New Button()
        Me.Button9 = New Button()
        Me.Button15 = New Button()
        Me.Button16 = New Button()
        Me.Button17 = New Button()
        Me.Button5 = New Button()
        Me.Button2 = New Button()
        Me.Button21 = New Button()
        Me.Button22 = New Button()
        Me.Button34 = New Button()
        Me.Button35 = New Button()
        Me.Button36 = New Button()
        Me.Button23 = New Button()
        Me.Button29 = New Button()
        Me.Button30 = New Button()
        Me.Button31 = New Button()
        Me.Button12 = New Button()
        Me.Button8 = New Button()
        Me.Button7 = New Button()
        Me.Button6 = New Button()
        Me.Button18 = New Button()
        Me.Button19 = New Button()
        Me.Button20 = New Button()
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.cmdQuitarImagen = New Button()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Visible = False
        Me.Controls.Add(Me.Panel1)
        Me.PanelTactil_familias.Name = "PanelTactil_familias"
        Me.PanelTactil_familias.SetBounds(0, 55, 1024, 200)
        Me.Controls.Add(Me.PanelTactil_familias)
        Me.sto_alta.Name = "sto_alta"
        Me.sto_alta.Visible = False
        Me.Controls.Add(Me.sto_alta)
        Me.Label2.Name = "Label2"
        Me.Label2.SetBounds(60, 5, 500, 40)
        Me.Label2.Text = "Familias"
        Me.Controls.Add(Me.Label2)
        Me.Label3.Name = "Label3"
        Me.Label3.Visible = False
        Me.Controls.Add(Me.Label3)
        Me.Label14.Name = "Label14"
        Me.Label14.Visible = False
        Me.Controls.Add(Me.Label14)
        Me.Label13.Name = "Label13"
        Me.Label13.Visible = False
        Me.Controls.Add(Me.Label13)
        Me.Label10.Name = "Label10"
        Me.Label10.Visible = False
        Me.Controls.Add(Me.Label10)
        Me.lb_proveedores.Name = "lb_proveedores"
        Me.lb_proveedores.Visible = False
        Me.Controls.Add(Me.lb_proveedores)
        Me.grid_productos.Name = "grid_productos"
        Me.grid_productos.SetBounds(10, 45, 480, 310)
        Me.Panel_lista_producto.Controls.Add(Me.grid_productos)
        Me.Panel_lista_producto.Name = "Panel_lista_producto"
        Me.Panel_lista_producto.SetBounds(1, 1, 500, 365)
        Me.Panel_lista_producto.Visible = False
        Me.PanelFondo.Controls.Add(Me.Panel_lista_producto)
        Me.bt_salir1.Name = "bt_salir1"
        Me.bt_salir1.SetBounds(380, 5, 110, 32)
        Me.bt_salir1.Text = "Cerrar lista"
        Me.Panel_lista_producto.Controls.Add(Me.bt_salir1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Visible = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Label4.Name = "Label4"
        Me.Label4.Visible = False
        Me.Controls.Add(Me.Label4)
        Me.lb_tipofamilia.Name = "lb_tipofamilia"
        Me.lb_tipofamilia.SetBounds(10, 8, 480, 22)
        Me.lb_tipofamilia.Text = ""
        Me.Panel_datos_generica.Controls.Add(Me.lb_tipofamilia)
        Me.bt_colorfamiliagenerica.Name = "bt_colorfamiliagenerica"
        Me.bt_colorfamiliagenerica.SetBounds(10, 165, 120, 40)
        Me.bt_colorfamiliagenerica.Text = "Color"
        Me.Panel_datos_generica.Controls.Add(Me.bt_colorfamiliagenerica)
        Me.Label11.Name = "Label11"
        Me.Label11.Visible = False
        Me.Controls.Add(Me.Label11)
        Me.SeparacionSuperior.Name = "SeparacionSuperior"
        Me.SeparacionSuperior.Visible = False
        Me.Controls.Add(Me.SeparacionSuperior)
        Me.pic_icono.Name = "pic_icono"
        Me.pic_icono.SetBounds(5, 5, 50, 40)
        Me.Controls.Add(Me.pic_icono)
        Me.btnAñadir.Name = "btnAñadir"
        Me.btnAñadir.SetBounds(10, 310, 200, 45)
        Me.btnAñadir.Text = "Añadir productos"
        Me.Panel_datos_generica.Controls.Add(Me.btnAñadir)
        Me.picimagenfamiliagen.Name = "picimagenfamiliagen"
        Me.picimagenfamiliagen.SetBounds(170, 160, 80, 80)
        Me.Panel_datos_generica.Controls.Add(Me.picimagenfamiliagen)
        Me.cmdnuevo.Name = "cmdnuevo"
        Me.cmdnuevo.SetBounds(10, 635, 120, 55)
        Me.cmdnuevo.Text = "Nuevo"
        Me.Controls.Add(Me.cmdnuevo)
        Me.cmdmodificar.Name = "cmdmodificar"
        Me.cmdmodificar.SetBounds(140, 635, 120, 55)
        Me.cmdmodificar.Text = "Modificar"
        Me.Controls.Add(Me.cmdmodificar)
        Me.cmdeliminar.Name = "cmdeliminar"
        Me.cmdeliminar.SetBounds(270, 635, 120, 55)
        Me.cmdeliminar.Text = "Archivar"
        Me.Controls.Add(Me.cmdeliminar)
        Me.bt_cancelar.Name = "bt_cancelar"
        Me.bt_cancelar.SetBounds(270, 635, 120, 55)
        Me.bt_cancelar.Text = "Cancelar"
        Me.bt_cancelar.Visible = False
        Me.Controls.Add(Me.bt_cancelar)
        Me.bt_aceptar.Name = "bt_aceptar"
        Me.bt_aceptar.SetBounds(890, 635, 120, 55)
        Me.bt_aceptar.Text = "Aceptar"
        Me.bt_aceptar.Visible = False
        Me.Controls.Add(Me.bt_aceptar)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.SetBounds(890, 635, 120, 55)
        Me.bt_salir.Text = "Salir"
        Me.Controls.Add(Me.bt_salir)
        Me.lb_sinproductos.Name = "lb_sinproductos"
        Me.lb_sinproductos.SetBounds(5, 335, 400, 22)
        Me.lb_sinproductos.Text = ""
        Me.Panel_productosincluidos.Controls.Add(Me.lb_sinproductos)
        Me.Label6.Name = "Label6"
        Me.Label6.Visible = False
        Me.Controls.Add(Me.Label6)
        Me.Panel_datos_generica.Name = "Panel_datos_generica"
        Me.Panel_datos_generica.SetBounds(1, 1, 500, 365)
        Me.PanelFondo.Controls.Add(Me.Panel_datos_generica)
        Me.Check_mostrarcaja_si.Name = "Check_mostrarcaja_si"
        Me.Check_mostrarcaja_si.SetBounds(10, 128, 250, 22)
        Me.Check_mostrarcaja_si.Text = "Mostrar en caja"
        Me.Panel_datos_generica.Controls.Add(Me.Check_mostrarcaja_si)
        Me.txt_posicionpantalla.Name = "txt_posicionpantalla"
        Me.txt_posicionpantalla.SetBounds(170, 98, 100, 22)
        Me.Panel_datos_generica.Controls.Add(Me.txt_posicionpantalla)
        Me.Label9.Name = "Label9"
        Me.Label9.SetBounds(10, 98, 150, 22)
        Me.Label9.Text = "Posición en pantalla"
        Me.Panel_datos_generica.Controls.Add(Me.Label9)
        Me.Label8.Name = "Label8"
        Me.Label8.SetBounds(10, 68, 150, 22)
        Me.Label8.Text = "Descripción numérica"
        Me.Panel_datos_generica.Controls.Add(Me.Label8)
        Me.txt_descripcionnumerica.Name = "txt_descripcionnumerica"
        Me.txt_descripcionnumerica.SetBounds(170, 68, 100, 22)
        Me.Panel_datos_generica.Controls.Add(Me.txt_descripcionnumerica)
        Me.Label7.Name = "Label7"
        Me.Label7.SetBounds(10, 38, 150, 22)
        Me.Label7.Text = "Nombre"
        Me.Panel_datos_generica.Controls.Add(Me.Label7)
        Me.txt_nombrefamilia.Name = "txt_nombrefamilia"
        Me.txt_nombrefamilia.SetBounds(170, 38, 300, 22)
        Me.Panel_datos_generica.Controls.Add(Me.txt_nombrefamilia)
        Me.lb_nif.Name = "lb_nif"
        Me.lb_nif.Visible = False
        Me.Controls.Add(Me.lb_nif)
        Me.PanelTactil_productos_1.Name = "PanelTactil_productos_1"
        Me.PanelTactil_productos_1.SetBounds(5, 28, 510, 300)
        Me.Panel_productosincluidos.Controls.Add(Me.PanelTactil_productos_1)
        Me.Label33.Name = "Label33"
        Me.Label33.SetBounds(5, 2, 500, 22)
        Me.Label33.Text = ""
        Me.Panel_productosincluidos.Controls.Add(Me.Label33)
        Me.Panel_productosincluidos.Name = "Panel_productosincluidos"
        Me.Panel_productosincluidos.SetBounds(502, 1, 520, 365)
        Me.PanelFondo.Controls.Add(Me.Panel_productosincluidos)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.SetBounds(0, 258, 1024, 370)
        Me.Controls.Add(Me.PanelFondo)
        Me.SeparacionInferior.Name = "SeparacionInferior"
        Me.SeparacionInferior.Visible = False
        Me.Controls.Add(Me.SeparacionInferior)
        Me.Panel_datosfamiliagenerica.Name = "Panel_datosfamiliagenerica"
        Me.Panel_datosfamiliagenerica.Visible = False
        Me.Controls.Add(Me.Panel_datosfamiliagenerica)
        Me.btnNuevaFamilia.Name = "btnNuevaFamilia"
        Me.btnNuevaFamilia.SetBounds(20, 20, 160, 120)
        Me.frFamiliaNueva.Controls.Add(Me.btnNuevaFamilia)
        Me.frFamiliaNueva.Name = "frFamiliaNueva"
        Me.frFamiliaNueva.SetBounds(0, 55, 1024, 200)
        Me.frFamiliaNueva.Visible = False
        Me.Controls.Add(Me.frFamiliaNueva)
        Me.lblNuevaFamilia.Name = "lblNuevaFamilia"
        Me.lblNuevaFamilia.SetBounds(20, 145, 160, 25)
        Me.lblNuevaFamilia.Text = ""
        Me.frFamiliaNueva.Controls.Add(Me.lblNuevaFamilia)
        Me.lblCodFamilia.Name = "lblCodFamilia"
        Me.lblCodFamilia.Visible = False
        Me.Controls.Add(Me.lblCodFamilia)
        Me.Label1.Name = "Label1"
        Me.Label1.Visible = False
        Me.Controls.Add(Me.Label1)
        Me.Button1.Name = "Button1"
        Me.Button1.SetBounds(220, 310, 200, 45)
        Me.Button1.Text = "Buscar producto"
        Me.Panel_datos_generica.Controls.Add(Me.Button1)
        Me.ct_buscar_n.Name = "ct_buscar_n"
        Me.ct_buscar_n.SetBounds(10, 10, 300, 22)
        Me.Panel_lista_producto.Controls.Add(Me.ct_buscar_n)
        Me.Label5.Name = "Label5"
        Me.Label5.Visible = False
        Me.Controls.Add(Me.Label5)
        Me.PanelTeclado.Name = "PanelTeclado"
        Me.PanelTeclado.SetBounds(0, 0, 460, 230)
        Me.PanelTeclado.Visible = False
        Me.Controls.Add(Me.PanelTeclado)
        Me.bt_8.Name = "bt_8"
        Me.bt_8.SetBounds(5, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_8)
        Me.Button24.Name = "Button24"
        Me.Button24.SetBounds(50, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button24)
        Me.bt_9.Name = "bt_9"
        Me.bt_9.SetBounds(95, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_9)
        Me.Button25.Name = "Button25"
        Me.Button25.SetBounds(140, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button25)
        Me.bt_6.Name = "bt_6"
        Me.bt_6.SetBounds(185, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_6)
        Me.Button26.Name = "Button26"
        Me.Button26.SetBounds(230, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button26)
        Me.bt_5.Name = "bt_5"
        Me.bt_5.SetBounds(275, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_5)
        Me.Button27.Name = "Button27"
        Me.Button27.SetBounds(320, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button27)
        Me.bt_4.Name = "bt_4"
        Me.bt_4.SetBounds(365, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_4)
        Me.Button28.Name = "Button28"
        Me.Button28.SetBounds(410, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button28)
        Me.bt_1.Name = "bt_1"
        Me.bt_1.SetBounds(5, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_1)
        Me.bt_2.Name = "bt_2"
        Me.bt_2.SetBounds(50, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_2)
        Me.bt_3.Name = "bt_3"
        Me.bt_3.SetBounds(95, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_3)
        Me.bt_7.Name = "bt_7"
        Me.bt_7.SetBounds(140, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_7)
        Me.Button32.Name = "Button32"
        Me.Button32.SetBounds(185, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button32)
        Me.bt_0.Name = "bt_0"
        Me.bt_0.SetBounds(230, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_0)
        Me.Button33.Name = "Button33"
        Me.Button33.SetBounds(275, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button33)
        Me.bt_ce.Name = "bt_ce"
        Me.bt_ce.SetBounds(320, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_ce)
        Me.Button11.Name = "Button11"
        Me.Button11.SetBounds(365, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button11)
        Me.Button13.Name = "Button13"
        Me.Button13.SetBounds(410, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button13)
        Me.Button10.Name = "Button10"
        Me.Button10.SetBounds(5, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button10)
        Me.Button14.Name = "Button14"
        Me.Button14.SetBounds(50, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button14)
        Me.Button9.Name = "Button9"
        Me.Button9.SetBounds(95, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button9)
        Me.Button15.Name = "Button15"
        Me.Button15.SetBounds(140, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button15)
        Me.Button16.Name = "Button16"
        Me.Button16.SetBounds(185, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button16)
        Me.Button17.Name = "Button17"
        Me.Button17.SetBounds(230, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button17)
        Me.Button5.Name = "Button5"
        Me.Button5.SetBounds(275, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button5)
        Me.Button2.Name = "Button2"
        Me.Button2.SetBounds(320, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button2)
        Me.Button21.Name = "Button21"
        Me.Button21.SetBounds(365, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button21)
        Me.Button22.Name = "Button22"
        Me.Button22.SetBounds(410, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button22)
        Me.Button34.Name = "Button34"
        Me.Button34.SetBounds(5, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button34)
        Me.Button35.Name = "Button35"
        Me.Button35.SetBounds(50, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button35)
        Me.Button36.Name = "Button36"
        Me.Button36.SetBounds(95, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button36)
        Me.Button23.Name = "Button23"
        Me.Button23.SetBounds(140, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button23)
        Me.Button29.Name = "Button29"
        Me.Button29.SetBounds(185, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button29)
        Me.Button30.Name = "Button30"
        Me.Button30.SetBounds(230, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button30)
        Me.Button31.Name = "Button31"
        Me.Button31.SetBounds(275, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button31)
        Me.Button12.Name = "Button12"
        Me.Button12.SetBounds(320, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button12)
        Me.Button8.Name = "Button8"
        Me.Button8.SetBounds(365, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button8)
        Me.Button7.Name = "Button7"
        Me.Button7.SetBounds(410, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button7)
        Me.Button6.Name = "Button6"
        Me.Button6.SetBounds(5, 185, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button6)
        Me.Button18.Name = "Button18"
        Me.Button18.SetBounds(50, 185, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button18)
        Me.Button19.Name = "Button19"
        Me.Button19.SetBounds(95, 185, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button19)
        Me.Button20.Name = "Button20"
        Me.Button20.SetBounds(140, 185, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button20)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.SetBounds(0, 50, 1024, 3)
        Me.Controls.Add(Me.LineaHorizontal1)
        Me.cmdQuitarImagen.Name = "cmdQuitarImagen"
        Me.cmdQuitarImagen.SetBounds(260, 165, 120, 40)
        Me.cmdQuitarImagen.Text = "Quitar imagen"
        Me.Panel_datos_generica.Controls.Add(Me.cmdQuitarImagen)
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.Visible = False
        Me.Controls.Add(Me.BotonAyuda1)
        AddHandler Me.cmdnuevo.Click, AddressOf Me.cmdnuevo_Click
        AddHandler Me.cmdmodificar.Click, AddressOf Me.cmdnuevo_Click_1
        AddHandler Me.cmdeliminar.Click, AddressOf Me.bt_aceptar_Click_2
        AddHandler Me.bt_aceptar.Click, AddressOf Me.cmdguardar_Click
        AddHandler Me.bt_cancelar.Click, AddressOf Me.bt_cancelar_Click
        AddHandler Me.bt_salir.Click, AddressOf Me.cmdsalir_Click
        AddHandler Me.btnAñadir.Click, AddressOf Me.bt_cancelar_Click_2
        AddHandler Me.Button1.Click, AddressOf Me.btnbuscarproducto_Click
        AddHandler Me.bt_salir1.Click, AddressOf Me.cmdmodificar_Click
        AddHandler Me.grid_productos.CellDoubleClick, AddressOf Me.grid_productos_CellDoubleClick
        AddHandler Me.bt_colorfamiliagenerica.Click, AddressOf Me.bt_colorfamiliagenerica_Click_1
        AddHandler Me.picimagenfamiliagen.Click, AddressOf Me.cmdselecimagen_Click
        AddHandler Me.txt_descripcionnumerica.KeyPress, AddressOf Me.txt_descripcionnumerica_KeyPress
        AddHandler Me.txt_descripcionnumerica.GotFocus, AddressOf Me.txt_descripcionnumerica_GotFocus
        AddHandler Me.txt_descripcionnumerica.TextChanged, AddressOf Me.txt_descripcionnumerica_TextChanged
        AddHandler Me.txt_nombrefamilia.GotFocus, AddressOf Me.txt_nombrefamilia_GotFocus
        AddHandler Me.txt_nombrefamilia.TextChanged, AddressOf Me.txt_nombrefamilia_TextChanged
        AddHandler Me.txt_posicionpantalla.KeyPress, AddressOf Me.txt_posicionpantalla_Keypress
        AddHandler Me.ct_buscar_n.TextChanged, AddressOf Me.ct_buscar_n_TextChanged
        AddHandler Me.ct_buscar_n.GotFocus, AddressOf Me.cajafoco
        AddHandler Me.ct_buscar_n.LostFocus, AddressOf Me.SalirCajaTexto
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.Name = "frmGenerica"
        Me.Text = "Familias"
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

End Class
