-- Esquema de la base de datos de la suite, en el dialecto de SQLite (a través del sustituto de datos,
-- stubs/SimuladorDatos). El programa de arranque y las pruebas crean una base nueva ejecutando este fichero
-- entero con una sola OleDbCommand (ExecuteNonQuery ejecuta cada sentencia). Cada parte añade aquí, detrás de
-- una línea "-- NNN_Nombre: tablas", las tablas que tocan sus trabajos (CREATE TABLE IF NOT EXISTS, con las
-- columnas y tipos que usa su SQL: TEXT, INTEGER, REAL, DATETIME, BLOB; BIT para Sí/No).

-- 066_Servicios: servicios, seccion_servicios, subseccion_servicios, datosconfiguracion, empleados, permisos_empleados, ADN_incidencias_sin_tratar
CREATE TABLE IF NOT EXISTS servicios (ID INTEGER, idServicio INTEGER, codigoPersonalizado TEXT, descripcion TEXT, precio REAL, coste REAL, impuesto REAL, observaciones TEXT, idSeccion INTEGER, idSubSeccion INTEGER, activo BIT, backColor INTEGER, imagen TEXT, ojo INTEGER, tienda INTEGER);
CREATE TABLE IF NOT EXISTS seccion_servicios (CODIGO INTEGER, SECCION TEXT, idcliente INTEGER, tienda INTEGER);
CREATE TABLE IF NOT EXISTS subseccion_servicios (CODIGO INTEGER, SUBSECCION TEXT, SECCION INTEGER, idcliente INTEGER, tienda INTEGER);
CREATE TABLE IF NOT EXISTS datosconfiguracion (tienda INTEGER, numerodedecimales INTEGER);
CREATE TABLE IF NOT EXISTS empleados (codigo INTEGER, disco_duró TEXT, idcliente INTEGER, tienda INTEGER, cod_empleado INTEGER, nombre_empleado TEXT, apellido_empleado TEXT, nif TEXT, direccion TEXT, poblacion TEXT, provincia TEXT, cod_postal TEXT, telefono TEXT, movil TEXT, mail TEXT, ss TEXT, observaciones TEXT, banco TEXT, cuenta TEXT, archivo_foto TEXT, color_boton_fondo INTEGER, repartidor INTEGER, control_horario INTEGER, acceso_total INTEGER, datadeleted BIT);
CREATE TABLE IF NOT EXISTS permisos_empleados (codigo_empleado TEXT, modulo TEXT, formulario TEXT, permiso TEXT);
CREATE TABLE IF NOT EXISTS ADN_incidencias_sin_tratar (FECHA TEXT, HORA TEXT, TIPO_INCIDENCIA TEXT, TABLA TEXT, CONDICION TEXT);

-- 015_Genero: generos, MigracionBD, TConfig_colores (la lee Colorear de 012 al abrir la ventana)
CREATE TABLE IF NOT EXISTS generos (Codigo INTEGER, Nombre TEXT, datadeleted BIT, tienda TEXT, TIMESTAMP DATETIME);
CREATE TABLE IF NOT EXISTS MigracionBD (opcion TEXT, destino TEXT);
CREATE TABLE IF NOT EXISTS TConfig_colores (Formulario TEXT, Componente TEXT, Programa TEXT);

-- 011_ComprobacionesCaja: Fichas, Productos, Tarifas, ModoPago, Config, Lenguage, TEstadoMCarpetas y TMCarpetas (las de [arch_empresa] que usa Colorear de 012 al abrir la ventana; y servicios.ID, arriba)
CREATE TABLE IF NOT EXISTS Fichas (ID INTEGER, TABLA INTEGER);
CREATE TABLE IF NOT EXISTS Productos (ID INTEGER);
CREATE TABLE IF NOT EXISTS Tarifas (ID INTEGER);
CREATE TABLE IF NOT EXISTS ModoPago (ID INTEGER);
CREATE TABLE IF NOT EXISTS Config (Disco2 TEXT, Acceso TEXT, Resolucion_Ancho_Actual INTEGER, Resolucion_Alto_Actual INTEGER);
CREATE TABLE IF NOT EXISTS Lenguage (Lenguage TEXT);
CREATE TABLE IF NOT EXISTS TEstadoMCarpetas (idform TEXT);
CREATE TABLE IF NOT EXISTS TMCarpetas (cod_mcbm INTEGER, NombreCarpeta TEXT, Orden INTEGER, Visible BIT);

-- 006_EnvioCarta: Configuracion, PLANTILLAS_CONFIGURACION, REGISTRO_CORREOS
CREATE TABLE IF NOT EXISTS Configuracion (ID_Configuracion INTEGER, CorreosDisponibles INTEGER, CorreosEnviados INTEGER, tradFormularios TEXT);
CREATE TABLE IF NOT EXISTS PLANTILLAS_CONFIGURACION (NOMBRE_PLANTILLA TEXT, imagen_unica INTEGER, FECHA TEXT, img1 TEXT);
CREATE TABLE IF NOT EXISTS REGISTRO_CORREOS (contador INTEGER, remitente TEXT, destinatario TEXT, asunto TEXT, mensaje TEXT, fecha TEXT, hora TEXT, estado INTEGER, cliente INTEGER, tipo TEXT);
