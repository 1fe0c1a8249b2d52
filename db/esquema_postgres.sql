-- Las tablas de PostgreSQL de las partes que usan Npgsql (004), en el orden de columnas que dan sus INSERT sin lista.
CREATE TABLE IF NOT EXISTS Promocion (codpromo integer, descripcion text, fecha_desde date, empresa text);
CREATE TABLE IF NOT EXISTS PromoDesc (codpromo integer, fecha_desde numeric, empresa text);
CREATE TABLE IF NOT EXISTS PromoHoraInicio (id_servidor integer, fecha_desde date, empresa text, codpromo integer);
CREATE TABLE IF NOT EXISTS ACTUALIZACION (Importancia integer, Fecha_apar text, num_aparicion integer, Linea1 text);
-- 003 (Colorear, Idiomas y el manual de frmArbol: categorias del árbol y sus textos).
CREATE TABLE IF NOT EXISTS colores (id integer, parametro text, campo1base text, colpadre text, colhijo text, colnieto text, colbnieto text, coltextbox text, coldbotones text, colltexto text, colz1 text, colz2 text, colz3 text, colz4 text, colbarras text, colfoco text, colresalto text, colborsel text, colltextoboton text, colfondogrid text, colcabeceragrid text, colpanelboton text, colfocogrid text, colcampo3 text, colcampo4 text);
CREATE TABLE IF NOT EXISTS familia_botones (nombreform text, numerotipoboton integer, campo1base text, campo5base text, extractora text, caracteristicas text);
CREATE TABLE IF NOT EXISTS formularios (id integer, idformulario text);
CREATE TABLE IF NOT EXISTS diccionario (id integer, palabra text);
CREATE TABLE IF NOT EXISTS idiomas (español text, valor text);
CREATE TABLE IF NOT EXISTS categorias (idcategoria integer, idcategoriapadre integer, descripcion text, posicion integer, idrespuesta integer, idaudio integer, idtexto integer);
CREATE TABLE IF NOT EXISTS textos (id integer, texto text);
-- 008 (FenlaZa): las facturas y tickets con el estado de su envío a VeriFactu, las anuladas, los códigos de envío de
-- la Agencia y las marcas de TicketBAI que leen las comprobaciones de licencia.
CREATE TABLE IF NOT EXISTS facturas (numero integer, tipofac integer, serie text, fecha date, tipo_factura text, nomcliente text, descuento numeric, impuesto numeric, total numeric, estado_vf text, mensaje_vf text, qr_web text, identificador text, rect_serie text, rect_numero text, rect_tipo text);
CREATE TABLE IF NOT EXISTS facturas_anuladas (numero integer, tipofac integer, serie text, fecha date, tipo_factura text, nomcliente text, descuento numeric, impuesto numeric, total numeric, estado_vf text, mensaje_vf text, qr_web text, identificador text, rect_serie text, rect_numero text, rect_tipo text);
CREATE TABLE IF NOT EXISTS z_factura_emitida_xml (cod_factura text, cod_envio_aeat text, cod_factura_aeat text);
CREATE TABLE IF NOT EXISTS tbempresa (codigo integer, activadoticketbai text);
CREATE TABLE IF NOT EXISTS loc_preferencias (activado_tbai text, licencia_esfera text, version text);
