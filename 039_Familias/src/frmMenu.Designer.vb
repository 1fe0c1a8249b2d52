' Diseño de frmMenu, sin .resx; disposición sencilla.
Partial Public Class frmMenu

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelTactil_familias = New PanelTactil2017.PanelTactil()
        Me.Panel1 = New Panel()
        Me.Label2 = New Label()
        Me.Label3 = New Label()
        Me.Label10 = New Label()
        Me.lb_proveedores = New Label()
        Me.PictureBox1 = New PictureBox()
        Me.SeparacionSuperior = New Panel()
        Me.pic_icono = New PictureBox()
        Me.cmdnuevo = New Button()
        Me.cmdmodificar = New Button()
        Me.cmdeliminar = New Button()
        Me.bt_cancelar = New Button()
        Me.bt_aceptar = New Button()
        Me.bt_salir = New Button()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.PanelFondo = New Panel()
        Me.SeparacionInferior = New Panel()
        Me.frDatos = New Panel()
        Me.Panel_datos_menu = New Panel()
        Me.txt_impuesto = New TextBox()
        Me.Label17 = New Label()
        Me.txt_pvp = New TextBox()
        Me.Label27 = New Label()
        Me.Label5 = New Label()
        Me.lb_tipofamilia_1 = New Label()
        Me.picimagenfamiliamenu = New PictureBox()
        Me.bt_colorfamilia_menu = New BotonColor()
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
        Me.Panelproductosmenu = New Panel()
        Me.Paneles_menu = New Panel()
        Me.Label32 = New Label()
        Me.Label18 = New Label()
        Me.Label16 = New Label()
        Me.PanelTactiltercerplato_1 = New PanelTactil2017.PanelTactil()
        Me.PanelTactilsegundoplato_1 = New PanelTactil2017.PanelTactil()
        Me.PanelTactilprimerplato_1 = New PanelTactil2017.PanelTactil()
        Me.bt_anadir_postre = New Button()
        Me.bt_anadir_segundo = New Button()
        Me.bt_anadir_primero = New Button()
        Me.lb_sinproductosmenu = New Label()
        Me.Lb_familiaseleccionada_menu = New Label()
        Me.Panel_lista_producto = New Panel()
        Me.bt_salir1 = New Button()
        Me.Label14 = New Label()
        Me.Label13 = New Label()
        Me.grid_productos = New DataGridView()
        Me.btnAñadir = New Button()
        Me.lblCodFamilia = New Label()
        Me.Label1 = New Label()
        Me.Button1 = New Button()
        Me.frFamiliaNueva = New Panel()
        Me.lblNuevaFamilia = New Label()
        Me.btnNuevaFamilia = New Button()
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
        Me.PictureBox7 = New PictureBox()
        Me.PictureBox6 = New PictureBox()
        Me.GroupBox2 = New GroupBox()
        Me.PictureBox2 = New PictureBox()
        Me.PictureBox4 = New PictureBox()
        Me.PictureBox3 = New PictureBox()
        Me.PictureBox5 = New PictureBox()
        Me.GroupBox1 = New GroupBox()
        Me.cmdQuitarImagen = New Button()
        Me.BotonAyuda2 = New BotonAyuda.BotonAyuda()
        Me.PanelTactil_familias.Name = "PanelTactil_familias"
        Me.PanelTactil_familias.SetBounds(0, 55, 1024, 210)
        Me.Controls.Add(Me.PanelTactil_familias)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Visible = False
        Me.Controls.Add(Me.Panel1)
        Me.Label2.Name = "Label2"
        Me.Label2.SetBounds(60, 5, 500, 40)
        Me.Label2.Text = "Menús"
        Me.Controls.Add(Me.Label2)
        Me.Label3.Name = "Label3"
        Me.Label3.Visible = False
        Me.Controls.Add(Me.Label3)
        Me.Label10.Name = "Label10"
        Me.Label10.Visible = False
        Me.Controls.Add(Me.Label10)
        Me.lb_proveedores.Name = "lb_proveedores"
        Me.lb_proveedores.Visible = False
        Me.Controls.Add(Me.lb_proveedores)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Visible = False
        Me.Controls.Add(Me.PictureBox1)
        Me.SeparacionSuperior.Name = "SeparacionSuperior"
        Me.SeparacionSuperior.Visible = False
        Me.Controls.Add(Me.SeparacionSuperior)
        Me.pic_icono.Name = "pic_icono"
        Me.pic_icono.SetBounds(5, 5, 50, 40)
        Me.Controls.Add(Me.pic_icono)
        Me.cmdnuevo.Name = "cmdnuevo"
        Me.cmdnuevo.SetBounds(10, 630, 120, 55)
        Me.cmdnuevo.Text = "Nuevo"
        Me.Controls.Add(Me.cmdnuevo)
        Me.cmdmodificar.Name = "cmdmodificar"
        Me.cmdmodificar.SetBounds(140, 630, 120, 55)
        Me.cmdmodificar.Text = "Modificar"
        Me.Controls.Add(Me.cmdmodificar)
        Me.cmdeliminar.Name = "cmdeliminar"
        Me.cmdeliminar.SetBounds(270, 630, 120, 55)
        Me.cmdeliminar.Text = "Eliminar"
        Me.Controls.Add(Me.cmdeliminar)
        Me.bt_cancelar.Name = "bt_cancelar"
        Me.bt_cancelar.SetBounds(270, 630, 120, 55)
        Me.bt_cancelar.Text = "Cancelar"
        Me.bt_cancelar.Visible = False
        Me.Controls.Add(Me.bt_cancelar)
        Me.bt_aceptar.Name = "bt_aceptar"
        Me.bt_aceptar.SetBounds(890, 630, 120, 55)
        Me.bt_aceptar.Text = "Aceptar"
        Me.bt_aceptar.Visible = False
        Me.Controls.Add(Me.bt_aceptar)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.SetBounds(890, 630, 120, 55)
        Me.bt_salir.Text = "Salir"
        Me.Controls.Add(Me.bt_salir)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Visible = False
        Me.Controls.Add(Me.PanelFondo)
        Me.SeparacionInferior.Name = "SeparacionInferior"
        Me.SeparacionInferior.Visible = False
        Me.Controls.Add(Me.SeparacionInferior)
        Me.frDatos.Name = "frDatos"
        Me.frDatos.SetBounds(0, 268, 1024, 355)
        Me.Controls.Add(Me.frDatos)
        Me.Panel_datos_menu.Name = "Panel_datos_menu"
        Me.Panel_datos_menu.SetBounds(1, 1, 500, 350)
        Me.frDatos.Controls.Add(Me.Panel_datos_menu)
        Me.txt_impuesto.Name = "txt_impuesto"
        Me.txt_impuesto.SetBounds(170, 130, 100, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txt_impuesto)
        Me.Label17.Name = "Label17"
        Me.Label17.SetBounds(10, 130, 150, 22)
        Me.Label17.Text = "Impuesto %"
        Me.Panel_datos_menu.Controls.Add(Me.Label17)
        Me.txt_pvp.Name = "txt_pvp"
        Me.txt_pvp.SetBounds(170, 100, 100, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txt_pvp)
        Me.Label27.Name = "Label27"
        Me.Label27.SetBounds(10, 100, 150, 22)
        Me.Label27.Text = "PVP"
        Me.Panel_datos_menu.Controls.Add(Me.Label27)
        Me.Label5.Name = "Label5"
        Me.Label5.Visible = False
        Me.Controls.Add(Me.Label5)
        Me.lb_tipofamilia_1.Name = "lb_tipofamilia_1"
        Me.lb_tipofamilia_1.SetBounds(280, 40, 200, 22)
        Me.lb_tipofamilia_1.Text = ""
        Me.Panel_datos_menu.Controls.Add(Me.lb_tipofamilia_1)
        Me.picimagenfamiliamenu.Name = "picimagenfamiliamenu"
        Me.picimagenfamiliamenu.SetBounds(170, 190, 80, 80)
        Me.Panel_datos_menu.Controls.Add(Me.picimagenfamiliamenu)
        Me.bt_colorfamilia_menu.Name = "bt_colorfamilia_menu"
        Me.bt_colorfamilia_menu.SetBounds(10, 195, 120, 40)
        Me.bt_colorfamilia_menu.Text = "Color"
        Me.Panel_datos_menu.Controls.Add(Me.bt_colorfamilia_menu)
        Me.Label21.Name = "Label21"
        Me.Label21.Visible = False
        Me.Controls.Add(Me.Label21)
        Me.Label22.Name = "Label22"
        Me.Label22.Visible = False
        Me.Controls.Add(Me.Label22)
        Me.Check_mostrarencaja_si_menu.Name = "Check_mostrarencaja_si_menu"
        Me.Check_mostrarencaja_si_menu.SetBounds(10, 160, 250, 22)
        Me.Check_mostrarencaja_si_menu.Text = "Mostrar en caja"
        Me.Panel_datos_menu.Controls.Add(Me.Check_mostrarencaja_si_menu)
        Me.txt_posicionpantalla_menu.Name = "txt_posicionpantalla_menu"
        Me.txt_posicionpantalla_menu.SetBounds(170, 70, 100, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txt_posicionpantalla_menu)
        Me.Label23.Name = "Label23"
        Me.Label23.Visible = False
        Me.Controls.Add(Me.Label23)
        Me.Label24.Name = "Label24"
        Me.Label24.SetBounds(10, 70, 150, 22)
        Me.Label24.Text = "Posición en pantalla"
        Me.Panel_datos_menu.Controls.Add(Me.Label24)
        Me.txt_descripcionnumerica_menu.Name = "txt_descripcionnumerica_menu"
        Me.txt_descripcionnumerica_menu.SetBounds(170, 40, 100, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txt_descripcionnumerica_menu)
        Me.Label25.Name = "Label25"
        Me.Label25.SetBounds(10, 40, 150, 22)
        Me.Label25.Text = "Descripción numérica"
        Me.Panel_datos_menu.Controls.Add(Me.Label25)
        Me.txt_nombre_menu.Name = "txt_nombre_menu"
        Me.txt_nombre_menu.SetBounds(170, 10, 300, 22)
        Me.Panel_datos_menu.Controls.Add(Me.txt_nombre_menu)
        Me.Label26.Name = "Label26"
        Me.Label26.SetBounds(10, 10, 150, 22)
        Me.Label26.Text = "Nombre"
        Me.Panel_datos_menu.Controls.Add(Me.Label26)
        Me.Panelproductosmenu.Name = "Panelproductosmenu"
        Me.Panelproductosmenu.SetBounds(502, 1, 520, 350)
        Me.frDatos.Controls.Add(Me.Panelproductosmenu)
        Me.Paneles_menu.Name = "Paneles_menu"
        Me.Paneles_menu.Visible = False
        Me.Controls.Add(Me.Paneles_menu)
        Me.Label32.Name = "Label32"
        Me.Label32.Visible = False
        Me.Controls.Add(Me.Label32)
        Me.Label18.Name = "Label18"
        Me.Label18.Visible = False
        Me.Controls.Add(Me.Label18)
        Me.Label16.Name = "Label16"
        Me.Label16.Visible = False
        Me.Controls.Add(Me.Label16)
        Me.PanelTactiltercerplato_1.Name = "PanelTactiltercerplato_1"
        Me.PanelTactiltercerplato_1.SetBounds(110, 238, 405, 100)
        Me.Panelproductosmenu.Controls.Add(Me.PanelTactiltercerplato_1)
        Me.PanelTactilsegundoplato_1.Name = "PanelTactilsegundoplato_1"
        Me.PanelTactilsegundoplato_1.SetBounds(110, 133, 405, 100)
        Me.Panelproductosmenu.Controls.Add(Me.PanelTactilsegundoplato_1)
        Me.PanelTactilprimerplato_1.Name = "PanelTactilprimerplato_1"
        Me.PanelTactilprimerplato_1.SetBounds(110, 28, 405, 100)
        Me.Panelproductosmenu.Controls.Add(Me.PanelTactilprimerplato_1)
        Me.bt_anadir_postre.Name = "bt_anadir_postre"
        Me.bt_anadir_postre.SetBounds(5, 238, 100, 100)
        Me.bt_anadir_postre.Text = "Postre"
        Me.Panelproductosmenu.Controls.Add(Me.bt_anadir_postre)
        Me.bt_anadir_segundo.Name = "bt_anadir_segundo"
        Me.bt_anadir_segundo.SetBounds(5, 133, 100, 100)
        Me.bt_anadir_segundo.Text = "Segundo"
        Me.Panelproductosmenu.Controls.Add(Me.bt_anadir_segundo)
        Me.bt_anadir_primero.Name = "bt_anadir_primero"
        Me.bt_anadir_primero.SetBounds(5, 28, 100, 100)
        Me.bt_anadir_primero.Text = "Primero"
        Me.Panelproductosmenu.Controls.Add(Me.bt_anadir_primero)
        Me.lb_sinproductosmenu.Name = "lb_sinproductosmenu"
        Me.lb_sinproductosmenu.Visible = False
        Me.Controls.Add(Me.lb_sinproductosmenu)
        Me.Lb_familiaseleccionada_menu.Name = "Lb_familiaseleccionada_menu"
        Me.Lb_familiaseleccionada_menu.SetBounds(5, 2, 500, 22)
        Me.Lb_familiaseleccionada_menu.Text = ""
        Me.Panelproductosmenu.Controls.Add(Me.Lb_familiaseleccionada_menu)
        Me.Panel_lista_producto.Name = "Panel_lista_producto"
        Me.Panel_lista_producto.SetBounds(1, 1, 500, 350)
        Me.Panel_lista_producto.Visible = False
        Me.frDatos.Controls.Add(Me.Panel_lista_producto)
        Me.bt_salir1.Name = "bt_salir1"
        Me.bt_salir1.SetBounds(380, 5, 110, 32)
        Me.bt_salir1.Text = "Cerrar lista"
        Me.Panel_lista_producto.Controls.Add(Me.bt_salir1)
        Me.Label14.Name = "Label14"
        Me.Label14.Visible = False
        Me.Controls.Add(Me.Label14)
        Me.Label13.Name = "Label13"
        Me.Label13.Visible = False
        Me.Controls.Add(Me.Label13)
        Me.grid_productos.Name = "grid_productos"
        Me.grid_productos.SetBounds(10, 45, 480, 295)
        Me.grid_productos.ReadOnly = True
        Me.grid_productos.AllowUserToAddRows = False
        Me.Panel_lista_producto.Controls.Add(Me.grid_productos)
        Me.btnAñadir.Name = "btnAñadir"
        Me.btnAñadir.SetBounds(10, 290, 200, 45)
        Me.btnAñadir.Text = "Añadir productos"
        Me.Panel_datos_menu.Controls.Add(Me.btnAñadir)
        Me.lblCodFamilia.Name = "lblCodFamilia"
        Me.lblCodFamilia.Visible = False
        Me.Controls.Add(Me.lblCodFamilia)
        Me.Label1.Name = "Label1"
        Me.Label1.Visible = False
        Me.Controls.Add(Me.Label1)
        Me.Button1.Name = "Button1"
        Me.Button1.SetBounds(5, 5, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button1)
        Me.frFamiliaNueva.Name = "frFamiliaNueva"
        Me.frFamiliaNueva.SetBounds(0, 55, 1024, 210)
        Me.frFamiliaNueva.Visible = False
        Me.Controls.Add(Me.frFamiliaNueva)
        Me.lblNuevaFamilia.Name = "lblNuevaFamilia"
        Me.lblNuevaFamilia.SetBounds(20, 145, 160, 25)
        Me.lblNuevaFamilia.Text = ""
        Me.frFamiliaNueva.Controls.Add(Me.lblNuevaFamilia)
        Me.btnNuevaFamilia.Name = "btnNuevaFamilia"
        Me.btnNuevaFamilia.SetBounds(20, 20, 160, 120)
        Me.frFamiliaNueva.Controls.Add(Me.btnNuevaFamilia)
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
        Me.Button2.Name = "Button2"
        Me.Button2.SetBounds(365, 95, 42, 42)
        Me.PanelTeclado.Controls.Add(Me.Button2)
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
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Visible = False
        Me.Controls.Add(Me.PictureBox7)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Visible = False
        Me.Controls.Add(Me.PictureBox6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Visible = False
        Me.Controls.Add(Me.GroupBox2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Visible = False
        Me.Controls.Add(Me.PictureBox2)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Visible = False
        Me.Controls.Add(Me.PictureBox4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Visible = False
        Me.Controls.Add(Me.PictureBox3)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Visible = False
        Me.Controls.Add(Me.PictureBox5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Visible = False
        Me.Controls.Add(Me.GroupBox1)
        Me.cmdQuitarImagen.Name = "cmdQuitarImagen"
        Me.cmdQuitarImagen.SetBounds(260, 195, 120, 40)
        Me.cmdQuitarImagen.Text = "Quitar imagen"
        Me.Panel_datos_menu.Controls.Add(Me.cmdQuitarImagen)
        Me.BotonAyuda2.Name = "BotonAyuda2"
        Me.BotonAyuda2.Visible = False
        Me.Controls.Add(Me.BotonAyuda2)
        AddHandler Me.cmdnuevo.Click, AddressOf Me.btnNuevaFamilia_Click
        AddHandler Me.cmdmodificar.Click, AddressOf Me.cmdmodificar_Click
        AddHandler Me.cmdeliminar.Click, AddressOf Me.EliminarFamilia
        AddHandler Me.bt_salir.Click, AddressOf Me.bt_salir_Click
        AddHandler Me.bt_aceptar.Click, AddressOf Me.bt_aceptar_Click
        AddHandler Me.bt_cancelar.Click, AddressOf Me.bt_cancelar_Click
        AddHandler Me.btnAñadir.Click, AddressOf Me.btnAñadir_Click
        AddHandler Me.grid_productos.CellDoubleClick, AddressOf Me.grid_productos_CellDoubleClick
        AddHandler Me.bt_salir1.Click, AddressOf Me.btnCerrarLista_Click
        AddHandler Me.bt_anadir_primero.Click, AddressOf Me.bt_anadir_primero_Click
        AddHandler Me.bt_anadir_segundo.Click, AddressOf Me.bt_anadir_segundo_Click
        AddHandler Me.bt_anadir_postre.Click, AddressOf Me.bt_anadir_postre_Click
        AddHandler Me.bt_colorfamilia_menu.Click, AddressOf Me.bt_colorfamilia_menu_Click
        AddHandler Me.picimagenfamiliamenu.Click, AddressOf Me.cargarImagen
        AddHandler Me.ct_buscar_n.GotFocus, AddressOf Me.txt_buscar_n_GotFocus
        AddHandler Me.ct_buscar_n.LostFocus, AddressOf Me.txt_buscar_n_LostFocus
        AddHandler Me.ct_buscar_n.TextChanged, AddressOf Me.ct_buscar_n_TextChanged
        AddHandler Me.txt_nombre_menu.TextChanged, AddressOf Me.btnNuevaFamilia_TextChanged
        AddHandler Me.btnNuevaFamilia.Click, AddressOf Me.btnNuevaFamilia_Click_1
        AddHandler Me.txt_nombre_menu.KeyPress, AddressOf Me.EnterParaDescripcionnumerica
        AddHandler Me.txt_posicionpantalla_menu.KeyPress, AddressOf Me.txt_posicionpantalla_menu_KeyPress
        AddHandler Me.txt_pvp.KeyPress, AddressOf Me.txt_pvp_KeyPress
        AddHandler Me.txt_impuesto.KeyPress, AddressOf Me.txt_impuesto_KeyPress
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.Name = "frmMenu"
        Me.Text = "Menús"
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

End Class
