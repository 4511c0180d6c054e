-- Main database (BaseDatos.accdb): the tables that the suite reads and writes.
CREATE TABLE t_terminales (terminal TEXT, ConsultarComandas BOOLEAN, ancho INTEGER, alto INTEGER);
CREATE TABLE t_consultaComandas (Terminal TEXT, tipoAccion TEXT, imprimirCocina TEXT, sql TEXT);
CREATE TABLE t_impresora (Tipo TEXT, DEVICE TEXT, CARACTERES INTEGER, SECUENCIA_CORTE TEXT, Port TEXT);
CREATE TABLE t_modoImpresion (terminal TEXT, codigoMesa INTEGER, comandaIndividual BOOLEAN, comandaBolsaIndividual BOOLEAN, numeroCocinas INTEGER);
CREATE TABLE t_moviVentas (numventa INTEGER, numLinea INTEGER, codMesa INTEGER, codSalon INTEGER, empleado TEXT, env_comanda DATETIME, Terminar BOOLEAN);
CREATE TABLE t_moviVentas_Detalle (numventa INTEGER, codMesa INTEGER, codSalon INTEGER, empleado TEXT, total DOUBLE, importe DOUBLE, formaPago INTEGER, observaciones TEXT, REGALO TEXT, envcomanda DATETIME);
CREATE TABLE t_linVentasMesas (numVenta INTEGER, numLinea INTEGER, codigo TEXT, articulo TEXT, idArticulo INTEGER, codbarras TEXT, fecha DATETIME, precioUd DOUBLE, unidades INTEGER, unidadesPrepara INTEGER, importe DOUBLE, importeNeto DOUBLE, dto1 DOUBLE, dto2 DOUBLE, dtoCab DOUBLE, agrupado BOOLEAN, terminar BOOLEAN, iva DOUBLE, envcomanda DATETIME);
CREATE TABLE t_mesas_p_restaurante (codigo INTEGER, mesa TEXT);
CREATE TABLE t_salones_p_restaurante (codigo INTEGER, nombre TEXT);
CREATE TABLE t_familia (codigo INTEGER, nombre TEXT, zona INTEGER);
CREATE TABLE t_configfacturas (numdec INTEGER);
CREATE TABLE facturasTemp_Detalle (CODIGO TEXT, DESCRIPCION TEXT, PRECIO DOUBLE, precioUd DOUBLE, CODVENTA INTEGER, ID_ARTICULO INTEGER, CODBARRAS TEXT, UNIDADES_CAJAS DOUBLE, FECHA TEXT, PRECIO_CON_IMPUESTO DOUBLE, IMPORTENETO DOUBLE, PORDTO1 DOUBLE, PORDTO2 DOUBLE, DTOCABPOR DOUBLE, ARTICULO_AGRUPADO TEXT, TERMINAR TEXT, IMPUESTO DOUBLE, ZONA INTEGER);
CREATE TABLE facturasTemp_Cabecera (NUMVENTA INTEGER, FECHA_ALTA TEXT, FECHA TEXT, HORA TEXT, TIPOVENTA INTEGER, CODMESA INTEGER, CODCLIENTE INTEGER, EMPLEADO TEXT, CODSALON INTEGER, IMPORTE DOUBLE, TOTAL DOUBLE, PRECIO_CON_IMPUESTO DOUBLE, PAGADO INTEGER, IMPRESO INTEGER, FORMAPAGO INTEGER, OBSERVACIONES TEXT, TERMINAL TEXT, ANULADA INTEGER, DEVOLUCION INTEGER, TIPODEVOLUCION INTEGER, TERMINAR INTEGER, CODIGOARTICULO_REGALO TEXT);
CREATE TABLE bDCentral (ruta TEXT);
CREATE TABLE Configuracion (IdiomaEnUso TEXT, Idioma TEXT, idordenador TEXT);
CREATE TABLE t_colores (terminal TEXT, formulario TEXT, colorFondo INTEGER, colorBarras INTEGER, colorLetra INTEGER);
CREATE TABLE t_traducciones (idioma TEXT, original TEXT, traduccion TEXT);
-- The maintenance screens.
CREATE TABLE t_empleados (codigo INTEGER, nombre TEXT);
CREATE TABLE t_proveedores (codigo INTEGER, nombre TEXT);
CREATE TABLE t_clientes (codigo INTEGER, nombre TEXT);
CREATE TABLE t_productos (codigo INTEGER, nombre TEXT);
CREATE TABLE t_productosElaborados (codigo INTEGER, nombre TEXT);
CREATE TABLE t_formaPago (codigo INTEGER, nombre TEXT);
CREATE TABLE t_subfamilias (codigo INTEGER, nombre TEXT);
CREATE TABLE t_precios (codigo INTEGER, nombre TEXT);
CREATE TABLE t_zonas (codigo INTEGER, nombre TEXT);
CREATE TABLE t_promociones (codigo INTEGER, nombre TEXT);
