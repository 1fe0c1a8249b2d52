' Diseño de frmMenuFast, sin .resx; disposición sencilla.
Partial Public Class frmMenuFast

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panelproductosmenu = New Panel()
        Me.Paneles_menu = New Panel()
        Me.lblCoste1 = New Label()
        Me.PanelTactiltercerplato_1 = New PanelTactil2017.PanelTactil()
        Me.PanelTactilsegundoplato_1 = New PanelTactil2017.PanelTactil()
        Me.PanelTactilprimerplato_1 = New PanelTactil2017.PanelTactil()
        Me.bt_anadir_postre = New Button()
        Me.bt_anadir_segundo = New Button()
        Me.bt_anadir_primero = New Button()
        Me.lb_sinproductosmenu = New Label()
        Me.Lb_familiaseleccionada_menu = New Label()
        Me.Panel_datos_menu = New Panel()
        Me.btnAñadir = New Button()
        Me.txt_impuesto = New TextBox()
        Me.Label17 = New Label()
        Me.txt_pvp = New TextBox()
        Me.Label27 = New Label()
        Me.Label5 = New Label()
        Me.lb_tipofamilia_1 = New Label()
        Me.picimagenfamiliamenu = New PictureBox()
        Me.bt_colorfamilia_menu = New Button()
        Me.Label21 = New Label()
        Me.Label22 = New Label()
        Me.Check_mostrarencaja_si_menu = New CheckBox()
        Me.txt_posicionpantalla_menu = New TextBox()
        Me.Label23 = New Label()
        Me.Label24 = New Label()
        Me.txt_descripcionnumerica_menu = New TextBox()
        Me.Label25 = New Label()
        Me.txt_nombre_menu = New TextBox()
        Me.Label26 = New Label()
        Me.SeparacionInferior = New Panel()
        Me.cmdnuevo = New Button()
        Me.cmdmodificar = New Button()
        Me.bt_cancelar = New Button()
        Me.bt_aceptar = New Button()
        Me.bt_salir = New Button()
        Me.cmdeliminar = New Button()
        Me.lblCodFamilia = New Label()
        Me.pic_icono = New PictureBox()
        Me.SeparacionSuperior = New Panel()
        Me.Label10 = New Label()
        Me.lb_proveedores = New Label()
        Me.PictureBox1 = New PictureBox()
        Me.Label3 = New Label()
        Me.Label2 = New Label()
        Me.lblNuevaFamilia = New Label()
        Me.btnNuevaFamilia = New Button()
        Me.frFamiliaNueva = New Panel()
        Me.Panel1 = New Panel()
        Me.PanelTactil_familias = New PanelTactil2017.PanelTactil()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.PanelFondo = New Panel()
        Me.frDatos = New Panel()
        Me.Panel_lista_producto = New Panel()
        Me.Label1 = New Label()
        Me.Button1 = New Button()
        Me.bt_salir1 = New Button()
        Me.Label14 = New Label()
        Me.Label13 = New Label()
        Me.grid_productos = New DataGridView()
        Me.txtNivel1 = New TextBox()
        Me.txtNivel3 = New TextBox()
        Me.txtNivel2 = New TextBox()
        Me.txtNumProd1 = New TextBox()
        Me.txtNumProd3 = New TextBox()
        Me.txtNumProd2 = New TextBox()
        Me.lblCoste3 = New Label()
        Me.lblCoste2 = New Label()
        Me.frPrecio = New Panel()
        Me.chbasexmenu = New CheckBox()
        Me.txtCoste = New TextBox()
        Me.Label7 = New Label()
        Me.frInfo = New Panel()
        Me.Label32 = New Label()
        Me.Label31 = New Label()
        Me.Label30 = New Label()
        Me.Label29 = New Label()
        Me.Label28 = New Label()
        Me.Label20 = New Label()
        Me.Label19 = New Label()
        Me.Label18 = New Label()
        Me.Label15 = New Label()
        Me.Label12 = New Label()
        Me.Label11 = New Label()
        Me.Label9 = New Label()
        Me.Label8 = New Label()
        Me.Label33 = New Label()
        Me.Button2 = New Button()
        Me.Button3 = New Button()
        Me.ct_buscar_n = New TextBox()
        Me.Label4 = New Label()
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
        Me.Button4 = New Button()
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
        Me.Label6 = New Label()
        Me.cmdQuitarImagen = New Button()
        Me.Label16 = New Label()
        Me.List_zonas = New ComboBox()
        Me.Lbzona = New Label()
        Me.BotonAyuda2 = New BotonAyuda.BotonAyuda()
        Me.BotonAyuda1 = New BotonAyuda.BotonAyuda()
        Me.Panelproductosmenu.Name = "Panelproductosmenu"
        Me.Panelproductosmenu.SetBounds(502, 1, 520, 365)
        Me.frDatos.Controls.Add(Me.Panelproductosmenu)
        Me.Paneles_menu.Name = "Paneles_menu"
        Me.Paneles_menu.SetBounds(0, 0, 515, 26)
        Me.Paneles_menu.Visible = False
        Me.Panelproductosmenu.Controls.Add(Me.Paneles_menu)
        Me.lblCoste1.Name = "lblCoste1"
        Me.lblCoste1.Visible = False
        Me.Controls.Add(Me.lblCoste1)
        Me.PanelTactiltercerplato_1.Name = "PanelTactiltercerplato_1"
        Me.PanelTactiltercerplato_1.SetBounds(110, 248, 405, 105)
        Me.Panelproductosmenu.Controls.Add(Me.PanelTactiltercerplato_1)
        Me.PanelTactilsegundoplato_1.Name = "PanelTactilsegundoplato_1"
        Me.PanelTactilsegundoplato_1.SetBounds(110, 138, 405, 105)
        Me.Panelproductosmenu.Controls.Add(Me.PanelTactilsegundoplato_1)
        Me.PanelTactilprimerplato_1.Name = "PanelTactilprimerplato_1"
        Me.PanelTactilprimerplato_1.SetBounds(110, 28, 405, 105)
        Me.Panelproductosmenu.Controls.Add(Me.PanelTactilprimerplato_1)
        Me.bt_anadir_postre.Name = "bt_anadir_postre"
        Me.bt_anadir_postre.SetBounds(5, 248, 100, 105)
        Me.bt_anadir_postre.Text = "Postre"
        Me.Panelproductosmenu.Controls.Add(Me.bt_anadir_postre)
        Me.bt_anadir_segundo.Name = "bt_anadir_segundo"
        Me.bt_anadir_segundo.SetBounds(5, 138, 100, 105)
        Me.bt_anadir_segundo.Text = "Segundo"
        Me.Panelproductosmenu.Controls.Add(Me.bt_anadir_segundo)
        Me.bt_anadir_primero.Name = "bt_anadir_primero"
        Me.bt_anadir_primero.SetBounds(5, 28, 100, 105)
        Me.bt_anadir_primero.Text = "Primero"
        Me.Panelproductosmenu.Controls.Add(Me.bt_anadir_primero)
        Me.lb_sinproductosmenu.Name = "lb_sinproductosmenu"
        Me.lb_sinproductosmenu.SetBounds(5, 355, 300, 10)
        Me.lb_sinproductosmenu.Text = ""
        Me.Panelproductosmenu.Controls.Add(Me.lb_sinproductosmenu)
        Me.Lb_familiaseleccionada_menu.Name = "Lb_familiaseleccionada_menu"
        Me.Lb_familiaseleccionada_menu.SetBounds(5, 2, 500, 22)
        Me.Lb_familiaseleccionada_menu.Text = ""
        Me.Panelproductosmenu.Controls.Add(Me.Lb_familiaseleccionada_menu)
        Me.Panel_datos_menu.Name = "Panel_datos_menu"
        Me.Panel_datos_menu.SetBounds(1, 1, 500, 365)
        Me.frDatos.Controls.Add(Me.Panel_datos_menu)
        Me.btnAñadir.Name = "btnAñadir"
        Me.btnAñadir.SetBounds(10, 318, 180, 40)
        Me.btnAñadir.Text = "Guardar"
        Me.Panel_datos_menu.Controls.Add(Me.btnAñadir)
        Me.txt_impuesto.Name = "txt_impuesto"
        Me.txt_impuesto.SetBounds(170, 120, 100, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txt_impuesto)
        Me.Label17.Name = "Label17"
        Me.Label17.SetBounds(10, 120, 150, 22)
        Me.Label17.Text = "Impuesto %"
        Me.Panel_datos_menu.Controls.Add(Me.Label17)
        Me.txt_pvp.Name = "txt_pvp"
        Me.txt_pvp.SetBounds(170, 92, 100, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txt_pvp)
        Me.Label27.Name = "Label27"
        Me.Label27.SetBounds(10, 92, 150, 22)
        Me.Label27.Text = "PVP"
        Me.Panel_datos_menu.Controls.Add(Me.Label27)
        Me.Label5.Name = "Label5"
        Me.Label5.Visible = False
        Me.Controls.Add(Me.Label5)
        Me.lb_tipofamilia_1.Name = "lb_tipofamilia_1"
        Me.lb_tipofamilia_1.SetBounds(280, 36, 200, 22)
        Me.lb_tipofamilia_1.Text = ""
        Me.Panel_datos_menu.Controls.Add(Me.lb_tipofamilia_1)
        Me.picimagenfamiliamenu.Name = "picimagenfamiliamenu"
        Me.picimagenfamiliamenu.SetBounds(130, 240, 70, 70)
        Me.Panel_datos_menu.Controls.Add(Me.picimagenfamiliamenu)
        Me.bt_colorfamilia_menu.Name = "bt_colorfamilia_menu"
        Me.bt_colorfamilia_menu.SetBounds(10, 240, 110, 36)
        Me.bt_colorfamilia_menu.Text = "Color"
        Me.Panel_datos_menu.Controls.Add(Me.bt_colorfamilia_menu)
        Me.Label21.Name = "Label21"
        Me.Label21.Visible = False
        Me.Controls.Add(Me.Label21)
        Me.Label22.Name = "Label22"
        Me.Label22.Visible = False
        Me.Controls.Add(Me.Label22)
        Me.Check_mostrarencaja_si_menu.Name = "Check_mostrarencaja_si_menu"
        Me.Check_mostrarencaja_si_menu.SetBounds(10, 206, 200, 22)
        Me.Check_mostrarencaja_si_menu.Text = "Mostrar en caja"
        Me.Panel_datos_menu.Controls.Add(Me.Check_mostrarencaja_si_menu)
        Me.txt_posicionpantalla_menu.Name = "txt_posicionpantalla_menu"
        Me.txt_posicionpantalla_menu.SetBounds(170, 64, 100, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txt_posicionpantalla_menu)
        Me.Label23.Name = "Label23"
        Me.Label23.Visible = False
        Me.Controls.Add(Me.Label23)
        Me.Label24.Name = "Label24"
        Me.Label24.SetBounds(10, 64, 150, 22)
        Me.Label24.Text = "Posición en pantalla"
        Me.Panel_datos_menu.Controls.Add(Me.Label24)
        Me.txt_descripcionnumerica_menu.Name = "txt_descripcionnumerica_menu"
        Me.txt_descripcionnumerica_menu.SetBounds(170, 36, 100, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txt_descripcionnumerica_menu)
        Me.Label25.Name = "Label25"
        Me.Label25.SetBounds(10, 36, 150, 22)
        Me.Label25.Text = "Descripción numérica"
        Me.Panel_datos_menu.Controls.Add(Me.Label25)
        Me.txt_nombre_menu.Name = "txt_nombre_menu"
        Me.txt_nombre_menu.SetBounds(170, 8, 300, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txt_nombre_menu)
        Me.Label26.Name = "Label26"
        Me.Label26.SetBounds(10, 8, 150, 22)
        Me.Label26.Text = "Nombre"
        Me.Panel_datos_menu.Controls.Add(Me.Label26)
        Me.SeparacionInferior.Name = "SeparacionInferior"
        Me.SeparacionInferior.Visible = False
        Me.Controls.Add(Me.SeparacionInferior)
        Me.cmdnuevo.Name = "cmdnuevo"
        Me.cmdnuevo.SetBounds(10, 635, 120, 55)
        Me.cmdnuevo.Text = "Nuevo"
        Me.Controls.Add(Me.cmdnuevo)
        Me.cmdmodificar.Name = "cmdmodificar"
        Me.cmdmodificar.SetBounds(140, 635, 120, 55)
        Me.cmdmodificar.Text = "Modificar"
        Me.Controls.Add(Me.cmdmodificar)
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
        Me.cmdeliminar.Name = "cmdeliminar"
        Me.cmdeliminar.SetBounds(270, 635, 120, 55)
        Me.cmdeliminar.Text = "Eliminar"
        Me.Controls.Add(Me.cmdeliminar)
        Me.lblCodFamilia.Name = "lblCodFamilia"
        Me.lblCodFamilia.Visible = False
        Me.Controls.Add(Me.lblCodFamilia)
        Me.pic_icono.Name = "pic_icono"
        Me.pic_icono.SetBounds(5, 5, 50, 40)
        Me.Controls.Add(Me.pic_icono)
        Me.SeparacionSuperior.Name = "SeparacionSuperior"
        Me.SeparacionSuperior.Visible = False
        Me.Controls.Add(Me.SeparacionSuperior)
        Me.Label10.Name = "Label10"
        Me.Label10.Visible = False
        Me.Controls.Add(Me.Label10)
        Me.lb_proveedores.Name = "lb_proveedores"
        Me.lb_proveedores.Visible = False
        Me.Controls.Add(Me.lb_proveedores)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Visible = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Label3.Name = "Label3"
        Me.Label3.Visible = False
        Me.Controls.Add(Me.Label3)
        Me.Label2.Name = "Label2"
        Me.Label2.SetBounds(60, 5, 500, 40)
        Me.Label2.Text = "Menús fast"
        Me.Controls.Add(Me.Label2)
        Me.lblNuevaFamilia.Name = "lblNuevaFamilia"
        Me.lblNuevaFamilia.SetBounds(20, 145, 160, 25)
        Me.lblNuevaFamilia.Text = ""
        Me.frFamiliaNueva.Controls.Add(Me.lblNuevaFamilia)
        Me.btnNuevaFamilia.Name = "btnNuevaFamilia"
        Me.btnNuevaFamilia.SetBounds(20, 20, 160, 120)
        Me.frFamiliaNueva.Controls.Add(Me.btnNuevaFamilia)
        Me.frFamiliaNueva.Name = "frFamiliaNueva"
        Me.frFamiliaNueva.SetBounds(0, 55, 1024, 200)
        Me.frFamiliaNueva.Visible = False
        Me.Controls.Add(Me.frFamiliaNueva)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Visible = False
        Me.Controls.Add(Me.Panel1)
        Me.PanelTactil_familias.Name = "PanelTactil_familias"
        Me.PanelTactil_familias.SetBounds(0, 55, 1024, 200)
        Me.Controls.Add(Me.PanelTactil_familias)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Visible = False
        Me.Controls.Add(Me.PanelFondo)
        Me.frDatos.Name = "frDatos"
        Me.frDatos.SetBounds(0, 258, 1024, 370)
        Me.Controls.Add(Me.frDatos)
        Me.Panel_lista_producto.Name = "Panel_lista_producto"
        Me.Panel_lista_producto.SetBounds(1, 1, 500, 365)
        Me.Panel_lista_producto.Visible = False
        Me.frDatos.Controls.Add(Me.Panel_lista_producto)
        Me.Label1.Name = "Label1"
        Me.Label1.Visible = False
        Me.Controls.Add(Me.Label1)
        Me.Button1.Name = "Button1"
        Me.Button1.SetBounds(5, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button1)
        Me.bt_salir1.Name = "bt_salir1"
        Me.bt_salir1.SetBounds(350, 5, 140, 32)
        Me.bt_salir1.Text = "Guardar niveles"
        Me.Panel_lista_producto.Controls.Add(Me.bt_salir1)
        Me.Label14.Name = "Label14"
        Me.Label14.Visible = False
        Me.Controls.Add(Me.Label14)
        Me.Label13.Name = "Label13"
        Me.Label13.Visible = False
        Me.Controls.Add(Me.Label13)
        Me.grid_productos.Name = "grid_productos"
        Me.grid_productos.SetBounds(10, 45, 480, 310)
        Me.grid_productos.ReadOnly = True
        Me.grid_productos.AllowUserToAddRows = False
        Me.Panel_lista_producto.Controls.Add(Me.grid_productos)
        Me.txtNivel1.Name = "txtNivel1"
        Me.txtNivel1.SetBounds(170, 178, 40, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txtNivel1)
        Me.txtNivel3.Name = "txtNivel3"
        Me.txtNivel3.SetBounds(360, 178, 40, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txtNivel3)
        Me.txtNivel2.Name = "txtNivel2"
        Me.txtNivel2.SetBounds(265, 178, 40, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txtNivel2)
        Me.txtNumProd1.Name = "txtNumProd1"
        Me.txtNumProd1.SetBounds(215, 178, 40, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txtNumProd1)
        Me.txtNumProd3.Name = "txtNumProd3"
        Me.txtNumProd3.SetBounds(405, 178, 40, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txtNumProd3)
        Me.txtNumProd2.Name = "txtNumProd2"
        Me.txtNumProd2.SetBounds(310, 178, 40, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txtNumProd2)
        Me.lblCoste3.Name = "lblCoste3"
        Me.lblCoste3.Visible = False
        Me.Controls.Add(Me.lblCoste3)
        Me.lblCoste2.Name = "lblCoste2"
        Me.lblCoste2.Visible = False
        Me.Controls.Add(Me.lblCoste2)
        Me.frPrecio.Name = "frPrecio"
        Me.frPrecio.SetBounds(365, 204, 130, 30)
        Me.frPrecio.Visible = False
        Me.Panel_datos_menu.Controls.Add(Me.frPrecio)
        Me.chbasexmenu.Name = "chbasexmenu"
        Me.chbasexmenu.SetBounds(210, 206, 150, 22)
        Me.chbasexmenu.Text = "Precio por menú"
        Me.Panel_datos_menu.Controls.Add(Me.chbasexmenu)
        Me.txtCoste.Name = "txtCoste"
        Me.txtCoste.SetBounds(0, 4, 80, 22)
        Me.frPrecio.Controls.Add(Me.txtCoste)
        Me.Label7.Name = "Label7"
        Me.Label7.SetBounds(10, 178, 150, 22)
        Me.Label7.Text = "Niveles / productos"
        Me.Panel_datos_menu.Controls.Add(Me.Label7)
        Me.frInfo.Name = "frInfo"
        Me.frInfo.SetBounds(1, 1, 500, 365)
        Me.frInfo.Visible = False
        Me.frDatos.Controls.Add(Me.frInfo)
        Me.Label32.Name = "Label32"
        Me.Label32.SetBounds(10, 10, 480, 300)
        Me.Label32.Text = ""
        Me.frInfo.Controls.Add(Me.Label32)
        Me.Label31.Name = "Label31"
        Me.Label31.Visible = False
        Me.Controls.Add(Me.Label31)
        Me.Label30.Name = "Label30"
        Me.Label30.Visible = False
        Me.Controls.Add(Me.Label30)
        Me.Label29.Name = "Label29"
        Me.Label29.Visible = False
        Me.Controls.Add(Me.Label29)
        Me.Label28.Name = "Label28"
        Me.Label28.Visible = False
        Me.Controls.Add(Me.Label28)
        Me.Label20.Name = "Label20"
        Me.Label20.Visible = False
        Me.Controls.Add(Me.Label20)
        Me.Label19.Name = "Label19"
        Me.Label19.Visible = False
        Me.Controls.Add(Me.Label19)
        Me.Label18.Name = "Label18"
        Me.Label18.Visible = False
        Me.Controls.Add(Me.Label18)
        Me.Label15.Name = "Label15"
        Me.Label15.Visible = False
        Me.Controls.Add(Me.Label15)
        Me.Label12.Name = "Label12"
        Me.Label12.Visible = False
        Me.Controls.Add(Me.Label12)
        Me.Label11.Name = "Label11"
        Me.Label11.Visible = False
        Me.Controls.Add(Me.Label11)
        Me.Label9.Name = "Label9"
        Me.Label9.Visible = False
        Me.Controls.Add(Me.Label9)
        Me.Label8.Name = "Label8"
        Me.Label8.Visible = False
        Me.Controls.Add(Me.Label8)
        Me.Label33.Name = "Label33"
        Me.Label33.Visible = False
        Me.Controls.Add(Me.Label33)
        Me.Button2.Name = "Button2"
        Me.Button2.SetBounds(400, 324, 100, 34)
        Me.Button2.Text = "Información"
        Me.Panel_datos_menu.Controls.Add(Me.Button2)
        Me.Button3.Name = "Button3"
        Me.Button3.SetBounds(10, 320, 100, 36)
        Me.Button3.Text = "Atrás"
        Me.frInfo.Controls.Add(Me.Button3)
        Me.ct_buscar_n.Name = "ct_buscar_n"
        Me.ct_buscar_n.SetBounds(10, 10, 300, 22)
        Me.Panel_lista_producto.Controls.Add(Me.ct_buscar_n)
        Me.Label4.Name = "Label4"
        Me.Label4.Visible = False
        Me.Controls.Add(Me.Label4)
        Me.PanelTeclado.Name = "PanelTeclado"
        Me.PanelTeclado.SetBounds(0, 0, 460, 230)
        Me.PanelTeclado.Visible = False
        Me.Controls.Add(Me.PanelTeclado)
        Me.bt_8.Name = "bt_8"
        Me.bt_8.SetBounds(50, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_8)
        Me.Button24.Name = "Button24"
        Me.Button24.SetBounds(95, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button24)
        Me.bt_9.Name = "bt_9"
        Me.bt_9.SetBounds(140, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_9)
        Me.Button25.Name = "Button25"
        Me.Button25.SetBounds(185, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button25)
        Me.bt_6.Name = "bt_6"
        Me.bt_6.SetBounds(230, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_6)
        Me.Button26.Name = "Button26"
        Me.Button26.SetBounds(275, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button26)
        Me.bt_5.Name = "bt_5"
        Me.bt_5.SetBounds(320, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_5)
        Me.Button27.Name = "Button27"
        Me.Button27.SetBounds(365, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button27)
        Me.bt_4.Name = "bt_4"
        Me.bt_4.SetBounds(410, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_4)
        Me.Button28.Name = "Button28"
        Me.Button28.SetBounds(5, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button28)
        Me.bt_1.Name = "bt_1"
        Me.bt_1.SetBounds(50, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_1)
        Me.bt_2.Name = "bt_2"
        Me.bt_2.SetBounds(95, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_2)
        Me.bt_3.Name = "bt_3"
        Me.bt_3.SetBounds(140, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_3)
        Me.bt_7.Name = "bt_7"
        Me.bt_7.SetBounds(185, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_7)
        Me.Button32.Name = "Button32"
        Me.Button32.SetBounds(230, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button32)
        Me.bt_0.Name = "bt_0"
        Me.bt_0.SetBounds(275, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_0)
        Me.Button33.Name = "Button33"
        Me.Button33.SetBounds(320, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button33)
        Me.bt_ce.Name = "bt_ce"
        Me.bt_ce.SetBounds(365, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.bt_ce)
        Me.Button11.Name = "Button11"
        Me.Button11.SetBounds(410, 50, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button11)
        Me.Button13.Name = "Button13"
        Me.Button13.SetBounds(5, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button13)
        Me.Button10.Name = "Button10"
        Me.Button10.SetBounds(50, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button10)
        Me.Button14.Name = "Button14"
        Me.Button14.SetBounds(95, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button14)
        Me.Button9.Name = "Button9"
        Me.Button9.SetBounds(140, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button9)
        Me.Button15.Name = "Button15"
        Me.Button15.SetBounds(185, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button15)
        Me.Button16.Name = "Button16"
        Me.Button16.SetBounds(230, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button16)
        Me.Button17.Name = "Button17"
        Me.Button17.SetBounds(275, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button17)
        Me.Button5.Name = "Button5"
        Me.Button5.SetBounds(320, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button5)
        Me.Button4.Name = "Button4"
        Me.Button4.SetBounds(365, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button4)
        Me.Button21.Name = "Button21"
        Me.Button21.SetBounds(410, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button21)
        Me.Button22.Name = "Button22"
        Me.Button22.SetBounds(5, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button22)
        Me.Button34.Name = "Button34"
        Me.Button34.SetBounds(50, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button34)
        Me.Button35.Name = "Button35"
        Me.Button35.SetBounds(95, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button35)
        Me.Button36.Name = "Button36"
        Me.Button36.SetBounds(140, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button36)
        Me.Button23.Name = "Button23"
        Me.Button23.SetBounds(185, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button23)
        Me.Button29.Name = "Button29"
        Me.Button29.SetBounds(230, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button29)
        Me.Button30.Name = "Button30"
        Me.Button30.SetBounds(275, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button30)
        Me.Button31.Name = "Button31"
        Me.Button31.SetBounds(320, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button31)
        Me.Button12.Name = "Button12"
        Me.Button12.SetBounds(365, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button12)
        Me.Button8.Name = "Button8"
        Me.Button8.SetBounds(410, 140, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button8)
        Me.Button7.Name = "Button7"
        Me.Button7.SetBounds(5, 185, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button7)
        Me.Button6.Name = "Button6"
        Me.Button6.SetBounds(50, 185, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button6)
        Me.Button18.Name = "Button18"
        Me.Button18.SetBounds(95, 185, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button18)
        Me.Button19.Name = "Button19"
        Me.Button19.SetBounds(140, 185, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button19)
        Me.Button20.Name = "Button20"
        Me.Button20.SetBounds(185, 185, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button20)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.SetBounds(0, 50, 1024, 3)
        Me.Controls.Add(Me.LineaHorizontal1)
        Me.Label6.Name = "Label6"
        Me.Label6.SetBounds(600, 15, 400, 22)
        Me.Label6.Text = ""
        Me.Controls.Add(Me.Label6)
        Me.cmdQuitarImagen.Name = "cmdQuitarImagen"
        Me.cmdQuitarImagen.SetBounds(210, 240, 120, 36)
        Me.cmdQuitarImagen.Text = "Quitar imagen"
        Me.Panel_datos_menu.Controls.Add(Me.cmdQuitarImagen)
        Me.Label16.Name = "Label16"
        Me.Label16.SetBounds(420, 650, 400, 22)
        Me.Label16.Text = ""
        Me.Controls.Add(Me.Label16)
        Me.List_zonas.Name = "List_zonas"
        Me.List_zonas.SetBounds(170, 148, 200, 22)
        Me.Panel_datos_menu.Controls.Add(Me.List_zonas)
        Me.Lbzona.Name = "Lbzona"
        Me.Lbzona.SetBounds(10, 148, 150, 22)
        Me.Lbzona.Text = "Zona"
        Me.Panel_datos_menu.Controls.Add(Me.Lbzona)
        Me.BotonAyuda2.Name = "BotonAyuda2"
        Me.BotonAyuda2.Visible = False
        Me.Controls.Add(Me.BotonAyuda2)
        Me.BotonAyuda1.Name = "BotonAyuda1"
        Me.BotonAyuda1.Visible = False
        Me.Controls.Add(Me.BotonAyuda1)
        AddHandler Me.cmdnuevo.Click, AddressOf Me.cmdnuevo_Click
        AddHandler Me.cmdmodificar.Click, AddressOf Me.btnNuevaFamilia_Click
        AddHandler Me.cmdeliminar.Click, AddressOf Me.btnELiminarFamilia_Click
        AddHandler Me.bt_salir.Click, AddressOf Me.bt_salir_Click
        AddHandler Me.bt_aceptar.Click, AddressOf Me.bt_aceptar_Click
        AddHandler Me.bt_cancelar.Click, AddressOf Me.btnCancelar_Click
        AddHandler Me.btnAñadir.Click, AddressOf Me.btnAñadir_Click
        AddHandler Me.grid_productos.CellDoubleClick, AddressOf Me.grid_productos_CellDoubleClick
        AddHandler Me.bt_salir1.Click, AddressOf Me.btnGuardar_Click
        AddHandler Me.bt_anadir_primero.Click, AddressOf Me.bt_anadir_primero_Click
        AddHandler Me.bt_anadir_segundo.Click, AddressOf Me.bt_anadir_segundo_Click
        AddHandler Me.bt_anadir_postre.Click, AddressOf Me.bt_anadir_postre_Click
        AddHandler Me.bt_colorfamilia_menu.Click, AddressOf Me.btnSelectColor_Click
        AddHandler Me.picimagenfamiliamenu.Click, AddressOf Me.bt_imagen_Click
        AddHandler Me.txt_nombre_menu.TextChanged, AddressOf Me.txt_nombre_menu_TextChanged
        AddHandler Me.txt_nombre_menu.GotFocus, AddressOf Me.txt_FocusGot
        AddHandler Me.txt_nombre_menu.LostFocus, AddressOf Me.txt_Desenfocado
        AddHandler Me.txt_posicionpantalla_menu.GotFocus, AddressOf Me.txt_FocusGot
        AddHandler Me.txt_posicionpantalla_menu.LostFocus, AddressOf Me.txt_Desenfocado
        AddHandler Me.txt_impuesto.GotFocus, AddressOf Me.txt_FocusGot
        AddHandler Me.txt_impuesto.LostFocus, AddressOf Me.txt_Desenfocado
        AddHandler Me.txt_pvp.GotFocus, AddressOf Me.txt_vender_menu_GotFocus
        AddHandler Me.txt_pvp.LostFocus, AddressOf Me.txt_vender_menu_LostFocus
        AddHandler Me.txt_pvp.KeyPress, AddressOf Me.txt_precio_menu_KeyPress
        AddHandler Me.txt_descripcionnumerica_menu.TextChanged, AddressOf Me.txt_descripcionnumerica_menu_TextChanged
        AddHandler Me.txt_descripcionnumerica_menu.KeyPress, AddressOf Me.txt_descripcionnumerica_menu_KeyPress
        AddHandler Me.txt_descripcionnumerica_menu.GotFocus, AddressOf Me.txt_descripcionnumerica_menu_GotFocus
        AddHandler Me.txt_descripcionnumerica_menu.LostFocus, AddressOf Me.txt_descripcionnumerica_menu_LostFocus
        AddHandler Me.chbasexmenu.CheckedChanged, AddressOf Me.chbasexmenu_CheckedChanged
        AddHandler Me.Button2.Click, AddressOf Me.btnInformacion_Click
        AddHandler Me.Button3.Click, AddressOf Me.btnAtrasInfo_Click
        AddHandler Me.ct_buscar_n.TextChanged, AddressOf Me.txt_buscar_n_TextChanged
        AddHandler Me.ct_buscar_n.GotFocus, AddressOf Me.txt_buscar_n_GotFocus
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.Name = "frmMenuFast"
        Me.Text = "Menús fast"
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

End Class
