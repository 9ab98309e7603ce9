-- Pedidos de los locales al almacen central (AlmacenGeneral) y sus guias de despacho.
-- El pedido es un MovInventario de tipo 'Pedido' (06_inventario.sql): 'Activo' -> 'Atendido' (despachado)
-- -> 'AtendidoConforme' (recibido por el local). Sus lineas (Preguiadespacho) van 'Nuevo' -> 'Programado'
-- (cantidad entregada escrita) -> 'Atendido'. El stock se mueve con lineas de Inventario del tipo del
-- pedido (inv_doc_id = movinv_id): la salida del almacen al despachar, el ingreso al local al confirmar.

-- FrmguiaPedido muestra la unidad corta (UM).
ALTER TABLE Unidad ADD uni_ncorto varchar(10) NOT NULL DEFAULT '';
GO
UPDATE Unidad SET uni_ncorto = 'UND' WHERE uni_nombre = 'Unid';
UPDATE Unidad SET uni_ncorto = 'KG' WHERE uni_nombre = 'Kilo';
UPDATE Unidad SET uni_ncorto = 'LT' WHERE uni_nombre = 'Litro';
UPDATE Unidad SET uni_ncorto = 'POR' WHERE uni_nombre = 'Porcion';
GO
CREATE TABLE Preguiadespacho (
    preg_id int IDENTITY(1,1) PRIMARY KEY,
    preg_prod_id int NOT NULL,
    preg_loc_id int NOT NULL,
    preg_MovID int NOT NULL,
    preg_SaldoAnt decimal(18,3) NOT NULL DEFAULT 0,
    preg_cantSolicitado decimal(18,3) NOT NULL DEFAULT 0,
    preg_cantEntregada decimal(18,3) NOT NULL DEFAULT 0,
    preg_obs varchar(200) NOT NULL DEFAULT '',
    preg_estado varchar(20) NOT NULL DEFAULT 'Nuevo'
);
GO
-- Una linea por producto activo, con el saldo del local al dia del pedido.
CREATE PROCEDURE spGenerarPreGuiaDespacho @movinv_id int, @loc_id int, @fecha datetime
AS
INSERT INTO Preguiadespacho (preg_prod_id, preg_loc_id, preg_MovID, preg_SaldoAnt)
SELECT p.prod_id, @loc_id, @movinv_id,
       isnull((SELECT sum(k.Entrada - k.Salida) FROM V_Kardex k
               WHERE k.loc_id = @loc_id AND k.prod_id = p.prod_id AND CAST(k.Fecha AS date) <= CAST(@fecha AS date)), 0)
FROM Producto p WHERE p.prod_estado = 'Activo';
GO
-- @modo 2: sale del origen (AlmacenGeneral) lo entregado; @modo 1: entra al destino (el local que pidio).
-- Las lineas del pedido en ese sentido se borran y se escriben de nuevo (a la fecha del pedido), asi repetirlo
-- no duplica el stock.
CREATE PROCEDURE sp_InsertarInventarioxPedidoAlmacen @movinv_id int, @modo int
AS
DECLARE @loc int;
DECLARE @tipo int;
DECLARE @fecha datetime;
SELECT @tipo = movinv_tipoinv_id, @fecha = movinv_fecha, @loc = CASE WHEN @modo = 2 THEN movinv_almO_id ELSE movinv_almD_id END
FROM MovInventario WHERE movinv_id = @movinv_id;
DELETE FROM Inventario WHERE inv_doc_id = @movinv_id AND inv_tipoinv_id = @tipo AND inv_mov = @modo;
INSERT INTO Inventario (inv_loc_id, inv_doc_id, inv_fecha, inv_tipoinv_id, inv_prod_id, inv_cantidad, inv_precio, inv_mov)
SELECT @loc, @movinv_id, @fecha, @tipo, g.preg_prod_id, g.preg_cantEntregada, s.Costo, @modo
FROM Preguiadespacho g INNER JOIN V_ProductoStock s ON s.prod_id = g.preg_prod_id
WHERE g.preg_MovID = @movinv_id AND g.preg_cantEntregada > 0;
GO
-- Lineas pedidas (cantidad > 0) de un pedido; StockActual es el saldo del local al pedir.
CREATE PROCEDURE SpPedidosxAlmacen @movinv_id int
AS
SELECT g.preg_id AS Preg_id, isnull(t.tipo_nombre, '') AS Tipo, p.prod_nombre AS Producto, g.preg_SaldoAnt AS StockActual,
       g.preg_cantSolicitado AS CantSol, g.preg_obs AS Observa, g.preg_cantEntregada AS CantEntregada, g.preg_estado AS Estado
FROM Preguiadespacho g
INNER JOIN Producto p ON p.prod_id = g.preg_prod_id
LEFT JOIN TipoProducto t ON t.tipo_id = p.prod_tipo_id
WHERE g.preg_MovID = @movinv_id AND g.preg_cantSolicitado > 0
ORDER BY t.tipo_nombre, p.prod_nombre;
GO
-- Lo que un traslado deja en el almacen de destino (frmDetalletraslado).
CREATE PROCEDURE SpMistraslados @loc_id int, @movinv_id int
AS
SELECT p.prod_nombre AS Producto, i.inv_cantidad AS Cantidad
FROM Inventario i INNER JOIN Producto p ON p.prod_id = i.inv_prod_id
WHERE i.inv_doc_id = @movinv_id AND i.inv_loc_id = @loc_id AND i.inv_mov = 1 AND i.inv_tipoinv_id > 2
ORDER BY p.prod_nombre;
GO
