-- Las tablas de PostgreSQL de las partes que usan Npgsql (004), en el orden de columnas que dan sus INSERT sin lista.
CREATE TABLE IF NOT EXISTS Promocion (codpromo integer, descripcion text, fecha_desde date, empresa text);
CREATE TABLE IF NOT EXISTS PromoDesc (codpromo integer, fecha_desde numeric, empresa text);
CREATE TABLE IF NOT EXISTS PromoHoraInicio (id_servidor integer, fecha_desde date, empresa text, codpromo integer);
CREATE TABLE IF NOT EXISTS ACTUALIZACION (Importancia integer, Fecha_apar text, num_aparicion integer, Linea1 text);
