-- Esquema de la base de datos de la suite, en el dialecto de SQLite (a través del sustituto de datos,
-- stubs/SimuladorDatos). El programa de arranque y las pruebas crean una base nueva ejecutando este fichero
-- entero con una sola OleDbCommand (ExecuteNonQuery ejecuta cada sentencia). Cada parte añade aquí, detrás de
-- una línea "-- NNN_Nombre: tablas", las tablas que tocan sus trabajos (CREATE TABLE IF NOT EXISTS, con las
-- columnas y tipos que usa su SQL: TEXT, INTEGER, REAL, DATETIME, BLOB; BIT para Sí/No).

-- 066_Servicios: servicios, seccion_servicios, subseccion_servicios, datosconfiguracion, empleados, permisos_empleados, ADN_incidencias_sin_tratar
CREATE TABLE IF NOT EXISTS servicios (ID INTEGER, idServicio INTEGER, codigoPersonalizado TEXT, descripcion TEXT, precio REAL, coste REAL, impuesto REAL, observaciones TEXT, idSeccion INTEGER, idSubSeccion INTEGER, activo BIT, backColor INTEGER, imagen TEXT, ojo INTEGER, tienda INTEGER);
CREATE TABLE IF NOT EXISTS seccion_servicios (CODIGO INTEGER, SECCION TEXT, idcliente INTEGER, tienda INTEGER);
CREATE TABLE IF NOT EXISTS subseccion_servicios (CODIGO INTEGER, SUBSECCION TEXT, SECCION INTEGER, idcliente INTEGER, tienda INTEGER);
CREATE TABLE IF NOT EXISTS datosconfiguracion (tienda INTEGER, numerodedecimales INTEGER, AplicarDescuento TEXT, TieneActivadoVeriFactu TEXT, PendienteVeriFactu TEXT);
CREATE TABLE IF NOT EXISTS empleados (codigo INTEGER, disco_duró TEXT, idcliente INTEGER, tienda INTEGER, cod_empleado INTEGER, nombre_empleado TEXT, apellido_empleado TEXT, nif TEXT, direccion TEXT, poblacion TEXT, provincia TEXT, cod_postal TEXT, telefono TEXT, movil TEXT, mail TEXT, ss TEXT, observaciones TEXT, banco TEXT, cuenta TEXT, archivo_foto TEXT, color_boton_fondo INTEGER, repartidor INTEGER, control_horario INTEGER, acceso_total INTEGER, datadeleted BIT, TIMESTAMP DATETIME, Usuario TEXT, Nombre TEXT, Apellidos TEXT, CodigoCliente INTEGER, Color TEXT, Foto TEXT, Clave TEXT, ID INTEGER, Apellido1 TEXT, Apellido2 TEXT, dni TEXT, Multi_Idioma TEXT);
CREATE TABLE IF NOT EXISTS permisos_empleados (codigo_empleado TEXT, modulo TEXT, formulario TEXT, permiso TEXT);
CREATE TABLE IF NOT EXISTS ADN_incidencias_sin_tratar (FECHA TEXT, HORA TEXT, TIPO_INCIDENCIA TEXT, TABLA TEXT, CONDICION TEXT, DATO1 TEXT, DATO2 TEXT, DATO3 TEXT, DATO4 TEXT, DATO5 TEXT, DATO6 TEXT, DATO7 TEXT, DATO8 TEXT, DATO9 TEXT, TEXTO_LIBRE TEXT, COD_EMPLEADO INTEGER);

-- 015_Genero: generos, MigracionBD, TConfig_colores (la lee Colorear de 012 al abrir la ventana)
CREATE TABLE IF NOT EXISTS generos (Codigo INTEGER, Nombre TEXT, datadeleted BIT, tienda TEXT, TIMESTAMP DATETIME);
CREATE TABLE IF NOT EXISTS MigracionBD (opcion TEXT, destino TEXT);
CREATE TABLE IF NOT EXISTS TConfig_colores (Formulario TEXT, Componente TEXT, Programa TEXT);

-- 011_ComprobacionesCaja: Fichas, Productos, Tarifas, ModoPago, Config, Lenguage, TEstadoMCarpetas y TMCarpetas (las de [arch_empresa] que usa Colorear de 012 al abrir la ventana; y servicios.ID, arriba)
CREATE TABLE IF NOT EXISTS Fichas (ID INTEGER, TABLA INTEGER);
CREATE TABLE IF NOT EXISTS Productos (ID INTEGER, idProductos INTEGER, D_Productos TEXT, Borrado INTEGER, IdProducto INTEGER, Producto INTEGER, nombre TEXT, scli TEXT, snombr TEXT, isbn TEXT, [isbn libmod] TEXT, [isbn libmod corto] TEXT, CodigoProducto INTEGER, PVP1 REAL, Orden INTEGER, desglose BIT, Baja BIT, cod INTEGER, PVP REAL, tipo TEXT, cod_familia INTEGER, codigo INTEGER, ean TEXT, referencia TEXT, [Referencia proveedor] TEXT, [Precio sin Iva] REAL, [Precio con Iva] REAL, iva REAL, modificado BIT, TIMESTAMP DATETIME, CodBarras TEXT, Precio REAL, CodCarta TEXT, GrupoImpresion INTEGER, NomStock TEXT, CodFam INTEGER, CodSub INTEGER, Nomart TEXT, TipoProducto INTEGER);
CREATE TABLE IF NOT EXISTS Tarifas (ID INTEGER);
CREATE TABLE IF NOT EXISTS ModoPago (ID INTEGER);
CREATE TABLE IF NOT EXISTS Config (Disco2 TEXT, Acceso TEXT, Resolucion_Ancho_Actual INTEGER, Resolucion_Alto_Actual INTEGER, Empresa TEXT, Disco TEXT, Procesador TEXT, CorreoClinica TEXT, CedulaClinica TEXT, tieneTactil INTEGER);
CREATE TABLE IF NOT EXISTS Lenguage (Lenguage TEXT);
CREATE TABLE IF NOT EXISTS TEstadoMCarpetas (idform TEXT);
CREATE TABLE IF NOT EXISTS TMCarpetas (cod_mcbm INTEGER, NombreCarpeta TEXT, Orden INTEGER, Visible BIT);

-- 006_EnvioCarta: Configuracion, PLANTILLAS_CONFIGURACION, REGISTRO_CORREOS
CREATE TABLE IF NOT EXISTS Configuracion (ID_Configuracion INTEGER, CorreosDisponibles INTEGER, CorreosEnviados INTEGER, tradFormularios TEXT, disco TEXT, procesador TEXT, nombre TEXT, valor TEXT, notas TEXT, TIMESTAMP DATETIME, OPCION TEXT, PARAMETROS TEXT, dobleNumeracionBoleta TEXT, prefBoleta TEXT, ConteoCajas TEXT, codigodebarras TEXT, codigodebarras_ean13 TEXT, codigodebarras_code128 TEXT, MODO_EAN13_NUEVO TEXT);
CREATE TABLE IF NOT EXISTS PLANTILLAS_CONFIGURACION (NOMBRE_PLANTILLA TEXT, imagen_unica INTEGER, FECHA TEXT, img1 TEXT);
CREATE TABLE IF NOT EXISTS REGISTRO_CORREOS (contador INTEGER, remitente TEXT, destinatario TEXT, asunto TEXT, mensaje TEXT, fecha TEXT, hora TEXT, estado INTEGER, cliente INTEGER, tipo TEXT);

-- 063_CopiaSeguridad: PARAMETROS, CABECERA_FACTURACION, CABECERA_FACTURACION_RECTIFICADA, BD_PROCESADOR, Pantallas (la lee y graba Redimensionar de 012 al abrir y redimensionar la ventana)
CREATE TABLE IF NOT EXISTS PARAMETROS (IDFUERAINSTALACIONES TEXT, Nombre TEXT, Valor TEXT, ValorN1 TEXT, Fecha TEXT, Descripcion TEXT);
CREATE TABLE IF NOT EXISTS CABECERA_FACTURACION (NUMERO_FACTURACION INTEGER);
CREATE TABLE IF NOT EXISTS CABECERA_FACTURACION_RECTIFICADA (NUMERO_RECTIFICATIVO INTEGER);
CREATE TABLE IF NOT EXISTS BD_PROCESADOR (PROCESADOR INTEGER, DISCO TEXT, IDPROCESADOR TEXT);
CREATE TABLE IF NOT EXISTS Pantallas (disco TEXT, ancho INTEGER, alto INTEGER);

-- 012_Utilidades: Tconfig (también [arch_empresa].TConfig), Idiomas; y las que ya están arriba: Pantallas, TConfig_colores, TMCarpetas, TEstadoMCarpetas, ADN_incidencias_sin_tratar
CREATE TABLE IF NOT EXISTS Tconfig (id_config INTEGER, Num_Max INTEGER, Programa TEXT, Imagen TEXT, Color_Padre TEXT, Color_Hijo TEXT, Color_Nieto TEXT, Color_Bisnieto TEXT, Color_Textbox TEXT, Color_Letra TEXT, Color_FondoBoton TEXT, Color_Zoom1 TEXT, Color_Zoom2 TEXT, Color_Zoom3 TEXT, Color_Zoom4 TEXT, Color_Barras TEXT, Color_Foco TEXT, Color_Resalto TEXT, Color_MarcoBoton TEXT, Color_Letra_Boton TEXT, Color_Fondo_Grid TEXT, Color_Cabecera_Grid TEXT, Color_Letra_Boton_Panel TEXT, Color_Foco_Grid TEXT, Color_Cabecera TEXT, Color_NRegistros TEXT);
CREATE TABLE IF NOT EXISTS Idiomas (Español TEXT, Valor TEXT);

-- 043_ConfiguracionRegional: Paises, ConfiguracionRegional (y datosconfiguracion.numerodedecimales, arriba)
CREATE TABLE IF NOT EXISTS Paises (Pais TEXT, Moneda TEXT, Simbolo TEXT, Decimales INTEGER, IdentificacionFiscal TEXT, Impuesto REAL);
CREATE TABLE IF NOT EXISTS ConfiguracionRegional (Pais TEXT, Moneda TEXT, Simbolo TEXT, Decimales INTEGER, FormatoHora INTEGER, IdentificacionFiscal TEXT, Impuesto REAL, CotDolar REAL, CotEuro REAL, CotBitcoin REAL, CotOtro REAL, NomMonedaOtro TEXT, SimboloOtro TEXT, ConceptoPropina TEXT, PorcentajePropina REAL, ConceptoPropinaActivo BIT, LineaPropina BIT, FormatoNumFactura TEXT, ActivarFormatoFactura BIT);

-- 002_ArbolAyuda: ArbolInventarios, ArbolClasesBalances, ArbolMenuInformes, ArbolHerramientaAuxiliarSG, ArbolMenuInvIndustria (en parametros.mdb), configuracion (en datos.mdb: disco, procesador, arriba)
CREATE TABLE IF NOT EXISTS ArbolInventarios (IdCategoria INTEGER, IdCategoria0 INTEGER, IdCategoria1 INTEGER, IdCategoria2 INTEGER, IdCategoria3 INTEGER, IdCategoriaPadre INTEGER, Descripcion TEXT, Posicion INTEGER, idRespuesta INTEGER, IdUnidadIdioma INTEGER);
CREATE TABLE IF NOT EXISTS ArbolClasesBalances (IdCategoria INTEGER, IdCategoria0 INTEGER, IdCategoria1 INTEGER, IdCategoria2 INTEGER, IdCategoria3 INTEGER, IdCategoriaPadre INTEGER, Descripcion TEXT, Posicion INTEGER, idRespuesta INTEGER, IdUnidadIdioma INTEGER);
CREATE TABLE IF NOT EXISTS ArbolMenuInformes (IdCategoria INTEGER, IdCategoria0 INTEGER, IdCategoria1 INTEGER, IdCategoria2 INTEGER, IdCategoria3 INTEGER, IdCategoriaPadre INTEGER, Descripcion TEXT, Posicion INTEGER, idRespuesta INTEGER, IdUnidadIdioma INTEGER);
CREATE TABLE IF NOT EXISTS ArbolHerramientaAuxiliarSG (IdCategoria INTEGER, IdCategoria0 INTEGER, IdCategoria1 INTEGER, IdCategoria2 INTEGER, IdCategoria3 INTEGER, IdCategoriaPadre INTEGER, Descripcion TEXT, Posicion INTEGER, idRespuesta INTEGER, IdUnidadIdioma INTEGER);
CREATE TABLE IF NOT EXISTS ArbolMenuInvIndustria (IdCategoria INTEGER, IdCategoria0 INTEGER, IdCategoria1 INTEGER, IdCategoria2 INTEGER, IdCategoria3 INTEGER, IdCategoriaPadre INTEGER, Descripcion TEXT, Posicion INTEGER, idRespuesta INTEGER, IdUnidadIdioma INTEGER);

-- 021_CondicionesUso: TBLEQUIPO (en datosApp\INFORMES.MDB), CFGDatosGestion; y Config.Empresa/Disco/Procesador (en Datos.accdb), arriba
CREATE TABLE IF NOT EXISTS TBLEQUIPO (DISCO TEXT, PROCESADOR TEXT);
CREATE TABLE IF NOT EXISTS CFGDatosGestion (Idioma TEXT);

-- 044_ServicioCorreos: PLANTILLA_HTML, Mensajes, Notificaciones (leída por posición: 0 id, 2 disponibles, 14 enviados), consultas (y Configuracion, arriba; Clientes, abajo)
CREATE TABLE IF NOT EXISTS PLANTILLA_HTML (NOMBRE TEXT, PLANTILLA_DE INTEGER, ZONAIMG TEXT);
CREATE TABLE IF NOT EXISTS Mensajes (Cliente TEXT, Remitente TEXT, Destinatario TEXT, Asunto TEXT, Mensaje TEXT, Fecha DATETIME, Hora TEXT, Estado TEXT, Promocion TEXT, id INTEGER, telefono TEXT, contrato INTEGER);
CREATE TABLE IF NOT EXISTS Notificaciones (ID INTEGER, disco_num TEXT, Disponibles INTEGER, procesador TEXT, dato4 TEXT, dato5 TEXT, dato6 TEXT, dato7 TEXT, dato8 TEXT, dato9 TEXT, dato10 TEXT, dato11 TEXT, dato12 TEXT, dato13 TEXT, Enviados INTEGER);
CREATE TABLE IF NOT EXISTS consultas (violacion TEXT, fecha TEXT);

-- 041_HistorialClinico: DatosMigracion, Cliente, Clientes, Empleado, Vet_Atributo, Vet_AtributoTexto, Vet_AtributoFotografico, DeterminacionesCorporales, Determinaciones
CREATE TABLE IF NOT EXISTS DatosMigracion (TipoAplicacion TEXT, codigogranja TEXT, tiendaprincipal TEXT, NombreTienda TEXT);
CREATE TABLE IF NOT EXISTS Cliente (codigo INTEGER, Nombre TEXT, ApellidoPaterno TEXT, NacimientoCliente DATETIME);
CREATE TABLE IF NOT EXISTS Clientes (IdCliente INTEGER, idfichaseg INTEGER, FechaNacCliente DATETIME, lblNombre TEXT, Incid TEXT, DispMed TEXT, cliente_codigo INTEGER, nombre TEXT, Apellidos TEXT, email TEXT, CODIGO INTEGER, cif TEXT, direccion TEXT, numero TEXT, piso TEXT, puerta TEXT, cp TEXT, poblacion TEXT, provincia TEXT, telefono TEXT, movil TEXT, mail TEXT, descuento REAL, observaciones TEXT, Codbarras INTEGER, TelefonoMovil TEXT, Apellido1A TEXT, NombreCli TEXT, razon TEXT, dni TEXT, estado INTEGER, cliente_direccion_codigo INTEGER, TIMESTAMP DATETIME);
CREATE TABLE IF NOT EXISTS Empleado (codigo INTEGER, Nombre TEXT, apellidos TEXT);
CREATE TABLE IF NOT EXISTS Vet_Atributo (idVet_Atributo INTEGER, Nombre TEXT, Codigo TEXT);
CREATE TABLE IF NOT EXISTS Vet_AtributoTexto (idVet_AtributoTexto INTEGER PRIMARY KEY, Texto TEXT, Fecha_Texto DATETIME, idVet_Clientes INTEGER, idEmpleado INTEGER, idVet_Atributo INTEGER);
CREATE TABLE IF NOT EXISTS Vet_AtributoFotografico (idVet_AtributoFotografico INTEGER PRIMARY KEY, Fotografia TEXT, Fecha_Fotografia DATETIME, idVet_Clientes INTEGER, idempleado INTEGER);
CREATE TABLE IF NOT EXISTS DeterminacionesCorporales (idObj INTEGER PRIMARY KEY, cliente INTEGER, talla TEXT, peso TEXT, imc TEXT, grasa TEXT, bi TEXT, tri TEXT, cuadri TEXT, subes TEXT, suprai TEXT, area TEXT, fecha_titulo DATETIME, autor TEXT, titulo TEXT);
CREATE TABLE IF NOT EXISTS Determinaciones (Talla TEXT, Peso TEXT, IMC TEXT, Grasa TEXT, Bi TEXT, Tri TEXT, Cuadri TEXT, Subes TEXT, Suprai TEXT, Area TEXT, Fecha DATETIME, IdExptEntrada INTEGER, IdCliente INTEGER);

-- 036_Proveedores: Proveedores, prod
CREATE TABLE IF NOT EXISTS Proveedores (codigo INTEGER, nombre TEXT, NombreComercial TEXT, contacto TEXT, nif TEXT, pais TEXT, provincia TEXT, cp TEXT, poblacion TEXT, direccion TEXT, telefono TEXT, movil TEXT, mail TEXT, observaciones TEXT, formapago TEXT, diapago TEXT, banco TEXT, cuenta TEXT, diavisita TEXT, Marca BIT, borrado BIT, ComboBox TEXT);
CREATE TABLE IF NOT EXISTS prod (codigo INTEGER, nombre TEXT, proveedores INTEGER, codarticulo INTEGER, descripcion TEXT, imagen TEXT, esGenerico BIT, marcas INTEGER, modelo INTEGER, editoriales INTEGER, secciones INTEGER, geners INTEGER, ultpcoste REAL, portes REAL, pvp REAL, iva REAL, stock REAL, stockminimo REAL, codbarras TEXT, tipo TEXT, pesoneto REAL, cajas INTEGER, capacidad REAL, peso REAL, pventacaja REAL, Tipovino TEXT, bodega TEXT, Juvenil BIT, reserva BIT, grancreserva BIT, pventa2 REAL, margen1 REAL, margen2 REAL, Talla TEXT, Cod_inte INTEGER, Cod_seccion INTEGER, Proveedor INTEGER, Coste REAL, Ci REAL, Precio REAL, Impuesto REAL, SegundoImpuesto REAL, CodigoBarras TEXT, SinDesc INTEGER, MostrarComoRapido INTEGER, Pos TEXT, Color TEXT, TipoUnidad TEXT, UnidadMedida TEXT, PrecioUnidadMedida REAL, Brutos INTEGER, IVA_Incluido INTEGER, Fecha_Grabacion DATETIME, Entrada REAL, Salida REAL, GestionCNat TEXT, Borrado INTEGER, TieneSN BIT, esEquipo BIT, esObligatorioNP BIT, TIMESTAMP DATETIME);
-- 034_Productos: Secciones, Fabricantes-Temporadas, Fab_Edi, Fabricantes, Impuestos, Terminal_empleado, CodigoBarrasArtProd, configurador, productos_plus, MovimientosStock, tallasxprod (tallas asignadas a cada producto: IdCXP la asignación, codigo la talla) (y columnas en prod, Productos, DatosMigracion, empleados, arriba)
CREATE TABLE IF NOT EXISTS Secciones (codigo INTEGER, Nombre TEXT, TextoBoton TEXT, ColorLetra TEXT, borrado BIT, Seccion TEXT, ComboBox TEXT, ColorBoton INTEGER, Imagen TEXT);
CREATE TABLE IF NOT EXISTS [Fabricantes-Temporadas] (codigo INTEGER, nombre TEXT, esTemporada BIT);
CREATE TABLE IF NOT EXISTS Fab_Edi (codigo INTEGER, nombre TEXT);
CREATE TABLE IF NOT EXISTS Fabricantes (codigo INTEGER, Nombre TEXT);
CREATE TABLE IF NOT EXISTS Impuestos (Nombre TEXT, Impuesto REAL, SegundoImpuesto BIT, id INTEGER, SIMBOLO TEXT);
CREATE TABLE IF NOT EXISTS Terminal_empleado (cod_empleado INTEGER, terminal TEXT);
CREATE TABLE IF NOT EXISTS CodigoBarrasArtProd (CBArtProd TEXT, codArticulo TEXT, codigo INTEGER, fechamodificacion DATETIME, TIMESTAMP DATETIME);
CREATE TABLE IF NOT EXISTS configurador (ctl2 INTEGER);
CREATE TABLE IF NOT EXISTS productos_plus (Codigo INTEGER, TipoProdCR TEXT, CodImpCR TEXT, CodigoCABYS TEXT, CodTarifaImpuesto TEXT);
CREATE TABLE IF NOT EXISTS MovimientosStock (Codigo INTEGER, Nombre TEXT, Cantidad REAL, PrecioCoste REAL, Fecha DATETIME, Cod_empleado INTEGER, CI REAL, Stock_disponible REAL, TIMESTAMP DATETIME);
CREATE TABLE IF NOT EXISTS tallasxprod (IdCXP INTEGER, codprod INTEGER, codigo INTEGER, Talla TEXT);
-- 027_Panel1: Base de datos provincias (la lee y graba DocumentNumbering.GenerateNumber al formar el número de instalación)
CREATE TABLE IF NOT EXISTS [Base de datos provincias] (Codigo TEXT, [Columna 11] DATETIME);
-- 058_Configuracion: Usuarios, usuario, CONFIGURACION_CORTA (y columnas en empleados y Configuracion, arriba); la tabla de parámetros de cada terminal se llama <disco><procesador>
CREATE TABLE IF NOT EXISTS Usuarios (idUsuario INTEGER, letracocina INTEGER);
CREATE TABLE IF NOT EXISTS usuario (nombre TEXT, CsOperario INTEGER);
CREATE TABLE IF NOT EXISTS CONFIGURACION_CORTA (VALOR TEXT, TIMESTAMP DATETIME);
-- 001 VisorCocina: salones, ventas del día, pedidos de cocina (PedidosTemp), unidades servidas (ServidosSc), ajustes del terminal.
CREATE TABLE IF NOT EXISTS salones (codigoSalon INTEGER, nombresalon TEXT, colorSalon TEXT, ID INTEGER, valor TEXT, tipoCta INTEGER, color TEXT, descripcion TEXT, disponible INTEGER, Visible INTEGER, orden INTEGER, Nombre TEXT, Alias TEXT, Imagen TEXT, Tpv TEXT, Posicion REAL);
CREATE TABLE IF NOT EXISTS Ventas (codigoVenta INTEGER, codigoCliente INTEGER, nombrecliente TEXT, horaSystema DATETIME, fechaVenta DATETIME, codigoSalon INTEGER, codigoMesa INTEGER, numVenta INTEGER, numfactura INTEGER, base REAL, iva REAL, sesion_abierta INTEGER, numerodemesa INTEGER, pax INTEGER, salidas INTEGER, extras INTEGER, codigo_bus INTEGER, referencia TEXT, PVP REAL, fecha_devolucion TEXT, UNIDADES REAL, serie TEXT, UNICAJA INTEGER, OPERADOR TEXT, DIA_TOTAL_VENTA TEXT, DTOPP REAL, REG_IVA TEXT, tipo_iva REAL, TALLA TEXT, tipo_devolucion INTEGER, codigo_ven TEXT, COLOR TEXT, MODELO TEXT, id_linea INTEGER, CLIENTE INTEGER, documento_identidad TEXT, tipo_recargo REAL, UNIDADES_DEVUELTAS REAL, empresa INTEGER, impuestoValorTotal REAL, impuestoOtroValorTotal REAL, importeSinIVA REAL, importe REAL);
CREATE TABLE IF NOT EXISTS Ventas_Modificaciones (num_modif INTEGER, codigo_bus INTEGER, referencia TEXT, PVP REAL, fecha_devolucion TEXT, UNIDADES REAL, serie TEXT, UNICAJA INTEGER, OPERADOR TEXT, DIA_TOTAL_VENTA TEXT, DTOPP REAL, REG_IVA TEXT, tipo_iva REAL, TALLA TEXT, tipo_devolucion INTEGER, codigo_ven TEXT, COLOR TEXT, MODELO TEXT, id_linea INTEGER, CLIENTE INTEGER, documento_identidad TEXT, tipo_recargo REAL, UNIDADES_DEVUELTAS REAL, empresa INTEGER);
CREATE TABLE IF NOT EXISTS Devoluciones (empresa INTEGER, codigo_bus INTEGER, codigo_ven TEXT, UNIDADES REAL, FECHA TEXT);
CREATE TABLE IF NOT EXISTS Recargos (tipo_recargo REAL, descripcion TEXT);
CREATE TABLE IF NOT EXISTS Mesas (Codigo INTEGER, Num_Mesa INTEGER, Nombre TEXT, ID INTEGER, udscocina REAL DEFAULT 0, pendienteEnviar REAL DEFAULT 0, idventa INTEGER);
CREATE TABLE IF NOT EXISTS PuntoDeVenta (Cod_Punto INTEGER, color_fondo_Visor TEXT);
CREATE TABLE IF NOT EXISTS ZONAS (Cod_Zona INTEGER, Cod_Punto INTEGER, cod INTEGER, nombre TEXT, codigo INTEGER, zona4 TEXT, visor INTEGER, jerarquia1 INTEGER, jerarquia2 INTEGER, jerarquia3 INTEGER, jerarquia4 INTEGER, jerarquia5 INTEGER, jerarquia6 INTEGER, jerarquia7 INTEGER);
CREATE TABLE IF NOT EXISTS terminales (disco TEXT, Caracteres TEXT, Codigo TEXT, Impresora TEXT);
CREATE TABLE IF NOT EXISTS OPCIONES_TERMINALES (cod_zona INTEGER, tiempo_retardo INTEGER, Cod_AmPm INTEGER, mostrar_codigo INTEGER, mostrar_utilWaiter INTEGER, cod_modulo INTEGER, cod_terminal TEXT, pedir_password_envio INTEGER);
CREATE TABLE IF NOT EXISTS NumeracionOrdenes (NumeracionPorZona INTEGER, Fecha DATETIME);
CREATE TABLE IF NOT EXISTS PedidosTemp (idProducto INTEGER, Cantidad INTEGER, numpedido INTEGER, idEnvio INTEGER, Observaciones TEXT, pedido TEXT);
CREATE TABLE IF NOT EXISTS PedidosSc (numventa INTEGER, idEnvio INTEGER, fecha TEXT);
CREATE TABLE IF NOT EXISTS ServidosSc (IdPedido INTEGER, Producto INTEGER, Indice INTEGER, hora TEXT, fecha TEXT, idEnvio INTEGER);
CREATE TABLE IF NOT EXISTS llamar_comenta (ContadorLlamadas INTEGER, falsi INTEGER, Fecha_grabacion TEXT);
CREATE TABLE IF NOT EXISTS OPCIONES_VISOR (tiempoRetardo INTEGER, cod_zona INTEGER, restringirEnvio INTEGER, MostrarVentasConValor INTEGER, MostrarVentasExcentas INTEGER, terminal TEXT);
-- 010_Mascotas: Mascotas (su nombre en la consulta de la ficha está oculto; las columnas son las que lee la ficha)
CREATE TABLE IF NOT EXISTS Mascotas (obnenor_animal_id INTEGER, obnenor_nombreAnimal TEXT, obnenor_identificacion TEXT, obnenor_fechaNacimiento DATETIME, obnenor_especie TEXT, obnenor_raza TEXT, obnenor_peso TEXT, obnenor_alzada TEXT, obnenor_color TEXT, obnenor_sexo TEXT, obnenor_tipoPelo TEXT, obnenor_fechaAlta DATETIME, obnenor_Alergias TEXT, obnenor_sufrido TEXT, obnenor_notasVarias TEXT, obnenor_blobFoto TEXT, obnenor_blobFoto_2 TEXT, obnenor_blobFoto_3 TEXT, obnenor_blobFoto_4 TEXT, obnenor_blobFoto_5 TEXT, obnenor_blobFoto_6 TEXT);
-- 037_ConfiguracionCajetin: configTicket (la fila del cajetín de cada equipo; la lee la caja, 038)
CREATE TABLE IF NOT EXISTS configTicket (equipo TEXT, confcajon TEXT, puertocajon TEXT, comandoAbrirCajetin TEXT);
-- 057_ListaPrecios: ListasPrecios y ListasPreciosProductos (columnas de sus rejillas); los productos salen de prod
CREATE TABLE IF NOT EXISTS ListasPrecios (Id_lista INTEGER, NombreLista TEXT, TerminalLista TEXT, Fecha_alta DATETIME, Desde DATETIME, Hasta DATETIME, HorarioDesde TEXT, HorarioHasta TEXT, Activa INTEGER);
CREATE TABLE IF NOT EXISTS ListasPreciosProductos (Id_lista INTEGER, CodigoProducto INTEGER, Producto TEXT, PrecioOriginal REAL, NuevoPrecio REAL);
-- 022_CrearSalones: sala, mesa, b_tiene_salon
CREATE TABLE IF NOT EXISTS sala (codigo INTEGER, descripcion TEXT, foto_ambiente TEXT, recargo REAL, nombre_recargo TEXT, color INTEGER, orden INTEGER, numeroMetros REAL, nromesas INTEGER, ruta_foto TEXT, ruta_foto_mesa TEXT, activo BIT, tipoSalon BIT, codEmpresa INTEGER, foto_sin_recargo_efectivo BIT);
CREATE TABLE IF NOT EXISTS mesa (codigo INTEGER, numero INTEGER, idSalon INTEGER, ruta_foto TEXT);
CREATE TABLE IF NOT EXISTS b_tiene_salon (idSalon INTEGER);
-- 062_ControlGastos (en su propia base, GastosCasa.mdb): categoria, datos_mensuales
CREATE TABLE IF NOT EXISTS categoria (cod_categoria INTEGER, descripcion TEXT);
CREATE TABLE IF NOT EXISTS datos_mensuales (cod_categoria INTEGER, importe REAL, mes DATETIME);
-- 025_msCounter: EWAS_Config (la fecha de la última lectura de AppHelpers; el nombre de su columna está oculto)
CREATE TABLE IF NOT EXISTS EWAS_Config (Usuario TEXT);
-- 009_Stock: movimientos de la tienda móvil, líneas de gastos (exportación CSV) y el informe de frmGrafico
CREATE TABLE IF NOT EXISTS sales_mobile (cod_sale_mobile INTEGER, order_status_ref TEXT, first_name TEXT, fecha DATETIME, precio_total DOUBLE);
CREATE TABLE IF NOT EXISTS GastosStock (ID INTEGER, Tipo INTEGER, Proveedor TEXT, Factura TEXT, Descripcion TEXT, Referencia TEXT, Detalle TEXT, CodigoFabricante TEXT, Cantidad DOUBLE, ImporteTotal DOUBLE, PorcIva DOUBLE);
CREATE TABLE IF NOT EXISTS Informes (Descripcion TEXT, Valor DOUBLE, [Texto 1] TEXT, [Texto 2] TEXT, [Texto 3] TEXT, [Texto 4] TEXT, [Texto 5] TEXT, [Texto 6] TEXT, [Texto 7] TEXT, [Texto 8] TEXT, [Texto 9] TEXT, [Texto 10] TEXT, [Texto 11] TEXT, [Texto 12] TEXT, [Texto 13] TEXT, [Texto 14] TEXT, [Texto 15] TEXT, [Texto 16] TEXT, [Texto 17] TEXT, [Texto 18] TEXT, [Texto 19] TEXT, [Texto 20] TEXT, [Numerico 1] REAL, [Numerico 2] REAL, [Numerico 3] REAL, [Numerico 4] REAL, [Numerico 5] REAL, [Numerico 6] REAL, [Numerico 7] REAL, [Numerico 8] REAL, [Numerico 9] REAL, [Numerico 10] REAL, [Numerico 11] REAL, [Numerico 12] REAL, [Numerico 13] REAL, [Numerico 14] REAL, [Numerico 15] REAL, [Numerico 16] REAL, [Numerico 17] REAL, [Numerico 18] REAL, [Numerico 19] REAL, [Numerico 20] REAL, [Memo 1] TEXT, [Fecha 1] DATETIME, [Fecha 2] DATETIME, [Fecha 3] DATETIME, [Fecha 4] DATETIME, [Fecha 5] DATETIME, [Numerico 21] REAL, [Numerico 22] REAL, [Texto 21] TEXT, [Texto 22] TEXT, [Texto 23] TEXT, [Texto 24] TEXT, [Texto 25] TEXT, [Texto 26] TEXT, [Texto 27] TEXT, [Texto 28] TEXT, [Texto 29] TEXT, [Texto 30] TEXT, [Texto 31] TEXT, [Texto 32] TEXT, [Texto 33] TEXT, [Texto 34] TEXT, [Texto 35] TEXT, [Memo 2] TEXT, [Memo 3] TEXT, [Memo 4] TEXT, [Memo 5] TEXT, [Entero 1] REAL, [Entero 2] REAL, [Entero 3] REAL, [Doble 1] REAL, [Doble 2] REAL);
-- 039_Familias: los menús (Familias-Menu), sus platos (Familias-Relacion; productos.CodigoProducto, arriba) y las familias que borra EliminarFamilia
CREATE TABLE IF NOT EXISTS [Familias-Menu] (CodigoMenu INTEGER, Nombre TEXT, descripcionnumerica REAL, Posicion INTEGER, PVP REAL, Impuesto REAL, MostrarEnCaja BIT, ColorFamilia TEXT, Imagen TEXT);
CREATE TABLE IF NOT EXISTS [Familias-Relacion] (CodigoMenu INTEGER, CodigoProducto INTEGER, Nivel INTEGER);
CREATE TABLE IF NOT EXISTS tbfamilia (id_familia INTEGER);
CREATE TABLE IF NOT EXISTS tbproductosfamiliamenu (id_familia INTEGER);
-- 039_Familias, menús fast (frmMenuFast): TbFamiliasMenu, sus productos por nivel (TbFamiliasMenuItems) y familias_menu_detalle (zonas.cod/nombre y Productos.cod/PVP/tipo, arriba)
CREATE TABLE IF NOT EXISTS TbFamiliasMenu (CodFamiliamenu INTEGER, NumBotonera INTEGER, Nombre TEXT, desnumerica TEXT, Posicion INTEGER, PVP REAL, Impuesto REAL, Zona INTEGER, Color TEXT, Imagen TEXT, ArticulosPrimer TEXT, ArticulosSegundo TEXT, ArticulosPostre TEXT, NivelPrimer TEXT, NivelSegundo TEXT, NivelPostre TEXT, TIMESTAMP DATETIME);
CREATE TABLE IF NOT EXISTS TbFamiliasMenuItems (Botonera INTEGER, CodProducto INTEGER, NivelFamilia INTEGER, CodFamilia INTEGER);
CREATE TABLE IF NOT EXISTS familias_menu_detalle (cod_producto INTEGER, tipo INTEGER, cod_menu INTEGER, PRIMARY KEY (cod_producto, tipo, cod_menu));
-- 023_ListadosEstadisticasStockAgendaB: Informes y SubInformes (en Informes.accdb: las filas de los informes que muestra frmGrafico), Listado_Responsables_Stock y Caja (también en la base de informes), GastosIngresos (base principal)
CREATE TABLE IF NOT EXISTS SubInformes ([Texto 1] TEXT, [Texto 2] TEXT, [Texto 3] TEXT, [Texto 4] TEXT, [Texto 5] TEXT, [Texto 6] TEXT, [Texto 7] TEXT, [Texto 8] TEXT, [Texto 9] TEXT, [Texto 10] TEXT, [Texto 11] TEXT, [Texto 12] TEXT, [Texto 13] TEXT, [Texto 14] TEXT, [Texto 15] TEXT, [Texto 16] TEXT, [Texto 17] TEXT, [Texto 18] TEXT, [Texto 19] TEXT, [Texto 20] TEXT, [Numerico 1] REAL, [Numerico 2] REAL, [Numerico 3] REAL, [Numerico 4] REAL, [Numerico 5] REAL, [Numerico 6] REAL, [Numerico 7] REAL, [Numerico 8] REAL, [Numerico 9] REAL, [Numerico 10] REAL, [Numerico 11] REAL, [Numerico 12] REAL, [Numerico 13] REAL, [Numerico 14] REAL, [Numerico 15] REAL, [Numerico 16] REAL, [Numerico 17] REAL, [Numerico 18] REAL, [Numerico 19] REAL, [Numerico 20] REAL, [Memo 1] TEXT, [Fecha 1] DATETIME, [Fecha 2] DATETIME, [Fecha 3] DATETIME, [Fecha 4] DATETIME, [Fecha 5] DATETIME, [Numerico 21] REAL, [Numerico 22] REAL, [Texto 21] TEXT, [Texto 22] TEXT, [Texto 23] TEXT, [Texto 24] TEXT, [Texto 25] TEXT, [Texto 26] TEXT, [Texto 27] TEXT, [Texto 28] TEXT, [Texto 29] TEXT, [Texto 30] TEXT, [Texto 31] TEXT, [Texto 32] TEXT, [Texto 33] TEXT, [Texto 34] TEXT, [Texto 35] TEXT, [Memo 2] TEXT, [Memo 3] TEXT, [Memo 4] TEXT, [Memo 5] TEXT, [Entero 1] REAL, [Entero 2] REAL, [Entero 3] REAL, [Doble 1] REAL, [Doble 2] REAL);
CREATE TABLE IF NOT EXISTS Listado_Responsables_Stock (Responsable TEXT, Concepto TEXT, Servicio_Cliente TEXT, fechaCreacion TEXT, CantidadCorregida REAL, Cantidad REAL, OrdenGrupos INTEGER, NombreGrupo TEXT);
CREATE TABLE IF NOT EXISTS Caja (titulo TEXT, fecha TEXT, usuaria TEXT);
CREATE TABLE IF NOT EXISTS GastosIngresos (ID INTEGER, IngresosEnEfectivo TEXT, Nombre_Y_Fecha TEXT, Responsable TEXT, Cantidad REAL, UsuariaDesglose INTEGER, IdUsuaria INTEGER, PagadoConTarjeta BIT, Ingresar_En_Caja BIT, Grupo INTEGER, fecha DATETIME);
-- 055_DisenoTicket: TEMAS (el diseño del ticket; las líneas de la cabecera van en sus primeras columnas), empresa (y sus
-- columnas forma, impuestos y gracias, que añade al guardar), PROPINAS0 (y Configuracion.OPCION/PARAMETROS, arriba)
CREATE TABLE IF NOT EXISTS TEMAS (LINEA1 TEXT, LINEA2 TEXT, LINEA3 TEXT, LINEA4 TEXT, LINEA5 TEXT, LINEA6 TEXT, LINEA7 TEXT, LINEA8 TEXT, NOMTICKET TEXT, EMPLEADO TEXT, CLIENTE TEXT, DNI TEXT, TELEFONO TEXT, DIRECCION TEXT, POBLACION TEXT, PRECIOUNIDAD BIT, TOTTALNEFENS BIT, FORMAP TEXT, IMPUESTOSINCLUIDOS TEXT, GRACIAS TEXT, COMENTARIOFINAL TEXT, UDS TEXT, DESCRIPCION TEXT, PUNIT TEXT, TOTAL TEXT, TOTALFINAL TEXT, ENTREGA TEXT, CAMBIO TEXT, NOMIMPUESTO TEXT, BASE TEXT, CUOTA TEXT, NGENERAL TEXT, ACTIVADO BIT, DESGLOSE BIT, SUBTOTAL BIT, BARRASDESC BIT, VARIAS BIT, RECOMENDADOR1 TEXT, RECOMENDADOR2 TEXT, RECOMENDADOR3 TEXT);
CREATE TABLE IF NOT EXISTS empresa (propinae INTEGER, propinateo TEXT, CPROPINA TEXT, TicketBai TEXT, CertificadoTicketbai TEXT, ClaveTicketbai TEXT, razon TEXT, cif TEXT, CLI_PROVINCIA TEXT, CLI_POBLACI TEXT, CLI_TELEFONO TEXT, serielocal TEXT, FACTURA_ELECTRONICA TEXT, TEJECUCION TEXT, provincia TEXT);
CREATE TABLE IF NOT EXISTS PROPINAS0 (CONCEPTO TEXT, ACTIVADO BIT);
-- 042_ProductosElaborados: tablas
CREATE TABLE IF NOT EXISTS Guia_configuraciones_generales (Decimales INTEGER);
CREATE TABLE IF NOT EXISTS guia_productos (cod_producto INTEGER, nombre TEXT, precio_coste REAL, subfamilia INTEGER, orden_carta TEXT);
CREATE TABLE IF NOT EXISTS guia_ingredientes (cod_ingrediente INTEGER, cod_producto INTEGER, unidades REAL, precio_coste REAL);
CREATE TABLE IF NOT EXISTS guia_clasificacion (cod_clasificacion INTEGER, impuesto REAL);
CREATE TABLE IF NOT EXISTS Guia_familias (codigo_fam INTEGER, familia TEXT, imagen TEXT, color TEXT, Abreviatura TEXT);
CREATE TABLE IF NOT EXISTS Guia_zonas (codigo_zona INTEGER, zona TEXT);
CREATE TABLE IF NOT EXISTS productos_elaborados (codigoproducto INTEGER, nombreproducto TEXT, coste REAL, impuesto REAL, pvp REAL, descripcion TEXT, posicion_pantalla INTEGER, id_zona INTEGER, tipo_producto INTEGER, mostrar_caja BIT, codigofamilia INTEGER, campo11 TEXT, campo12 TEXT, campo13 TEXT, campo14 TEXT, campo15 TEXT, color TEXT, campo17 TEXT, campo18 TEXT, imagen TEXT);
CREATE TABLE IF NOT EXISTS familias (codigofamilia INTEGER, nombrefamilias TEXT);
CREATE TABLE IF NOT EXISTS D_PRODUCTOS (Cod INTEGER, precio_cos REAL);
CREATE TABLE IF NOT EXISTS D_PRODUCTOS_ELABORADOS (cod_producto INTEGER, cod_ingrediente INTEGER, cantidad_usandose REAL);
CREATE TABLE IF NOT EXISTS ARTICULOS ([pero_elab_auto] INTEGER, Codigo TEXT, Ean TEXT, Isbn TEXT, Stock REAL, Pres_siva REAL, Pres_civa REAL, PVP REAL, Porc_IVA REAL, Marca TEXT, Modelo TEXT, Referencia TEXT, Tipo INTEGER, [6] TEXT, [9] REAL, [12] REAL, [13] REAL, [14] REAL, [15] TEXT, [16] TEXT, [32] INTEGER, [36] INTEGER, [37] TEXT, [38] TEXT, [41] TEXT, [47] INTEGER, [48] TEXT, [65] TEXT, [66] TEXT, [69] TEXT, [73] TEXT, [74] TEXT, [75] INTEGER, [306] INTEGER, nombre TEXT, pvp_iva REAL, familia TEXT, codfamilia INTEGER);
CREATE TABLE IF NOT EXISTS PRO_ELA_DEFAULT_INGREDIENTES_ARTICULO (pero_elab_auto INTEGER, CodigoIngrediente INTEGER, Cantidad REAL);
CREATE TABLE IF NOT EXISTS FAMILIAS_ARTICULO (F7 INTEGER, F1 INTEGER, F2 INTEGER);
-- 047_SMS
CREATE TABLE IF NOT EXISTS Remitente (Display TEXT, Lon INTEGER, Address TEXT, Nombre TEXT, TIMESTAMP DATETIME);
CREATE TABLE IF NOT EXISTS Descriptor_SMS (Remitente TEXT, Codcliente INTEGER);
CREATE TABLE IF NOT EXISTS tbempresas (cif TEXT, remitente TEXT, email TEXT, tfno TEXT, creditosTotal INTEGER, nmsgEx INTEGER);
CREATE TABLE IF NOT EXISTS Parametros_SMS (Long_TFNO_Prefijo_Pais INTEGER, CREDITOS INTEGER, Contacto TEXT, Codigo_idioma TEXT);
CREATE TABLE IF NOT EXISTS SMS_DATOSDINAMICOS (clave TEXT, valor TEXT, PAIS_NOMBRE TEXT);
CREATE TABLE IF NOT EXISTS SMS_RELACIONPAISES (PAIS_CODIGOPAIS TEXT, PAIS_NOMBRE TEXT, PAIS_PREFIJOPAIS TEXT, PAIS_ORDEN INTEGER);
CREATE TABLE IF NOT EXISTS Envios (idEnvio INTEGER PRIMARY KEY, fechaHora DATETIME, Id INTEGER, [Envio#] TEXT, Nombre TEXT, Cantidad REAL, Pres_siva REAL, Observaciones TEXT, Fecha_env DATETIME);
CREATE TABLE IF NOT EXISTS citas (IdCita INTEGER PRIMARY KEY);
-- 060_Configuracion (configuración general): datos de la empresa y modos de facturación, claves de configuración, identificación fiscal regional, contraseña y contrato
CREATE TABLE IF NOT EXISTS ConfiguracionEmpresa (DiNom TEXT, DiDir TEXT, DiPob TEXT, DiPro TEXT, DiCP TEXT, DiCif TEXT, DiTel TEXT, DiEmail TEXT, EmpLogo TEXT, CaNume INTEGER, CaFNor INTEGER, CaFAlb INTEGER, CaVInc INTEGER, CaClav INTEGER, CaEspDinDep INTEGER, PolPrivacidad INTEGER);
CREATE TABLE IF NOT EXISTS ConfiguracionClaves (Clave TEXT, ValBool INTEGER, ValEnt INTEGER, ValEnt1 INTEGER, Descripcion TEXT);
CREATE TABLE IF NOT EXISTS IdentificacionFiscal (nomId TEXT, regimen TEXT);
-- 020_Caja: ventas abiertas de la caja, cabeceras de las facturas cerradas (número de venta y de factura, cliente y forma de pago), observaciones de cocina predefinidas y preferencias de la caja de restaurante
CREATE TABLE IF NOT EXISTS MovimAbiertos (NumVenta INTEGER, Intro TEXT, Nombre TEXT, baseImp REAL, codAlmacen INTEGER, Venta_Multiple INTEGER, Terminal TEXT);
CREATE TABLE IF NOT EXISTS facturas_cabecera (Cab_NumFactura INTEGER, Cab_NumVenta INTEGER, Cab_FechaFactura DATETIME, Cab_CodCliente INTEGER, Cab_FormaPago TEXT);
CREATE TABLE IF NOT EXISTS ObservacionesVenta (indice_observacionVta INTEGER, descobja_observacionVta TEXT, indice_descuento_importe REAL);
CREATE TABLE IF NOT EXISTS PREFERENCIAS (FOTO_FONDO TEXT, ABRIR_CAJON_TICKET TEXT);
CREATE TABLE IF NOT EXISTS FORMAS_PAGO (ID INTEGER, NUMERO_ORDEN INTEGER, VALOR INTEGER, DESCRIPCION TEXT, FVENCIMIENTO DATETIME, ESTADO INTEGER, NOMBRE TEXT, ESTONACIONAL BIT, COLOR INTEGER, ESTARJETA BIT, clave TEXT);
-- 038_CajaCopas (sus mesas de cada salón son filas de NUMEROS, con sus columnas añadidas): líneas de la cuenta de una mesa (Temporal_Ventas), nombres de mesa, direcciones de clientes, acceso de las aplicaciones
CREATE TABLE IF NOT EXISTS Temporal_Ventas (ID INTEGER PRIMARY KEY, NumFactura INTEGER, Tecla TEXT, Referencia TEXT, Nombre TEXT, Cantidad REAL, Unidades REAL, PVPBase REAL, PVPIva REAL, Descuento REAL, Estado INTEGER, Posicion INTEGER, Posicion_P INTEGER, Seccion TEXT, TipoIva REAL, TotalB REAL, TotalL REAL, baseI REAL, ivaI REAL, iva REAL, comensal INTEGER, tarifa INTEGER);
CREATE TABLE IF NOT EXISTS Nombres_Mesas (NOMBRE TEXT);
CREATE TABLE IF NOT EXISTS clientes_direcciones (cliente_direccion_codigo INTEGER, direccion TEXT, numero TEXT, piso TEXT, puerta TEXT, cp TEXT, poblacion TEXT, provincia TEXT);
CREATE TABLE IF NOT EXISTS ACCESSOS_APPS (USUARIO TEXT, RELACION_IDTIPO_APP INTEGER, SIN_ACCESO_APP INTEGER, NO_TIENE_ACCESO_CAJA_ENTRADA TEXT, FECHA_RESERVA DATETIME, Fecha_Grabacion DATETIME);
-- 005_ConexionAndroid (comandas de cocina y barra): zonas de cada terminal, líneas del pedido, copias y envíos al visor de cocina
CREATE TABLE IF NOT EXISTS terminales_ls (codigo TEXT, codzona INTEGER, zona5 TEXT, cantzona5 INTEGER, servirys5 INTEGER, apunte TEXT);
CREATE TABLE IF NOT EXISTS pedidos (numpedido INTEGER, codzona INTEGER, codarticulo TEXT, cantidad REAL, cantenviada REAL, enviada INTEGER);
CREATE TABLE IF NOT EXISTS cocinas (copiaspedido INTEGER, copiasbarra INTEGER);
CREATE TABLE IF NOT EXISTS envios_cocina (id INTEGER, idventa INTEGER, nomcamarero TEXT, hora TEXT, empleado TEXT, fechahora TEXT, idmesacamarero INTEGER, nomzona TEXT, teclas INTEGER, indice INTEGER, impreso INTEGER, tecla1 TEXT, tecla2 TEXT);
CREATE TABLE IF NOT EXISTS lineas_envios_cocina (idenvio INTEGER, codigo TEXT, nomzona TEXT, unidades REAL, idventa INTEGER, idlinea INTEGER, idzona INTEGER, tipo_iva INTEGER);
-- 065_FacturacionElectronicaPV (y 007): emisor VeriFactu (frmDatosVF), consentimiento, facturas enviadas, eventos, terminales
CREATE TABLE IF NOT EXISTS bd_facturacion (id INTEGER, nombre TEXT, tipo TEXT, numero_id TEXT, serie TEXT, ID_usuario_hacienda TEXT, nombre_certificado TEXT, clave_certificado TEXT, pais TEXT, updated TEXT, Maquina INTEGER, online BIT);
CREATE TABLE IF NOT EXISTS ConsentimientoVeriFactu (Fecha DATETIME);
CREATE TABLE IF NOT EXISTS FacturasGeneradas (RUC TEXT, Firma TEXT, Verifactu_Consentimiento TEXT, Terminal INTEGER, Fecha DATETIME);
CREATE TABLE IF NOT EXISTS EventosVF (Tipo TEXT, Fecha DATETIME, Programa TEXT, Terminal TEXT);
CREATE TABLE IF NOT EXISTS Z_Licencia_Terminales (DiscoDuro TEXT, Terminal INTEGER);
CREATE TABLE IF NOT EXISTS licencias_dominios (dominio TEXT, fecha_caducidad TEXT);
CREATE TABLE IF NOT EXISTS DETFACTURAS (NUMFACTURA INTEGER, TIPOUNIDAD INTEGER, TIPOPRODUCTO INTEGER, TIPOPVP INTEGER, CANTIDAD REAL, PRODUCTO INTEGER, CODIGO INTEGER, PRECIO REAL, NOSUMARALAVENTA INTEGER, BONO INTEGER, ABONO INTEGER, IMAGEN TEXT, TIPOIVA REAL, TIPORE REAL, FAMILIA INTEGER, SUBFAMILIA INTEGER);
CREATE TABLE IF NOT EXISTS DETFACTURAS_RECT (NUMFACTURAREAL INTEGER, NUMFACTURA INTEGER, TIPOUNIDAD INTEGER, TIPOPRODUCTO INTEGER, TIPOPVP INTEGER, CANTIDAD REAL, PRODUCTO INTEGER, CODIGO INTEGER, PRECIO REAL, NOSUMARALAVENTA INTEGER, BONO INTEGER, ABONO INTEGER, IMAGEN TEXT, IMPUESTOS REAL, TIPORE REAL, FAMILIA INTEGER, SUBFAMILIA INTEGER, REMARK TEXT);
CREATE TABLE IF NOT EXISTS traduccionesPT (id INTEGER, texto TEXT);
CREATE TABLE IF NOT EXISTS NUMEROS (TABLA TEXT, IDENTIFICADOR INTEGER, num INTEGER, nombre TEXT, codigo INTEGER, cuenta TEXT, color INTEGER, numcomensales INTEGER, Salon INTEGER);
CREATE TABLE IF NOT EXISTS SEMAFOROS (TIPO TEXT, ESTADO INTEGER, TIMESTAMP DATETIME);
CREATE TABLE IF NOT EXISTS CABFACTURAS_RECT (NUMERO INTEGER, NUMFACTURA INTEGER, FECHA DATETIME, CLIENTE INTEGER, DESCUENTO REAL, RECARGO REAL, NUMTICKET INTEGER, ENTREGACHEQUE REAL, ENTREGATOTAL REAL, ENTREGACREDITO REAL, ENTREGA REAL, NUMVENTA INTEGER, CODVENDEDOR INTEGER, ENTREGATARJETA REAL, IMPUESTOS REAL, BASEIMPONIBLE REAL, NOFISCAL INTEGER, TARJETACREDITO TEXT, CLIENTEEVENTUAL TEXT, COBRADA INTEGER, ABONADA INTEGER, FACTURARECTIFICATIVA INTEGER, identificador_TPV TEXT);
CREATE TABLE IF NOT EXISTS facturas_electronicas (numrel INTEGER, numfactu INTEGER, tipofactu INTEGER, estado TEXT, idfactura INTEGER, codigo_qr TEXT, url_qr TEXT);
CREATE TABLE IF NOT EXISTS anuladas_electronicas (numfacutu INTEGER, estado TEXT, estadorec TEXT);
-- 045_Clinicas: ciclos de fertilidad (historia y ciclos de cada paciente), análisis corporal (analisi), tratamientos (cabecera y líneas), fotos del seguimiento, diagnósticos
CREATE TABLE IF NOT EXISTS ClientesHC_ClinicaCiclos (NroRegCliente INTEGER, cNumCita TEXT, cNumPreinsc TEXT, cCodPreinsc TEXT, dFechaCita DATETIME);
CREATE TABLE IF NOT EXISTS ClientesCICLOS_ClinicaCiclos (NroRegCliente INTEGER, cCodCiclo TEXT, dFechaCiclo DATETIME, cMesCiclo TEXT, cTratPlanificado TEXT, cMetodoPlanificado TEXT, nCiclosAnt INTEGER, cFechaEmbarazo TEXT, cFechaEmbrAbor TEXT, cObservCiclo TEXT, lPrimerCiclo INTEGER DEFAULT 0, lCicloCancelado INTEGER DEFAULT 0, cFechaEnvioPlan TEXT, dFechaCita TEXT, cHoraCita TEXT, lAproxFUM INTEGER DEFAULT 0, lFurEstablecimiento INTEGER DEFAULT 0, lProgMetodoCiclo INTEGER DEFAULT 0, lConEspecimen INTEGER DEFAULT 0, nAspermaMuestra INTEGER DEFAULT 0, nConcSpermatica INTEGER DEFAULT 0, lPrimigTransfer INTEGER DEFAULT 0, lNoPresDifConcep INTEGER DEFAULT 0, lUnica_intentoCambiarUT INTEGER DEFAULT 0, lUnicoEmbrion INTEGER DEFAULT 0, lEn_UnicoEmbrionEsViable INTEGER DEFAULT 0, lCongeloEmbrion INTEGER DEFAULT 0, lTransfDeEmbrCongel INTEGER DEFAULT 0, lCongelo_Menos3_Emr INTEGER DEFAULT 0, lCongelo_Mas3_Emr INTEGER DEFAULT 0, lTransfPreEmbrionDia3 INTEGER DEFAULT 0, lTransfPreEmbrionDia5 INTEGER DEFAULT 0, lMas10Cel_Emrbrion INTEGER DEFAULT 0, lIndicReceHCG INTEGER DEFAULT 0, lEstudioEcografico INTEGER DEFAULT 0, nConsecutCicloHC INTEGER);
CREATE TABLE IF NOT EXISTS TratamientosCabecera (titClinica INTEGER, titCodPaciente INTEGER, titID INTEGER, titNombre TEXT, titFecha DATETIME);
CREATE TABLE IF NOT EXISTS TratamientosLineas (titClinica INTEGER, titCodPaciente INTEGER, titNumero INTEGER, titLinea INTEGER, titID INTEGER, titNumHistoria TEXT, titFac DOUBLE, titDescuento DOUBLE, titTipoDcto BIT DEFAULT 0, titFecha DATETIME, titFecha2 DATETIME, titNombre TEXT, titDescrip TEXT, titFac_IVA BIT DEFAULT 0, titFac_Reg BIT DEFAULT 0, titEmitida BIT DEFAULT 0, titPagada BIT DEFAULT 0, titppto TEXT, titPrecio DOUBLE);
CREATE TABLE IF NOT EXISTS Pacientes_Plantaciones_Tratamientos (Unidades TEXT, Diente TEXT, Comentarios TEXT, Descuento BIT, FecIng DATETIME, FecIni DATETIME, Expediente TEXT, NumExp TEXT, BuscaExp BIT, BuscaNombre BIT, BuscaApellido1 BIT, BuscaApellido2 BIT, Tratamiento TEXT, ID INTEGER, UsuarioIng INTEGER, IDPresup INTEGER);
CREATE TABLE IF NOT EXISTS clientes_fotos (idfoto INTEGER, idcliente INTEGER, NombreFoto TEXT, Descripcion TEXT, fecha DATETIME);
CREATE TABLE IF NOT EXISTS Fotos (id_foto INTEGER PRIMARY KEY AUTOINCREMENT, id_paciente INTEGER, fec_foto DATETIME, titulo_foto TEXT, path_foto TEXT, comentarios_foto TEXT);
CREATE TABLE IF NOT EXISTS analisi (idanalisi INTEGER, idcliente INTEGER, peso TEXT, talla TEXT, IMC TEXT, PG TEXT, GV TEXT, PAMD TEXT, pams TEXT, PASI TEXT, pasd TEXT, gd TEXT, gi TEXT, bd TEXT, bi TEXT, ppantorrilla TEXT, cc TEXT, cex TEXT, cp TEXT, ci TEXT, global TEXT, TBP TEXT, TMB TEXT, vfat TEXT, ph TEXT, ppierna TEXT, valc TEXT, pmuscular TEXT, altura_silla TEXT, t_mes TEXT, t_m_agua TEXT, t_m_proteinas TEXT, t_m_minerales TEXT, edad_metabolica_exacta TEXT, grasa_visceral TEXT, dieta_equilibrada BIT, explicado_uso BIT, ck_platoh BIT, ck_platosf BIT, ck_platoproteina BIT, ck_fruta BIT, ck_picar BIT, ck_bocadillo BIT, ck_aceite BIT, ck_pfecha BIT, ck_pgramos BIT, fa_proteinas BIT, fa_cabohidratos BIT, fecha_analisis TEXT, fecha_visita TEXT, e_metabolica BIT, m_adiposa BIT, sarcopenica BIT, m_subcutanea BIT, t_corta TEXT, t_larga TEXT);
CREATE TABLE IF NOT EXISTS Diagnosticos (idDiagnostico INTEGER PRIMARY KEY AUTOINCREMENT, idcliente INTEGER, Fecha DATETIME, Campo1 TEXT, Campo2 TEXT, Campo3 TEXT, Campo4 TEXT, Campo5 TEXT, Campo6 TEXT, Campo7 TEXT, Campo8 TEXT, Campo9 TEXT, Campo10 TEXT, Campo11 TEXT, Campo12 TEXT, Campo13 TEXT, Campo14 TEXT, Campo15 TEXT, Campo16 TEXT, Campo17 TEXT, Campo18 TEXT, Campo19 TEXT);
CREATE TABLE IF NOT EXISTS PlantillasTPV (Historial BIT, Diagnosticos BIT, TCorporal BIT, TFacial BIT, AnalisisCorporal BIT, AnalisisFacial BIT, Ciclos BIT);
CREATE TABLE IF NOT EXISTS TBL_TABLAPROTOCOLOFACIAL (IDHistoriaClinica INTEGER PRIMARY KEY AUTOINCREMENT, ID_Cliente INTEGER, FechaTablaProtocolo DATETIME, Jjuventud4 INTEGER DEFAULT 0, Jojos4 INTEGER DEFAULT 0, JojosLeftv4 INTEGER DEFAULT 0, JojosAbreCierra4 INTEGER DEFAULT 0, JMucos21 INTEGER DEFAULT 0, FRostro1 INTEGER DEFAULT 0, Jnnariz5 BIT DEFAULT 0, Jnnariz552 BIT DEFAULT 0, Jnnariz554 BIT DEFAULT 0, Jnnariz55554 BIT DEFAULT 0, Jnnariz555 BIT DEFAULT 0, Jnnariz555543 BIT DEFAULT 0, Jnnariz54 BIT DEFAULT 0, Jnnariz52 BIT DEFAULT 0, Jnnariz53 BIT DEFAULT 0, Jnnariz55 BIT DEFAULT 0, Jnnariz5542 BIT DEFAULT 0, Jnnariz5541 BIT DEFAULT 0, Jnnariz551 BIT DEFAULT 0, Jnnariz553 BIT DEFAULT 0, Ojosbolsas4 BIT DEFAULT 0, Ojostriste4 BIT DEFAULT 0, Ojosbolsas42 BIT DEFAULT 0, JojosArriba2 BIT DEFAULT 0, OjosPiel4 BIT DEFAULT 0, OjosAbajo4 BIT DEFAULT 0, Ojossubirbajar4 BIT DEFAULT 0, Ojospromedio4 BIT DEFAULT 0);
CREATE TABLE IF NOT EXISTS tiendas (idtienda INTEGER, ConteoCajas TEXT);
CREATE TABLE IF NOT EXISTS ImprimirContrato (imprimirContra TEXT, Contrato_Confidencialidad TEXT, empresa TEXT, direccion TEXT, TIMESTAMP DATETIME);
CREATE TABLE IF NOT EXISTS semillas (passwd TEXT, TIMESTAMP DATETIME);
CREATE VIEW IF NOT EXISTS gri_semillas AS SELECT * FROM semillas;
CREATE TABLE IF NOT EXISTS changePW (fechaNacimiento TEXT, apellidoMadre TEXT, TIMESTAMP DATETIME);
CREATE TABLE IF NOT EXISTS Migracion (EstadoMigracion TEXT, DatoMigracion TEXT);
CREATE TABLE IF NOT EXISTS Configuracion_Inicial (codigo TEXT, idTipoDocumento INTEGER);
-- 005_ConexionAndroid (comandas de cocina y barra): zonas de cada terminal, líneas del pedido, copias y envíos al visor de cocina
-- 040_Productos (la ficha de productos de restaurante, frmPrincipal): configuración, productos y familias de la lista, zonas, proveedores, ficha del producto, su tarifa y familia, datos de Costa Rica, ingredientes y la búsqueda (producto, con Impuestos arriba)
CREATE TABLE IF NOT EXISTS table_configuraciones (TPV_Decimales INTEGER, descripcion TEXT);
CREATE TABLE IF NOT EXISTS Pre_productos (id INTEGER, Nombre TEXT, pvp REAL, iva TEXT, stock_actual REAL, Idfamilia INTEGER);
CREATE TABLE IF NOT EXISTS Pre_familias (id INTEGER, Nombre TEXT);
CREATE TABLE IF NOT EXISTS Table_zonas (Id INTEGER, Descripcion TEXT, FotoComplementaria TEXT, ColorFamilia INTEGER);
CREATE TABLE IF NOT EXISTS pro_TrabajadorxProveedores (Id INTEGER, [Nombre físico] TEXT);
CREATE TABLE IF NOT EXISTS T_PRODUCTOS (ID INTEGER, AS_TIPOVENTA INTEGER, ZONASDECLIENTE INTEGER, CAJAREGISTRADORA BIT, PROVEEDOR TEXT, AS_CODIGOPROVEEDOR INTEGER, Descripcion_Producto TEXT, Codigo_de_Barras TEXT, Precio_de_Coste REAL, Impuesto_Repercutido REAL, Precio_de_Venta REAL, Descripcion TEXT, Posicion_en_Pantalla INTEGER, Stock_Actual REAL, Stock_Minimo REAL, Unidades_de_Media TEXT, COLOR INTEGER, [IMAGEN PRODUCTO] TEXT);
CREATE TABLE IF NOT EXISTS T_TARIFASDEARTICULOS (CODIGO INTEGER, COD_TARIFA_FAMILIA INTEGER, DESCRIPCION TEXT);
CREATE TABLE IF NOT EXISTS T_TARIFASDEARTICULOS_FAMILIAS (AS_CODIGOFAMILIA INTEGER, DESCRIPCION TEXT);
CREATE TABLE IF NOT EXISTS T_PRODUCTOS_FacturacionElectronica (AS_CODPRODUCTO INTEGER, AS_TIPOCR TEXT, AS_CODTIPOIMPUESTO TEXT, AS_CODIGOCABYS TEXT, AS_CODTARIFAIMPUESTO TEXT);
CREATE TABLE IF NOT EXISTS pre_ingredientes (Id INTEGER, Nombre TEXT);
CREATE TABLE IF NOT EXISTS pre_ingredientesxcentros (idingrediente INTEGER, tv_modifica REAL, stock_actual REAL);
CREATE TABLE IF NOT EXISTS producto (id INTEGER, nombre TEXT, termino_corto TEXT, id_impuesto INTEGER, incremento_precio REAL, ingredientes INTEGER, codigo_bus INTEGER);
CREATE TABLE IF NOT EXISTS Factura_Temp (TIPO_DOC TEXT, SERIE_DOC TEXT, FACTURA INTEGER, LINEA INTEGER, CODIGO_EMPLEADO TEXT, TIPO_ITEM TEXT, CODIGO TEXT, RELLENO1 REAL, RELLENO2 REAL, TALLA TEXT, CANTIDAD_VENDIDA REAL, TIPO_IVA REAL, BASE REAL, PORCEN_DTO REAL, IMPORTE_DTO REAL, APLICAR_DTO TEXT, PVP_UNIDAD REAL, COSTE_UNITARIO REAL, PRECIO_FINAL REAL, PORCENTAJE_IVA REAL, PRECIO_SIN_IVA REAL, CUOTA_IVA REAL, TOTAL_TARIFA REAL, TOTAL_IVA REAL, TOTAL_SIN_IVA REAL, FECHA TEXT, HORA TEXT, ALMACEN TEXT, TIPO_TARIFA TEXT, IMPORTE_BASE REAL, PORCENTAJE_RE REAL, CUOTA_RE REAL, RELLENO3 REAL, RELLENO4 REAL, PORCENTAJE_IRPF REAL, PVP_CON_IVA_UNIDAD REAL, PRECIO_SIN_DTO REAL, CUOTA_IRPF REAL, TOTAL_CON_IVA REAL, CUENTA TEXT);
CREATE TABLE IF NOT EXISTS T_Tallas_color (Cod_Producto INTEGER, Codigo TEXT, Talla INTEGER, Color INTEGER, FABRICANDO REAL, Stock REAL, PVU REAL, Datos_Extendidos TEXT, entregado_Almacen REAL, V_Unidades REAL);
CREATE TABLE IF NOT EXISTS T_colores (COD_Color INTEGER, Color TEXT, Color_ole TEXT, activo INTEGER, cod_producto INTEGER);
CREATE TABLE IF NOT EXISTS arc_gestion_compras (par_cod_empresa INTEGER, par_f_prev_llegada DATETIME, PAR_NUm_bultos REAL);
CREATE TABLE IF NOT EXISTS FormasDePago (codigo_forma_pago INTEGER, nombre_forma_pago TEXT, descripcion TEXT, PathImagen TEXT, fuente TEXT, BackColor TEXT, activo INTEGER);
CREATE TABLE IF NOT EXISTS Cajas (codigo_caja INTEGER, fecha_cierre_caja TEXT);
CREATE TABLE IF NOT EXISTS Ventas_Cerradas (NumVenta INTEGER, NumFactura INTEGER, EsBoleta BIT, Fecha TEXT, FormaPago TEXT);
CREATE TABLE IF NOT EXISTS Deudas (CodCliente INTEGER, Importe REAL, Pagado REAL);
CREATE TABLE IF NOT EXISTS Monedas (Terminal TEXT, Simbolo TEXT, Decimales INTEGER);
CREATE TABLE IF NOT EXISTS venta (Cerrado TEXT, Devuelto TEXT, Abono TEXT, primerEstado TEXT, Pagado INTEGER, usuarioID TEXT, Desarrollo TEXT);
CREATE TABLE IF NOT EXISTS Promociones_Compartidas (CodEmpleado INTEGER, porcentajeComision REAL);
-- 040_Productos (importación SINLI, catálogo LIBROS): los libros, sus autores y sus editoriales (los cambios de precio CAMPRE van a Productos, arriba)
CREATE TABLE IF NOT EXISTS Libros (Codigo INTEGER, Isbn10 TEXT, Isbn13 TEXT, Ean TEXT, Titulo TEXT, Seccion INTEGER, Proveedor INTEGER, Pvp REAL, Iva REAL, Tipo TEXT, FechaPublicacion DATETIME, Referencia TEXT, NumPaginas INTEGER, Encuadernacion TEXT, Sinopsis TEXT, Autor INTEGER, Editorial INTEGER, Eliminado BIT, FechaInstalacion DATETIME, TIMESTAMP DATETIME);
CREATE TABLE IF NOT EXISTS Autores (Codigo INTEGER, Nombre TEXT, Apellidos TEXT);
CREATE TABLE IF NOT EXISTS Editoriales (Codigo INTEGER, Nombre TEXT);
-- 038_CajaCopas (sus mesas de cada salón son filas de NUMEROS, con sus columnas añadidas): líneas de la cuenta de una mesa (Temporal_Ventas), nombres de mesa, direcciones de clientes, acceso de las aplicaciones
-- 047_SMS (listas de clientes y gráfico de envíos): deudas y genéricos (F_WEB_CLTES_DDP), bonos que caducan (F_WEB_Bonos,
-- T_Datos; F_RMDM_Ult_Dias es una función del sustituto de datos), promociones (Parámetros, Seguimiento_Clientes y las
-- tablas de sus filtros), con las columnas que lee la lista de clientes (telefono1, nombre, apellidos); la tabla del
-- gráfico, [Consultas estadísticas], va en Configuracion.mdb
CREATE TABLE IF NOT EXISTS F_WEB_CLTES_DDP (clnt_codi INTEGER, clnt_nomb TEXT, clnt_mail1 TEXT, clnt_mail2 TEXT, tcon_nomb TEXT, ficha_pre TEXT, Compras REAL, telefono1 TEXT);
CREATE TABLE IF NOT EXISTS F_WEB_Bonos (clnt_codi INTEGER, FECH_CADU DATETIME, Activo BIT);
CREATE TABLE IF NOT EXISTS T_Datos (lenguaje TEXT, fecha_visita_precupa_des DATETIME, FECH_CADU DATETIME, ficha_pre TEXT);
CREATE TABLE IF NOT EXISTS Parámetros (NumDigitosCodPostal INTEGER);
CREATE TABLE IF NOT EXISTS Seguimiento_Clientes (clientId INTEGER, Código_Postal TEXT, nombre TEXT, apellidos TEXT, telefono1 TEXT);
CREATE TABLE IF NOT EXISTS SeguimientoClientes_PromosClientes (clientId INTEGER);
CREATE TABLE IF NOT EXISTS Albaranes (clientId INTEGER, FechaAlbaran DATETIME, totalPedido REAL);
CREATE TABLE IF NOT EXISTS Seguimiento_Actividades (clientId INTEGER, fecha DATETIME);
CREATE TABLE IF NOT EXISTS [Consultas estadísticas] (Id INTEGER PRIMARY KEY, Mes TEXT, [Número de sms] INTEGER, titulo TEXT);
