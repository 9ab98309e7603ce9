-- Inventario: tipos de movimiento, movimientos (cabecera y lineas), stock por almacen, kardex y conteos.
-- Los locales son tambien los almacenes. El stock sale de las lineas (Inventario): no hay otra tabla
-- que mantener, porque el programa borra y vuelve a escribir las lineas de un movimiento.

-- TipoInv_Mov: 1 ingreso, 2 salida; 0 (Pedido) no sale en las listas de ingresos ni de salidas, sus
-- lineas llevan su propio sentido. Los ids 1 (Compra) y 2 (Venta) son de otros documentos; los
-- movimientos de FrmMovInventario y los pedidos usan ids > 2 (inv_doc_id = movinv_id).
CREATE TABLE TipoInventario (
    TipoInv_id int PRIMARY KEY,
    TipoInv_Nombre varchar(40) NOT NULL,
    TipoInv_Mov tinyint NOT NULL,
    tipoinv_codSunat varchar(2) NOT NULL,
    agrupacion varchar(20) NOT NULL
);
GO
CREATE TABLE MovInventario (
    movinv_id int IDENTITY(1,1) PRIMARY KEY,
    movinv_fecha datetime NOT NULL,
    movinv_tipoinv_id int NOT NULL,
    movinv_tpdoc_id int NOT NULL,
    movinv_numdoc varchar(20) NOT NULL DEFAULT '',
    movinv_almO_id int NOT NULL,
    movinv_almD_id int NOT NULL,
    movinv_usuario varchar(30) NOT NULL,
    movinv_local varchar(50) NOT NULL,
    movinv_estado varchar(20) NOT NULL DEFAULT 'Activo',
    movinv_observa varchar(200) NOT NULL DEFAULT ''
);
GO
-- Una linea por producto y almacen; inv_mov: 1 entra al almacen, 2 sale. Un traslado deja dos lineas.
CREATE TABLE Inventario (
    inv_id int IDENTITY(1,1) PRIMARY KEY,
    inv_loc_id int NOT NULL,
    inv_doc_id int NOT NULL,
    inv_fecha datetime NOT NULL,
    inv_tipoinv_id int NOT NULL,
    inv_prod_id int NOT NULL,
    inv_cantidad decimal(18,3) NOT NULL,
    inv_precio decimal(18,2) NOT NULL DEFAULT 0,
    inv_mov tinyint NOT NULL
);
GO
CREATE TABLE ConteoProducto (
    cont_id int IDENTITY(1,1) PRIMARY KEY,
    cont_prod_id int NOT NULL,
    cont_alm_id int NOT NULL,
    cont_fecha date NOT NULL,
    cont_conteo decimal(18,3) NOT NULL,
    cont_saldo decimal(18,3) NOT NULL DEFAULT 0,
    cont_faltante decimal(18,3) NOT NULL DEFAULT 0
);
GO
CREATE VIEW V_MovInventario AS
SELECT m.movinv_id, m.movinv_fecha AS Fecha, t.TipoInv_Nombre AS Motivo, isnull(o.loc_nombre, '') AS Origen,
       isnull(d.loc_nombre, '') AS Destino, m.movinv_observa AS observa, m.movinv_estado AS estado,
       m.movinv_tipoinv_id AS tipoinvid, t.TipoInv_Mov AS Nromov, m.movinv_numdoc AS Numdoc, t.agrupacion AS Agrupacion
FROM MovInventario m
INNER JOIN TipoInventario t ON t.TipoInv_id = m.movinv_tipoinv_id
LEFT JOIN Locales o ON o.loc_id = m.movinv_almO_id
LEFT JOIN Locales d ON d.loc_id = m.movinv_almD_id;
GO
-- Lineas de un movimiento vistas desde su tipo (de un traslado, las salidas del origen).
CREATE VIEW V_Inventario AS
SELECT i.inv_prod_id AS prod_id, p.prod_nombre AS Articulo, i.inv_cantidad AS cantidad, i.inv_precio AS Precio,
       i.inv_doc_id AS doc_id, i.inv_tipoinv_id AS TipoInv_Id
FROM Inventario i
INNER JOIN Producto p ON p.prod_id = i.inv_prod_id
INNER JOIN TipoInventario t ON t.TipoInv_id = i.inv_tipoinv_id
WHERE i.inv_mov = t.TipoInv_Mov;
GO
CREATE VIEW V_Kardex AS
SELECT i.inv_id, i.inv_loc_id AS loc_id, i.inv_prod_id AS prod_id, i.inv_fecha AS Fecha, isnull(t.TipoInv_Nombre, '') AS Motivo,
       i.inv_doc_id AS Documento, CASE WHEN i.inv_mov = 1 THEN i.inv_cantidad ELSE 0 END AS Entrada,
       CASE WHEN i.inv_mov = 2 THEN i.inv_cantidad ELSE 0 END AS Salida, i.inv_precio AS Costo
FROM Inventario i LEFT JOIN TipoInventario t ON t.TipoInv_id = i.inv_tipoinv_id;
GO
-- Stock actual de cada producto activo en cada almacen activo (0 sin movimientos).
CREATE VIEW V_ArticuloSaldos AS
SELECT p.prod_id, l.loc_id, l.loc_nombre AS Almacen, p.prod_codigo AS Codigo, p.prod_nombre AS Producto,
       isnull(s.Saldo, 0) AS StockReal
FROM Locales l CROSS JOIN Producto p
LEFT JOIN (SELECT loc_id, prod_id, sum(Entrada - Salida) AS Saldo FROM V_Kardex GROUP BY loc_id, prod_id) s
       ON s.loc_id = l.loc_id AND s.prod_id = p.prod_id
WHERE l.loc_estado = 'Activo' AND p.prod_estado = 'Activo';
GO
-- Para V_Productos (FrmBuscaArticulos): ultimo costo de ingreso (> 0) y stock de todos los almacenes.
CREATE VIEW V_ProductoStock AS
SELECT p.prod_id,
       isnull((SELECT TOP 1 i.inv_precio FROM Inventario i WHERE i.inv_prod_id = p.prod_id AND i.inv_mov = 1 AND i.inv_precio > 0
               ORDER BY i.inv_fecha DESC, i.inv_id DESC), 0) AS Costo,
       isnull((SELECT sum(s.StockReal) FROM V_ArticuloSaldos s WHERE s.prod_id = p.prod_id), 0) AS Stockgen
FROM Producto p;
GO
-- Productos con su costo y stock (V_ProductoStock). CtrlMarca queda tinyint (FrmProducto lo lee As Byte); Marca es la primera marca asociada.
CREATE VIEW V_Productos AS
SELECT p.prod_id AS Prod_id, p.prod_codigo AS Codigo, p.prod_nombre AS Producto, isnull(t.tipo_nombre, '') AS TipoProducto,
       isnull((SELECT min(m.mar_nombre) FROM ProductoMarca pm INNER JOIN Marca m ON m.mar_id = pm.prodm_mar_id WHERE pm.prodm_prod_id = p.prod_id), '') AS Marca,
       isnull(c.clas_nombre, '') AS NombreClase, isnull(u.uni_nombre, '') AS UnidadMedida, p.prod_ctrlStock AS CtrlStock,
       p.prod_controlMarca AS CtrlMarca, p.prod_estado AS Estado, isnull(s.Costo, 0) AS Costo, isnull(s.Stockgen, 0) AS Stockgen
FROM Producto p
LEFT JOIN TipoProducto t ON t.tipo_id = p.prod_tipo_id
LEFT JOIN ClaseProducto c ON c.clas_id = p.prod_clas_id
LEFT JOIN Unidad u ON u.uni_id = p.prod_uni_id
LEFT JOIN V_ProductoStock s ON s.prod_id = p.prod_id;
GO
-- Lo que busca FrmBuscaComprasArt, por nombre y por codigo: los productos activos.
CREATE VIEW v_Insumos AS
SELECT Prod_id AS ins_id, Codigo, Producto AS Nombre, Marca AS Color, Costo AS PrecioCompra, Stockgen AS Stock FROM V_Productos WHERE Estado = 'Activo';
GO
-- Devuelve el id nuevo, o 0 (sin grabar) si el origen o el destino no es un local.
CREATE PROCEDURE spMovInventario_insert @fecha datetime, @tipoinv_id int, @tpdoc_id int, @almO_id int, @almD_id int,
    @usuario varchar(30), @local varchar(50), @observa varchar(200), @numdoc varchar(20) = ''
AS
IF NOT EXISTS (SELECT loc_id FROM Locales WHERE loc_id = @almO_id) OR NOT EXISTS (SELECT loc_id FROM Locales WHERE loc_id = @almD_id)
BEGIN
    SELECT 0 AS movinv_id;
    RETURN;
END
INSERT INTO MovInventario (movinv_fecha, movinv_tipoinv_id, movinv_tpdoc_id, movinv_numdoc, movinv_almO_id, movinv_almD_id, movinv_usuario, movinv_local, movinv_observa)
VALUES (@fecha, @tipoinv_id, @tpdoc_id, @numdoc, @almO_id, @almD_id, @usuario, @local, @observa);
SELECT CAST(SCOPE_IDENTITY() AS int) AS movinv_id;
GO
CREATE PROCEDURE spMovInventario_update @movinv_id int, @fecha datetime, @tipoinv_id int, @tpdoc_id int, @numdoc varchar(20),
    @almO_id int, @almD_id int, @usuario varchar(30), @local varchar(50), @estado varchar(20), @observa varchar(200)
AS
UPDATE MovInventario SET movinv_fecha = @fecha, movinv_tipoinv_id = @tipoinv_id, movinv_tpdoc_id = @tpdoc_id, movinv_numdoc = @numdoc,
    movinv_almO_id = @almO_id, movinv_almD_id = @almD_id, movinv_usuario = @usuario, movinv_local = @local,
    movinv_estado = @estado, movinv_observa = @observa
WHERE movinv_id = @movinv_id;
GO
CREATE PROCEDURE spMovInventario_delete @movinv_id int
AS
DELETE FROM Inventario WHERE inv_doc_id = @movinv_id AND inv_tipoinv_id > 2;
DELETE FROM MovInventario WHERE movinv_id = @movinv_id;
GO
-- Una linea; @nromov 1 entra al almacen, 2 sale. Sin un local valido no graba.
CREATE PROCEDURE sp_inventario_nuevo @loc_id int, @doc_id int, @fecha datetime, @tipoinv_id int, @prod_id int,
    @cantidad decimal(18,3), @precio decimal(18,2), @nromov tinyint
AS
IF EXISTS (SELECT loc_id FROM Locales WHERE loc_id = @loc_id)
BEGIN
    INSERT INTO Inventario (inv_loc_id, inv_doc_id, inv_fecha, inv_tipoinv_id, inv_prod_id, inv_cantidad, inv_precio, inv_mov)
    VALUES (@loc_id, @doc_id, @fecha, @tipoinv_id, @prod_id, @cantidad, @precio, @nromov);
END
GO
-- Un producto de un traslado: sale del origen y entra al destino, con el tipo 'Transferencia' de salida.
CREATE PROCEDURE sp_inventario_traslado @doc_id int, @fecha datetime, @prod_id int, @cantidad decimal(18,3), @precio decimal(18,2),
    @almO_id int, @almD_id int
AS
DECLARE @tipo int;
SELECT @tipo = TipoInv_id FROM TipoInventario WHERE agrupacion = 'Transferencia' AND TipoInv_Mov = 2;
IF EXISTS (SELECT loc_id FROM Locales WHERE loc_id = @almO_id) AND EXISTS (SELECT loc_id FROM Locales WHERE loc_id = @almD_id)
BEGIN
    INSERT INTO Inventario (inv_loc_id, inv_doc_id, inv_fecha, inv_tipoinv_id, inv_prod_id, inv_cantidad, inv_precio, inv_mov)
    VALUES (@almO_id, @doc_id, @fecha, @tipo, @prod_id, @cantidad, @precio, 2);
    INSERT INTO Inventario (inv_loc_id, inv_doc_id, inv_fecha, inv_tipoinv_id, inv_prod_id, inv_cantidad, inv_precio, inv_mov)
    VALUES (@almD_id, @doc_id, @fecha, @tipo, @prod_id, @cantidad, @precio, 1);
END
GO
-- '' = todos los almacenes.
CREATE PROCEDURE spSaldosAlmacen @almacen varchar(50)
AS
SELECT prod_id, Almacen, Codigo, Producto, StockReal, CASE WHEN StockReal < 5 THEN 'Critico' ELSE 'Normal/disp' END AS Condicion
FROM V_ArticuloSaldos WHERE @almacen = '' OR Almacen = @almacen
ORDER BY Almacen, Producto;
GO
CREATE PROCEDURE spStockArt @loc_id int, @prod_id int
AS
SELECT StockReal FROM V_ArticuloSaldos WHERE loc_id = @loc_id AND prod_id = @prod_id;
GO
-- Saldo de cada producto al final de @Fecha, con el conteo de ese dia; FrmKardex (Crear resumen) lee
-- las columnas por posicion: 0 cont_id, 2 Conteo, 3 Saldo, 4 Faltante (Saldo - Conteo), 5 prod_id.
CREATE PROCEDURE spSaldoFinalProductos @AlmacenID int, @Fecha datetime
AS
SELECT isnull(c.cont_id, 0) AS cont_id, p.prod_nombre AS Producto, isnull(c.cont_conteo, 0) AS Conteo, isnull(s.Saldo, 0) AS Saldo,
       CASE WHEN c.cont_id IS NULL THEN 0 ELSE isnull(s.Saldo, 0) - c.cont_conteo END AS Faltante, p.prod_id
FROM Producto p
LEFT JOIN (SELECT prod_id, sum(Entrada - Salida) AS Saldo FROM V_Kardex
           WHERE loc_id = @AlmacenID AND CAST(Fecha AS date) <= CAST(@Fecha AS date) GROUP BY prod_id) s ON s.prod_id = p.prod_id
LEFT JOIN ConteoProducto c ON c.cont_prod_id = p.prod_id AND c.cont_alm_id = @AlmacenID AND c.cont_fecha = CAST(@Fecha AS date)
WHERE p.prod_estado = 'Activo'
ORDER BY p.prod_nombre;
GO
-- Movimientos de un producto en un almacen desde @FechaInicio, con el saldo tras cada uno.
CREATE PROCEDURE spReporteKardexInsumo @AlmacenID int, @ProductoID int, @FechaInicio datetime
AS
SELECT k.Fecha, k.Motivo, k.Documento, k.Entrada, k.Salida, k.Costo,
       (SELECT sum(a.Entrada - a.Salida) FROM V_Kardex a WHERE a.loc_id = k.loc_id AND a.prod_id = k.prod_id
        AND (a.Fecha < k.Fecha OR (a.Fecha = k.Fecha AND a.inv_id <= k.inv_id))) AS Saldo
FROM V_Kardex k
WHERE k.loc_id = @AlmacenID AND k.prod_id = @ProductoID AND CAST(k.Fecha AS date) >= CAST(@FechaInicio AS date)
ORDER BY k.Fecha, k.inv_id;
GO
CREATE PROCEDURE spConteo_insert @almacen varchar(50), @fecha date, @prod_id int, @conteo decimal(18,3)
AS
DECLARE @loc int;
SET @loc = 0;
SELECT @loc = loc_id FROM Locales WHERE loc_nombre = @almacen;
INSERT INTO ConteoProducto (cont_prod_id, cont_alm_id, cont_fecha, cont_conteo) VALUES (@prod_id, @loc, @fecha, @conteo);
GO
CREATE PROCEDURE spVerConteotienda @almacen varchar(50), @fecha datetime
AS
SELECT c.cont_id, p.prod_nombre AS Producto, c.cont_conteo AS Conteo
FROM ConteoProducto c
INNER JOIN Producto p ON p.prod_id = c.cont_prod_id
INNER JOIN Locales l ON l.loc_id = c.cont_alm_id
WHERE l.loc_nombre = @almacen AND c.cont_fecha = CAST(@fecha AS date)
ORDER BY p.prod_nombre;
GO
-- Guarda en el conteo el saldo del sistema y el faltante (resumen F/S de FrmKardex).
CREATE PROCEDURE spActualizarSaldosConteo @loc_id int, @fecha date, @cont_id int, @conteo decimal(18,3), @saldo decimal(18,3),
    @faltante decimal(18,3), @prod_id int
AS
UPDATE ConteoProducto SET cont_saldo = @saldo, cont_faltante = @faltante WHERE cont_id = @cont_id;
GO
-- Conteos de un dia contra el saldo del sistema a ese dia; @almacen NULL = todos los almacenes.
CREATE PROCEDURE spResultadoConteo @fecha date, @almacen varchar(50) = NULL
AS
SELECT l.loc_nombre AS Almacen, p.prod_codigo AS Codigo, p.prod_nombre AS Producto, c.cont_conteo AS Conteo,
       isnull(s.Saldo, 0) AS Saldo, isnull(s.Saldo, 0) - c.cont_conteo AS Faltante
FROM ConteoProducto c
INNER JOIN Locales l ON l.loc_id = c.cont_alm_id
INNER JOIN Producto p ON p.prod_id = c.cont_prod_id
LEFT JOIN (SELECT loc_id, prod_id, sum(Entrada - Salida) AS Saldo FROM V_Kardex WHERE CAST(Fecha AS date) <= @fecha
           GROUP BY loc_id, prod_id) s ON s.loc_id = c.cont_alm_id AND s.prod_id = c.cont_prod_id
WHERE c.cont_fecha = @fecha AND (@almacen IS NULL OR l.loc_nombre = @almacen)
ORDER BY l.loc_nombre, p.prod_nombre;
GO

INSERT INTO TipoInventario (TipoInv_id, TipoInv_Nombre, TipoInv_Mov, tipoinv_codSunat, agrupacion)
VALUES (1, 'Compra', 1, '02', 'Compra'), (2, 'Venta', 2, '10', 'Venta'), (3, 'Saldo Inicial', 1, '16', 'Ingreso'),
       (4, 'Devolucion', 1, '05', 'Ingreso'), (5, 'Merma', 2, '13', 'Salida'), (6, 'Consumo Interno', 2, '99', 'Salida'),
       (7, 'Transferencia', 2, '11', 'Transferencia'), (8, 'Pedido', 0, '11', 'Pedido');
INSERT INTO MovInventario (movinv_fecha, movinv_tipoinv_id, movinv_tpdoc_id, movinv_almO_id, movinv_almD_id, movinv_usuario, movinv_local, movinv_observa)
VALUES ('20250101 08:00', 3, 13, 2, 2, 'Admin', 'AlmacenGeneral', 'Saldo Inicial'),
       ('20250101 08:00', 3, 13, 1, 1, 'Admin', 'Local Central', 'Saldo Inicial');
INSERT INTO Inventario (inv_loc_id, inv_doc_id, inv_fecha, inv_tipoinv_id, inv_prod_id, inv_cantidad, inv_precio, inv_mov)
VALUES (2, 1, '20250101 08:00', 3, 1, 50, 18.50, 1), (2, 1, '20250101 08:00', 3, 2, 100, 2.80, 1),
       (2, 1, '20250101 08:00', 3, 3, 20, 9.90, 1), (2, 1, '20250101 08:00', 3, 4, 48, 6.50, 1),
       (2, 1, '20250101 08:00', 3, 5, 200, 0.60, 1),
       (1, 2, '20250101 08:00', 3, 1, 10, 18.50, 1), (1, 2, '20250101 08:00', 3, 2, 20, 2.80, 1),
       (1, 2, '20250101 08:00', 3, 3, 4, 9.90, 1), (1, 2, '20250101 08:00', 3, 4, 12, 6.50, 1),
       (1, 2, '20250101 08:00', 3, 5, 3, 0.60, 1);
GO
