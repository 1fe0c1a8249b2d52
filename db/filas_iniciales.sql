-- Las filas de las tablas de ajustes de una sola fila que el código lee o sólo actualiza (UPDATE), con valores
-- sencillos. El arranque ejecuta este fichero tras esquema.sql: cada fila se pone sólo si su tabla está vacía.

-- datosconfiguracion: 043 guarda en ella el número de decimales (UPDATE); 034 y 066 lo leen; 034 (guardar_datos) lee AplicarDescuento.
INSERT INTO datosconfiguracion (tienda, numerodedecimales, AplicarDescuento) SELECT 0, 2, 'Nunca' WHERE NOT EXISTS (SELECT * FROM datosconfiguracion);

-- Tconfig: los colores de las ventanas ("R_G_B"), que Colorear de 012 lee de la fila id_config = 1; Num_Max es el
-- número de esquemas de color por los que pasa AumentarIndicecol.
INSERT INTO Tconfig (id_config, Num_Max, Programa, Color_Padre, Color_Hijo, Color_Nieto, Color_Bisnieto, Color_Textbox, Color_Letra, Color_FondoBoton, Color_Zoom1, Color_Zoom2, Color_Zoom3, Color_Zoom4, Color_Barras, Color_Foco, Color_Resalto, Color_MarcoBoton, Color_Letra_Boton, Color_Fondo_Grid, Color_Cabecera_Grid, Color_Letra_Boton_Panel, Color_Foco_Grid, Color_Cabecera, Color_NRegistros)
SELECT 1, 1, '', '240_240_240', '240_240_240', '240_240_240', '240_240_240', '255_255_255', '0_0_0', '225_225_225', '225_225_225', '225_225_225', '225_225_225', '225_225_225', '240_240_240', '255_255_225', '255_255_200', '160_160_160', '0_0_0', '255_255_255', '225_225_225', '240_240_240', '200_220_255', '240_240_240', '240_240_240'
WHERE NOT EXISTS (SELECT * FROM Tconfig);

-- configurador: el contador de códigos de producto de 034 (lo lee y lo actualiza, UPDATE configurador SET CTL2).
INSERT INTO configurador (ctl2) SELECT 0 WHERE NOT EXISTS (SELECT * FROM configurador);
-- empresa y PROPINAS0: 055 (frmPrincipal, guardar el diseño) solo les hace UPDATE.
INSERT INTO empresa (propinae, propinateo, CPROPINA) SELECT 0, '0', '' WHERE NOT EXISTS (SELECT * FROM empresa);
INSERT INTO PROPINAS0 (CONCEPTO, ACTIVADO) SELECT '', 0 WHERE NOT EXISTS (SELECT * FROM PROPINAS0);

-- Guia_configuraciones_generales: 042 (Obtenerdecimales) lee de ella el número de decimales.
INSERT INTO Guia_configuraciones_generales (Decimales) SELECT 2 WHERE NOT EXISTS (SELECT * FROM Guia_configuraciones_generales);
-- 060_Configuracion: la fila de datos de la empresa que lee y graba la configuración general
INSERT INTO ConfiguracionEmpresa (DiNom, CaNume, CaFNor, CaFAlb, CaVInc, CaClav, CaEspDinDep, PolPrivacidad) SELECT '', 1, 0, 0, 1, 0, 0, 0 WHERE NOT EXISTS (SELECT * FROM ConfiguracionEmpresa);

-- T_Datos: los datos de la tienda; 047 lee de ella el idioma (vacío: castellano) y la une a los bonos que caducan.
INSERT INTO T_Datos (lenguaje) SELECT NULL WHERE NOT EXISTS (SELECT * FROM T_Datos);
