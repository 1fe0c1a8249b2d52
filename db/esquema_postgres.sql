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
CREATE TABLE IF NOT EXISTS facturas (numero integer, tipofac integer, serie text, fecha date, tipo_factura text, nomcliente text, descuento numeric, impuesto numeric, total numeric, estado_vf text, mensaje_vf text, qr_web text, identificador text, rect_serie text, rect_numero text, rect_tipo text, cifcliente text, baseimpo numeric);
CREATE TABLE IF NOT EXISTS facturas_anuladas (numero integer, tipofac integer, serie text, fecha date, tipo_factura text, nomcliente text, descuento numeric, impuesto numeric, total numeric, estado_vf text, mensaje_vf text, qr_web text, identificador text, rect_serie text, rect_numero text, rect_tipo text);
CREATE TABLE IF NOT EXISTS z_factura_emitida_xml (cod_factura text, cod_envio_aeat text, cod_factura_aeat text);
CREATE TABLE IF NOT EXISTS tbempresa (codigo integer, activadoticketbai text);
CREATE TABLE IF NOT EXISTS loc_preferencias (activado_tbai text, licencia_esfera text, version text);
-- 008: la impresión de facturas (ImprimirFactura_VF_T): logotipos y leyendas, parámetros de impresión, la empresa,
-- la factura con su forma de pago y sus líneas, los campos propios y las preferencias.
CREATE TABLE IF NOT EXISTS copyright (cop_logo text, cop_logo_at text, cop_leyenda_fact_at_1 text, cop_leyenda_fact_1 text, cop_leyenda_fact_2 text, pla_ref_cat boolean DEFAULT false, cms_ens_logodestino text, cop_logoestadofacturacion text, mostrartextofirma text, logocertificado text, copyright text, logomarcaweb text, logo_pie text);
CREATE TABLE IF NOT EXISTS parametros_generales (opc_impresion text);
CREATE TABLE IF NOT EXISTS miempresa (logotipo text);
CREATE TABLE IF NOT EXISTS factura (idfactura integer, fechafactura date, porre numeric, textofactura text, tipopago integer, idformapago integer, textoqr text, codigoqr text);
CREATE TABLE IF NOT EXISTS formapago (idformapago integer, moneda text, simbolomoneda text, ordenante text, banco text, lugarfecha text, referenciaacreedor text, transferencia text, textodevengo text, textocuota text, textodevengoalternativo text, direccionordenante1 text, direccionordenante2 text, direccionordenante3 text);
CREATE TABLE IF NOT EXISTS factura_lin (idfactura integer, codigomonedafra text, baseimponiblelin numeric, porre numeric, poriva numeric, importenetolin numeric, importeivalin numeric, idimpuestolin integer, numdecimales integer, codigomoneda text);
CREATE TABLE IF NOT EXISTS ordenpagolin (idfactura integer, fechavencimiento date, importe numeric, pagado integer);
CREATE TABLE IF NOT EXISTS campospropiosmiempresa (campo text);
CREATE TABLE IF NOT EXISTS preferencias (preferencia text, valorpreferencia text);
