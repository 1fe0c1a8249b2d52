-- Esquema de la base de datos de la suite, en el dialecto de SQLite (a través del sustituto de datos,
-- stubs/SimuladorDatos). El programa de arranque y las pruebas crean una base nueva ejecutando este fichero
-- entero con una sola OleDbCommand (ExecuteNonQuery ejecuta cada sentencia). Cada parte añade aquí, detrás de
-- una línea "-- NNN_Nombre: tablas", las tablas que tocan sus trabajos (CREATE TABLE IF NOT EXISTS, con las
-- columnas y tipos que usa su SQL: TEXT, INTEGER, REAL, DATETIME, BLOB; BIT para Sí/No).

-- 066_Servicios: servicios, seccion_servicios, subseccion_servicios, datosconfiguracion, empleados, permisos_empleados, ADN_incidencias_sin_tratar
CREATE TABLE IF NOT EXISTS servicios (idServicio INTEGER, codigoPersonalizado TEXT, descripcion TEXT, precio REAL, coste REAL, impuesto REAL, observaciones TEXT, idSeccion INTEGER, idSubSeccion INTEGER, activo BIT, backColor INTEGER, imagen TEXT, ojo INTEGER, tienda INTEGER);
CREATE TABLE IF NOT EXISTS seccion_servicios (CODIGO INTEGER, SECCION TEXT, idcliente INTEGER, tienda INTEGER);
CREATE TABLE IF NOT EXISTS subseccion_servicios (CODIGO INTEGER, SUBSECCION TEXT, SECCION INTEGER, idcliente INTEGER, tienda INTEGER);
CREATE TABLE IF NOT EXISTS datosconfiguracion (tienda INTEGER, numerodedecimales INTEGER);
CREATE TABLE IF NOT EXISTS empleados (codigo INTEGER, disco_duró TEXT, idcliente INTEGER, tienda INTEGER);
CREATE TABLE IF NOT EXISTS permisos_empleados (codigo_empleado TEXT, modulo TEXT, formulario TEXT, permiso TEXT);
CREATE TABLE IF NOT EXISTS ADN_incidencias_sin_tratar (FECHA TEXT, HORA TEXT, TIPO_INCIDENCIA TEXT, TABLA TEXT, CONDICION TEXT);
