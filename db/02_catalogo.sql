-- Catalogo de platos, precios por local y recetas; los productos (insumos) con sus tipos, clases, unidades, marcas, costo y stock.

CREATE TABLE Unidad (
    uni_id int IDENTITY(1,1) PRIMARY KEY,
    uni_nombre varchar(30) NOT NULL
);
GO
CREATE TABLE FamiliaCat (
    fam_id int IDENTITY(1,1) PRIMARY KEY,
    fam_nombre varchar(40) NOT NULL
);
GO
CREATE TABLE Catalogo (
    cat_id int IDENTITY(1,1) PRIMARY KEY,
    cat_codigo varchar(20) NOT NULL DEFAULT '',
    cat_nombre varchar(80) NOT NULL,
    cat_descripcion varchar(200) NOT NULL DEFAULT '',
    cat_fam_id int NOT NULL,
    cat_uni_id int NOT NULL,
    cat_precio decimal(10,2) NOT NULL DEFAULT 0,
    cat_descto decimal(6,2) NOT NULL DEFAULT 0,
    cat_area varchar(20) NOT NULL DEFAULT 'COCINA',
    cat_estado varchar(10) NOT NULL DEFAULT 'Activo'
);
GO
CREATE TABLE Precios (
    prec_id int IDENTITY(1,1) PRIMARY KEY,
    prec_loc_id int NOT NULL,
    prec_cat_id int NOT NULL,
    prec_precio decimal(10,2) NOT NULL
);
GO
CREATE TABLE TipoProducto (
    tipo_id int IDENTITY(1,1) PRIMARY KEY,
    tipo_nombre varchar(40) NOT NULL
);
GO
CREATE TABLE ClaseProducto (
    clas_id int IDENTITY(1,1) PRIMARY KEY,
    clas_nombre varchar(40) NOT NULL
);
GO
-- FrmProducto inserta sin lista de columnas: las 9 columnas despues de prod_id van en ese orden.
CREATE TABLE Producto (
    prod_id int IDENTITY(1,1) PRIMARY KEY,
    prod_codigo varchar(20) NOT NULL,
    prod_nombre varchar(80) NOT NULL,
    prod_tipo_id int NOT NULL,
    prod_uni_id int NOT NULL,
    prod_precioventa decimal(10,2) NOT NULL,
    prod_ctrlStock varchar(2) NOT NULL,
    prod_clas_id int NOT NULL,
    prod_controlMarca tinyint NOT NULL,
    prod_estado varchar(10) NOT NULL
);
GO
CREATE TABLE Receta (
    rec_id int IDENTITY(1,1) PRIMARY KEY,
    rec_cat_id int NOT NULL,
    rec_prod_id int NOT NULL,
    rec_cantidad decimal(10,3) NOT NULL
);
GO
CREATE TABLE Marca (
    mar_id int IDENTITY(1,1) PRIMARY KEY,
    mar_nombre varchar(40) NOT NULL
);
GO
CREATE TABLE ProductoMarca (
    prodm_id int IDENTITY(1,1) PRIMARY KEY,
    prodm_prod_id int NOT NULL,
    prodm_mar_id int NOT NULL,
    prodm_codigo_barra varchar(30) NOT NULL DEFAULT ''
);
GO
-- Precio del plato en cada local; PrecioDescto aplica el descuento (%) del catalogo.
CREATE VIEW V_CatalogoPrecio AS
SELECT c.cat_id, c.cat_nombre AS Nombre, p.prec_precio AS Precio, c.cat_area AS Area,
       c.cat_descripcion AS Descripcion,
       Round(p.prec_precio * (100 - c.cat_descto) / 100, 2) AS PrecioDescto,
       f.fam_nombre AS Familia, l.loc_nombre AS nombrelocal, l.loc_id
FROM Catalogo c
INNER JOIN Precios p ON p.prec_cat_id = c.cat_id
INNER JOIN FamiliaCat f ON f.fam_id = c.cat_fam_id
INNER JOIN Locales l ON l.loc_id = p.prec_loc_id
WHERE c.cat_estado = 'Activo';
GO
CREATE VIEW V_Catalogo AS
SELECT c.cat_id, c.cat_codigo AS Codigo, c.cat_nombre AS Nombre, c.cat_descripcion AS Descripcion, c.cat_precio AS Precio,
       f.fam_nombre AS Familia, u.uni_nombre AS Unidad, c.cat_descto AS Descto, c.cat_area AS Area, c.cat_estado AS Estado
FROM Catalogo c
INNER JOIN FamiliaCat f ON f.fam_id = c.cat_fam_id
INNER JOIN Unidad u ON u.uni_id = c.cat_uni_id;
GO
CREATE VIEW V_Precios AS
SELECT p.prec_id, l.loc_nombre AS nombrelocal, c.cat_codigo AS codigo, c.cat_nombre AS producto, p.prec_precio AS precio, p.prec_cat_id AS cat_id
FROM Precios p
INNER JOIN Locales l ON l.loc_id = p.prec_loc_id
INNER JOIN Catalogo c ON c.cat_id = p.prec_cat_id;
GO
CREATE VIEW v_Receta AS
SELECT r.rec_id, isnull(p.prod_nombre, '') AS Insumo, r.rec_cantidad AS Cantidad, isnull(u.uni_nombre, '') AS Unidad, r.rec_cat_id AS cat_id
FROM Receta r
LEFT JOIN Producto p ON p.prod_id = r.rec_prod_id
LEFT JOIN Unidad u ON u.uni_id = p.prod_uni_id;
GO
CREATE PROCEDURE spCatalogo_insert @codigo varchar(20), @nombre varchar(80), @descripcion varchar(200), @fam_id int, @uni_id int,
    @precio decimal(10,2), @descto decimal(6,2), @area varchar(20)
AS
SET NOCOUNT ON;
INSERT INTO Catalogo (cat_codigo, cat_nombre, cat_descripcion, cat_fam_id, cat_uni_id, cat_precio, cat_descto, cat_area)
VALUES (@codigo, @nombre, @descripcion, @fam_id, @uni_id, @precio, @descto, @area);
SELECT CAST(SCOPE_IDENTITY() AS int) AS cat_id;
GO
CREATE PROCEDURE spCatalogo_update @cat_id int, @codigo varchar(20), @nombre varchar(80), @descripcion varchar(200), @fam_id int,
    @uni_id int, @precio decimal(10,2), @descto decimal(6,2), @area varchar(20), @estado varchar(10)
AS
UPDATE Catalogo SET cat_codigo = @codigo, cat_nombre = @nombre, cat_descripcion = @descripcion, cat_fam_id = @fam_id, cat_uni_id = @uni_id,
       cat_precio = @precio, cat_descto = @descto, cat_area = @area, cat_estado = @estado
WHERE cat_id = @cat_id;
GO
CREATE PROCEDURE spPrecio_insert @loc_id int, @cat_id int, @precio decimal(10,2)
AS
INSERT INTO Precios (prec_loc_id, prec_cat_id, prec_precio) VALUES (@loc_id, @cat_id, @precio);
GO
CREATE PROCEDURE spPrecio_update @prec_id int, @loc_id int, @cat_id int, @precio decimal(10,2)
AS
UPDATE Precios SET prec_loc_id = @loc_id, prec_cat_id = @cat_id, prec_precio = @precio WHERE prec_id = @prec_id;
GO
-- rec_id 0: linea nueva; si no, cambia esa linea.
CREATE PROCEDURE spReceta_Insert @rec_id int, @cat_id int, @prod_id int, @cantidad decimal(10,3)
AS
IF @rec_id = 0
BEGIN
    INSERT INTO Receta (rec_cat_id, rec_prod_id, rec_cantidad) VALUES (@cat_id, @prod_id, @cantidad);
END
ELSE
BEGIN
    UPDATE Receta SET rec_cat_id = @cat_id, rec_prod_id = @prod_id, rec_cantidad = @cantidad WHERE rec_id = @rec_id;
END
GO
-- La carta con los precios de cada local, para la hoja MenuGeneral.
CREATE PROCEDURE spCatalogo
AS
SELECT nombrelocal AS Local, Familia, Nombre, Descripcion, Precio, PrecioDescto
FROM V_CatalogoPrecio
ORDER BY nombrelocal, Familia, Nombre;
GO
CREATE PROCEDURE spProductos_Listar @NombreProducto nvarchar(80) = NULL
AS
SELECT Prod_id, Codigo, Producto, TipoProducto, Marca, NombreClase, UnidadMedida, CtrlStock, CtrlMarca, Estado
FROM V_Productos
WHERE @NombreProducto IS NULL OR Producto LIKE '%' + @NombreProducto + '%'
ORDER BY Producto;
GO
CREATE PROCEDURE spmarca
AS
SELECT mar_id AS MarcaID, mar_nombre AS Marca FROM Marca ORDER BY mar_nombre;
GO
CREATE PROCEDURE spProductoMarca_Insert @prodm_prod_id bigint, @prodm_mar_id int, @prodm_codigo_barra nvarchar(30)
AS
INSERT INTO ProductoMarca (prodm_prod_id, prodm_mar_id, prodm_codigo_barra) VALUES (@prodm_prod_id, @prodm_mar_id, @prodm_codigo_barra);
GO

INSERT INTO Unidad (uni_nombre) VALUES ('Unid');
INSERT INTO Unidad (uni_nombre) VALUES ('Kilo');
INSERT INTO Unidad (uni_nombre) VALUES ('Litro');
INSERT INTO Unidad (uni_nombre) VALUES ('Porcion');

INSERT INTO FamiliaCat (fam_nombre) VALUES ('Ofertas');
INSERT INTO FamiliaCat (fam_nombre) VALUES ('Bebidas');
INSERT INTO FamiliaCat (fam_nombre) VALUES ('Carta');
INSERT INTO FamiliaCat (fam_nombre) VALUES ('Parrillas');
INSERT INTO FamiliaCat (fam_nombre) VALUES ('Otros');
INSERT INTO FamiliaCat (fam_nombre) VALUES ('Pollos');
INSERT INTO FamiliaCat (fam_nombre) VALUES ('Postres');
INSERT INTO FamiliaCat (fam_nombre) VALUES ('Adicional');
INSERT INTO FamiliaCat (fam_nombre) VALUES ('Menu');

INSERT INTO Catalogo (cat_codigo, cat_nombre, cat_descripcion, cat_fam_id, cat_uni_id, cat_precio, cat_descto, cat_area) VALUES ('P001', '1 POLLO A LA BRASA', 'Con papas y ensalada', 6, 1, 62.00, 10, 'HORNO');
INSERT INTO Catalogo (cat_codigo, cat_nombre, cat_descripcion, cat_fam_id, cat_uni_id, cat_precio, cat_descto, cat_area) VALUES ('P002', '1/2 POLLO A LA BRASA', 'Con papas y ensalada', 6, 1, 34.00, 10, 'HORNO');
INSERT INTO Catalogo (cat_codigo, cat_nombre, cat_descripcion, cat_fam_id, cat_uni_id, cat_precio, cat_descto, cat_area) VALUES ('P003', '1/4 POLLO A LA BRASA', 'Con papas', 6, 1, 19.00, 0, 'HORNO');
INSERT INTO Catalogo (cat_codigo, cat_nombre, cat_descripcion, cat_fam_id, cat_uni_id, cat_precio, cat_descto, cat_area) VALUES ('O001', 'OFERTA FAMILIAR', '1 pollo, papas, ensalada y gaseosa 1.5L', 1, 1, 75.00, 0, 'HORNO+COCINA');
INSERT INTO Catalogo (cat_codigo, cat_nombre, cat_descripcion, cat_fam_id, cat_uni_id, cat_precio, cat_descto, cat_area) VALUES ('B001', 'INCA KOLA 1.5L', 'Gaseosa', 2, 1, 10.00, 0, 'BAR');
INSERT INTO Catalogo (cat_codigo, cat_nombre, cat_descripcion, cat_fam_id, cat_uni_id, cat_precio, cat_descto, cat_area) VALUES ('B002', 'CHICHA MORADA 1L', 'Jarra', 2, 1, 12.00, 0, 'BAR');
INSERT INTO Catalogo (cat_codigo, cat_nombre, cat_descripcion, cat_fam_id, cat_uni_id, cat_precio, cat_descto, cat_area) VALUES ('C001', 'LOMO SALTADO', 'Con arroz y papas', 3, 4, 28.00, 0, 'COCINA');
INSERT INTO Catalogo (cat_codigo, cat_nombre, cat_descripcion, cat_fam_id, cat_uni_id, cat_precio, cat_descto, cat_area) VALUES ('R001', 'PARRILLA MIXTA', 'Carnes a la parrilla', 4, 4, 48.00, 0, 'COCINA');
INSERT INTO Catalogo (cat_codigo, cat_nombre, cat_descripcion, cat_fam_id, cat_uni_id, cat_precio, cat_descto, cat_area) VALUES ('T001', 'AJUSTE_PRECIO', 'Precio libre', 5, 1, 0, 0, 'COCINA');
INSERT INTO Catalogo (cat_codigo, cat_nombre, cat_descripcion, cat_fam_id, cat_uni_id, cat_precio, cat_descto, cat_area) VALUES ('D001', 'TORTA DE CHOCOLATE', 'Porcion', 7, 4, 9.00, 0, 'BAR');
INSERT INTO Catalogo (cat_codigo, cat_nombre, cat_descripcion, cat_fam_id, cat_uni_id, cat_precio, cat_descto, cat_area) VALUES ('A001', 'PORCION DE PAPAS', 'Papas fritas', 8, 4, 8.00, 0, 'COCINA');
INSERT INTO Catalogo (cat_codigo, cat_nombre, cat_descripcion, cat_fam_id, cat_uni_id, cat_precio, cat_descto, cat_area) VALUES ('M001', 'MENU DEL DIA', 'Entrada y segundo', 9, 4, 15.00, 0, 'COCINA');

INSERT INTO Precios (prec_loc_id, prec_cat_id, prec_precio) SELECT 1, cat_id, cat_precio FROM Catalogo;

INSERT INTO TipoProducto (tipo_nombre) VALUES ('Insumo');
INSERT INTO TipoProducto (tipo_nombre) VALUES ('Bebida');
INSERT INTO TipoProducto (tipo_nombre) VALUES ('Descartable');
INSERT INTO ClaseProducto (clas_nombre) VALUES ('Carnes');
INSERT INTO ClaseProducto (clas_nombre) VALUES ('Abarrotes');
INSERT INTO ClaseProducto (clas_nombre) VALUES ('Envases');

INSERT INTO Producto VALUES ('I0001', 'POLLO ENTERO', 1, 2, 5.0, 'Si', 1, 0, 'Activo');
INSERT INTO Producto VALUES ('I0002', 'PAPA AMARILLA', 1, 2, 5.0, 'Si', 2, 0, 'Activo');
INSERT INTO Producto VALUES ('I0003', 'ACEITE VEGETAL', 1, 3, 5.0, 'Si', 2, 1, 'Activo');
INSERT INTO Producto VALUES ('I0004', 'GASEOSA INCA KOLA 1.5L', 2, 1, 5.0, 'Si', 2, 1, 'Activo');
INSERT INTO Producto VALUES ('I0005', 'CAJA PARA POLLO', 3, 1, 5.0, 'Si', 3, 0, 'Activo');

INSERT INTO Marca (mar_nombre) VALUES ('Primor');
INSERT INTO Marca (mar_nombre) VALUES ('Cil');
INSERT INTO Marca (mar_nombre) VALUES ('Inca Kola');
INSERT INTO ProductoMarca (prodm_prod_id, prodm_mar_id, prodm_codigo_barra) VALUES (3, 1, '7750243000123'), (3, 2, '7750243000456'), (4, 3, '7750182000017');

INSERT INTO Receta (rec_cat_id, rec_prod_id, rec_cantidad) VALUES (1, 1, 1), (1, 2, 0.5), (1, 5, 1), (2, 1, 0.5), (2, 2, 0.25), (3, 1, 0.25), (11, 2, 0.3);
