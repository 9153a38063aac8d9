-- Tables and views that the program's SQL reads and writes. Every database file of the program
-- (the main database, Cal.mdb, BBDD/Informes.accdb, basedatos.mdb) is made from this schema.
-- Columns of type FECHA hold dates and hours as text in the program's culture.

-- Settings, colours, sizes and languages
CREATE TABLE ini (tini01 TEXT, tini02 TEXT);
CREATE TABLE Configuracion (disco_de_trabajo TEXT, procesador_de_trabajo TEXT, Idioma TEXT);
CREATE TABLE Directorios (disco TEXT, procesador TEXT);
CREATE TABLE datosg (disco TEXT, procesador TEXT);
CREATE TABLE usuarios (CODIGO TEXT, ICONO TEXT);
CREATE TABLE idiomas (tidioma TEXT, valor BOOLEAN, idioma TEXT);
CREATE TABLE traducciones (formulario TEXT, control TEXT, idioma TEXT, texto TEXT);
CREATE TABLE colores (nombre TEXT, color INTEGER);
CREATE TABLE Resolucion (ancho INTEGER, alto INTEGER);

-- Price lists (Nueva lista) and their activation (Activar tarifas)
CREATE TABLE listas (Codigo_lista INTEGER, Nombre_lista TEXT, Fecha FECHA, Fecha_vigencia_desde FECHA,
    Fecha_vigencia_hasta FECHA, Hora_desde FECHA, Hora_hasta FECHA, Terminal INTEGER);
CREATE TABLE lineas_lista (Codigo_producto INTEGER, descripcion TEXT, Precio REAL, Codigo_lista INTEGER,
    Fecha_vigencia_desde FECHA, Terminal INTEGER);
CREATE VIEW Precios AS SELECT Codigo_lista AS codigo, Nombre_lista AS Nombre, Fecha AS FechaAlta,
    Fecha_vigencia_desde AS Fecha_desde, Fecha_vigencia_hasta AS Fecha_hasta, Hora_desde, Hora_hasta FROM listas;
CREATE VIEW Id_Precios AS SELECT Codigo_lista AS codigo_precio, Codigo_producto AS codigo_producto FROM lineas_lista;
CREATE TABLE precio_activado (CodigoPrecio INTEGER);

-- Products, classes, families and salons (Precio por salón)
CREATE TABLE clase (cod_clase INTEGER, nombre_clase TEXT);
CREATE TABLE producto (cod_producto INTEGER, nombre TEXT, cod_clase INTEGER, grupo INTEGER, fuera_venta BOOLEAN, precio REAL);
CREATE TABLE grupo (cod_grupo INTEGER, nombre_grupo TEXT, color_grupo TEXT, color TEXT);
CREATE TABLE salon (Codigo INTEGER, Nombre TEXT, cod_salon INTEGER, nombre_salon TEXT, color_salon TEXT, capacidad INTEGER,
    color TEXT, cod_grupo TEXT, nombre_grupo TEXT, color_grupo TEXT, seleccionado_t BOOLEAN);
CREATE TABLE promocion (codPromocion INTEGER, codigoProducto INTEGER, Precio REAL, codDetallepromocion INTEGER, salon INTEGER);
CREATE VIEW precios_salones AS SELECT p.codigoProducto AS codSeleccionados, pr.nombre AS NomSalon, pr.cod_clase AS descuento,
    c.nombre_clase AS familia, p.Precio AS PrecioSel, p.Precio AS precio_salones, p.codDetallepromocion AS SalonSel
    FROM promocion p LEFT JOIN producto pr ON pr.cod_producto = p.codigoProducto LEFT JOIN clase c ON c.cod_clase = pr.cod_clase;

-- Catalogue, families and sale types (Tipos de venta)
CREATE TABLE tiposiva (tipoiva INTEGER, iva REAL);
CREATE TABLE familias (codigo INTEGER, nombre TEXT, orden INTEGER, color TEXT, bmp TEXT, teclado TEXT);
CREATE TABLE Catalogo (Codigo INTEGER, Descripcion TEXT, Pr_1 REAL, Pr_2 REAL, Pr_3 REAL, pr_4 REAL, TipoIva INTEGER,
    familia INTEGER, Estado BOOLEAN);
CREATE TABLE Ofertraf (codigoart INTEGER, pre1 REAL);
CREATE TABLE tiporeserva (cod TEXT, nombre TEXT);
CREATE TABLE tiposventaprecios (codigo INTEGER, numero INTEGER, c40 TEXT, nomsalon TEXT);
CREATE VIEW articulostipoventa AS SELECT v.numero AS codigoart, t.cod AS codigo_tipventa, v.c40
    FROM tiposventaprecios v JOIN tiporeserva t ON t.nombre = v.nomsalon;
CREATE TABLE promociones (codigo INTEGER);
