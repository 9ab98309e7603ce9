-- Catalogo de platos y precios por local, y los productos (insumos) con sus tipos, clases y unidades.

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
