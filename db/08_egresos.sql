-- Egresos: salidas de caja de un local (gastos, adelantos y prestamos a empleados), registro de
-- empleados, liquidacion de caja y consultas de ventas.
-- egr_tipo: Gasto, Adelanto, Prestamo. egr_emp_id: el empleado del adelanto o prestamo (0 en un gasto).
CREATE TABLE Egresos (
    egr_id int IDENTITY(1,1) PRIMARY KEY,
    egr_loc_id int NOT NULL,
    egr_fecha date NOT NULL,
    egr_tipo varchar(10) NOT NULL,
    egr_emp_id int NOT NULL DEFAULT 0,
    egr_concepto varchar(150) NOT NULL,
    egr_monto decimal(12,2) NOT NULL,
    egr_us_id int NOT NULL,
    egr_fechaReg datetime NOT NULL DEFAULT getdate()
);
GO
CREATE VIEW V_Egresos AS
SELECT e.egr_id, e.egr_loc_id AS loc_id, e.egr_fecha AS Fecha, e.egr_tipo AS Tipo, e.egr_emp_id AS emp_id,
       isnull(m.emp_nombre, '') AS Empleado, e.egr_concepto AS Concepto, e.egr_monto AS Monto
FROM Egresos e LEFT JOIN Empleados m ON m.emp_id = e.egr_emp_id;
GO
CREATE PROCEDURE spEgresos_insert
    @loc_id int, @fecha date, @tipo varchar(10), @emp_id int, @concepto varchar(150), @monto decimal(12,2), @us_id int
AS
BEGIN
    INSERT INTO Egresos (egr_loc_id, egr_fecha, egr_tipo, egr_emp_id, egr_concepto, egr_monto, egr_us_id)
    VALUES (@loc_id, @fecha, @tipo, @emp_id, @concepto, @monto, @us_id);
END
GO
CREATE PROCEDURE spEgresos_Listar
    @loc_id int, @fecha1 date, @fecha2 date
AS
BEGIN
    SELECT egr_id, Fecha, Tipo, Empleado, Concepto, Monto FROM V_Egresos
    WHERE loc_id = @loc_id AND Fecha BETWEEN @fecha1 AND @fecha2 ORDER BY Fecha, egr_id;
END
GO
-- Adelantos y prestamos de un empleado (de todos con @emp_id 0).
CREATE PROCEDURE spPrestamos_Listar
    @emp_id int, @fecha1 date, @fecha2 date
AS
BEGIN
    SELECT egr_id, Fecha, Tipo, Empleado, Concepto, Monto FROM V_Egresos
    WHERE Tipo <> 'Gasto' AND (@emp_id = 0 OR emp_id = @emp_id) AND Fecha BETWEEN @fecha1 AND @fecha2
    ORDER BY Empleado, Fecha, egr_id;
END
GO
-- @emp_id 0 registra un empleado nuevo; otro lo modifica.
CREATE PROCEDURE spEmpleados_Guardar
    @emp_id int, @nombre varchar(150), @cargo varchar(20), @estado varchar(10)
AS
BEGIN
    IF @emp_id = 0
    BEGIN
        INSERT INTO Empleados (emp_nombre, emp_cargo, emp_estado) VALUES (@nombre, @cargo, @estado);
    END
    ELSE
    BEGIN
        UPDATE Empleados SET emp_nombre = @nombre, emp_cargo = @cargo, emp_estado = @estado WHERE emp_id = @emp_id;
    END
END
GO
-- Cobros del dia por forma de pago; los de "Otras Formas" se reparten en sus dos formas.
CREATE PROCEDURE spLiquidacionCaja
    @loc_id int, @fecha date
AS
BEGIN
    SELECT f.fpago_nombre AS FormaPago, sum(p.Monto) AS Monto
    FROM (SELECT cob_fpago_id AS fpago_id, cob_monto - cob_monto1 - cob_monto2 AS Monto, cob_loc_id, cob_fechaReg, cob_estadodoc FROM Cobranza
          UNION ALL SELECT cob_fpago1_id, cob_monto1, cob_loc_id, cob_fechaReg, cob_estadodoc FROM Cobranza
          UNION ALL SELECT cob_fpago2_id, cob_monto2, cob_loc_id, cob_fechaReg, cob_estadodoc FROM Cobranza) p
    INNER JOIN FormaPago f ON f.fpago_id = p.fpago_id
    WHERE p.Monto <> 0 AND p.cob_loc_id = @loc_id AND p.cob_estadodoc <> 'Anulado' AND cast(p.cob_fechaReg AS date) = @fecha
    GROUP BY f.fpago_nombre ORDER BY 1;
END
GO
CREATE PROCEDURE spVentas_Listar
    @local varchar(50), @fecha1 date, @fecha2 date
AS
BEGIN
    SELECT NroVenta, FechaVenta, Documento, Serie, Correlativo, Cliente, FormaPago, Monto FROM V_Ventas
    WHERE LocalVenta = @local AND Estado <> 'Anulado' AND cast(FechaVenta AS date) BETWEEN @fecha1 AND @fecha2
    ORDER BY FechaVenta;
END
GO
CREATE PROCEDURE spVentasDetalle_Listar
    @loc_id int, @fecha1 date, @fecha2 date
AS
BEGIN
    SELECT c.cob_ped_id AS NroVenta, c.cob_fechaReg AS FechaVenta, k.cat_nombre AS Producto, t.dtp_cantidad AS Cantidad,
           t.dtp_preciodescto AS Precio, t.dtp_importe AS Monto
    FROM Cobranza c
    INNER JOIN DTPEDIDOS t ON t.dtp_ped_id = c.cob_ped_id
    INNER JOIN Catalogo k ON k.cat_id = t.dtp_cat_id
    WHERE c.cob_loc_id = @loc_id AND c.cob_estadodoc <> 'Anulado' AND cast(c.cob_fechaReg AS date) BETWEEN @fecha1 AND @fecha2
    ORDER BY c.cob_fechaReg, t.dtp_id;
END
GO

-- Un pedido cobrado con boleta en efectivo y los egresos del dia, para que las consultas muestren datos.
DECLARE @ped bigint;
UPDATE Series SET serie_correlativo = serie_correlativo + 1 WHERE serie_nro = 'P001' AND serie_loc_id = 1;
INSERT INTO Pedidos (ped_cli_id, ped_dir_id, ped_loc_id, ped_us_id, ped_tpdoc_id, ped_serie, ped_nrodoc, ped_meza, ped_fpago_id,
                     ped_pagacon, ped_fcobro)
VALUES (4, 4, 1, 2, 5, 'P001', 1, 1, 1, 'Efectivo', 'Delivery Telf');
SET @ped = SCOPE_IDENTITY();
EXEC spDTPedidos_insert @ped, 7, 1, 28.00, 'Nuevo';
EXEC spDTPedidos_insert @ped, 5, 1, 10.00, 'Nuevo';
EXEC spCobranza_insert @ped, 1, 1, 'B001', 38.00, 2, 1, 1, '0001', 0, 0, 0, 0;
INSERT INTO Egresos (egr_loc_id, egr_fecha, egr_tipo, egr_emp_id, egr_concepto, egr_monto, egr_us_id)
VALUES (1, getdate(), 'Gasto', 0, 'Compra de gas', 45.00, 2), (1, getdate(), 'Adelanto', 3, 'Adelanto de quincena', 100.00, 2),
       (1, getdate(), 'Prestamo', 6, 'Prestamo personal', 200.00, 1);
GO
