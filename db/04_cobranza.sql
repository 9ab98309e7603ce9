-- Cobranza: empleados (despacho), cobros con su comprobante, las tablas del TXT del comprobante
-- electronico (NUBEFACT, NUBEFACT_ITEMS), vistas de ventas y sus procedimientos.
CREATE TABLE Empleados (
    emp_id int IDENTITY(1,1) PRIMARY KEY,
    emp_nombre varchar(150) NOT NULL,
    emp_cargo varchar(20) NOT NULL,
    emp_estado varchar(10) NOT NULL DEFAULT 'Activo'
);
GO
-- empdatos (FrmopcionesPedido) y Emp_Datos (clsBd) son el mismo nombre.
CREATE VIEW V_Empleados AS
SELECT emp_id, emp_nombre AS empdatos, emp_nombre AS Emp_Datos, emp_cargo AS Cargo, emp_estado AS Estado
FROM Empleados;
GO
-- Un cobro por pedido. cob_corre: numero del comprobante en su serie, sin ceros a la izquierda.
-- cob_estadodoc: Emitido, Anulado. cob_estado: Registrado, TXT (archivo escrito), OSE (aceptado).
-- cob_estadoSunat: la cadena del QR o la respuesta de error del OSE.
CREATE TABLE Cobranza (
    cob_id int IDENTITY(1,1) PRIMARY KEY,
    cob_ped_id bigint NOT NULL,
    cob_fpago_id tinyint NOT NULL,
    cob_tpdoc_id tinyint NOT NULL,
    cob_serie varchar(4) NOT NULL,
    cob_corre varchar(8) NOT NULL,
    cob_monto decimal(12,2) NOT NULL,
    cob_us_id int NOT NULL,
    cob_loc_id int NOT NULL,
    cob_cli_id int NOT NULL,
    cob_codestab varchar(4) NOT NULL,
    cob_fpago1_id int NOT NULL DEFAULT 0,
    cob_fpago2_id int NOT NULL DEFAULT 0,
    cob_monto1 decimal(12,2) NOT NULL DEFAULT 0,
    cob_monto2 decimal(12,2) NOT NULL DEFAULT 0,
    cob_fechaReg datetime NOT NULL DEFAULT getdate(),
    cob_estadodoc varchar(20) NOT NULL DEFAULT 'Emitido',
    cob_estado varchar(10) NOT NULL DEFAULT 'Registrado',
    cob_estadoSunat varchar(max) NOT NULL DEFAULT ''
);
GO
-- Cabecera del comprobante electronico, texto ya formateado, en el orden de las lineas del TXT.
-- Estado: el ped_id como texto.
CREATE TABLE NUBEFACT (
    operacion varchar(30), tipo_de_comprobante varchar(2), serie varchar(4), numero varchar(8), sunat_transaction varchar(2),
    cliente_tipo_de_documento varchar(1), cliente_numero_de_documento varchar(15), cliente_denominacion varchar(200),
    cliente_direccion varchar(250), cliente_email varchar(100), cliente_email_1 varchar(100), cliente_email_2 varchar(100),
    fecha_de_emision varchar(10), fecha_de_vencimiento varchar(10), moneda varchar(1), tipo_de_cambio varchar(10),
    porcentaje_de_igv varchar(6), descuento_global varchar(20), total_descuento varchar(20), total_anticipo varchar(20),
    total_gravada varchar(20), total_inafecta varchar(20), total_exonerada varchar(20), total_igv varchar(20),
    total_gratuita varchar(20), total_otros_cargos varchar(20), total varchar(20), percepcion_tipo varchar(2),
    percepcion_base_imponible varchar(20), total_percepcion varchar(20), total_incluido_percepcion varchar(20),
    detraccion varchar(5), observaciones varchar(250), documento_que_se_modifica_tipo varchar(2),
    documento_que_se_modifica_serie varchar(4), documento_que_se_modifica_numero varchar(8), tipo_de_nota_de_credito varchar(2),
    tipo_de_nota_de_debito varchar(2), enviar_automaticamente_a_la_sunat varchar(5), enviar_automaticamente_al_cliente varchar(5),
    codigo_unico varchar(20), condiciones_de_pago varchar(100), medio_de_pago varchar(100), placa_vehiculo varchar(10),
    orden_compra_servicio varchar(20), formato_de_pdf varchar(10),
    Estado varchar(20) NOT NULL
);
GO
CREATE TABLE NUBEFACT_ITEMS (
    item varchar(4), unidad_medida varchar(3), codigo_interno varchar(20), descripcion_producto varchar(250), cantidad varchar(20),
    valor_unitario varchar(20), precio_unitario varchar(20), descuento_antesdimpuesto varchar(20), subtotal varchar(20),
    tipo_igv varchar(2), total_igv varchar(20), total_linea varchar(20), anticipo varchar(5), serie_anticipo varchar(4),
    numero_anticipo varchar(8), codigo_sunat varchar(10),
    Estado varchar(20) NOT NULL
);
GO
-- V_Pedidos: Delivery es el empleado que despacha (igual a V_Empleados.empdatos), DocSunat el comprobante.
CREATE VIEW V_Pedidos AS
SELECT p.ped_id, p.ped_serie AS Serie, p.ped_nrodoc AS Nrodoc, p.ped_meza AS NroOrden, p.ped_fecha AS Fecha,
       format(p.ped_fecha, 'HH:mm') AS HoraP, c.cli_id, c.cli_Nombre AS Cliente, c.cli_telefono AS Telefono,
       c.cli_doc AS Ruc_Dni, p.ped_mcliente AS Mcliente, p.ped_dir_id AS dir_id,
       isnull(d.dir_direccion, '') AS Direccion, isnull(d.dir_referencia, '') AS Referencia,
       isnull(d.dir_comollegar, '') AS Comollegar, isnull(u.ubigeo_Distrito, '') AS Distrito,
       p.ped_monto AS Monto, p.ped_pagacon AS PagaCon, isnull(f.fpago_nombre, '') AS FormaPago, p.ped_fpago_id AS fpago_id,
       p.ped_estadoV AS EstadoV, p.ped_estadoP AS EstadoP, p.ped_aplicadescto AS Aplicadescto, p.ped_fcobro AS TipoServicio,
       p.ped_observa AS Observacion, isnull(t.tpdoc_nombre, '') AS TpDocumento,
       isnull(k.cob_serie + '-' + k.cob_corre, '') AS DocSunat, p.ped_mozo_id AS emp_id,
       isnull(e.emp_nombre, '') AS Delivery, p.ped_loc_id AS loc_id, l.loc_nombre AS Nlocal, p.ped_us_id AS us_id
FROM Pedidos p
INNER JOIN CLIENTES c ON c.cli_id = p.ped_cli_id
INNER JOIN Locales l ON l.loc_id = p.ped_loc_id
LEFT JOIN DireccionCli d ON d.dir_id = p.ped_dir_id
LEFT JOIN Ubigeo u ON u.ubigeo_id = d.dir_ubigeo_id
LEFT JOIN FormaPago f ON f.fpago_id = p.ped_fpago_id
LEFT JOIN TipoDocumento t ON t.tpdoc_id = p.ped_tpdoc_id
LEFT JOIN Empleados e ON e.emp_id = p.ped_mozo_id
LEFT JOIN Cobranza k ON k.cob_ped_id = p.ped_id;
GO
-- FrmconsultaCobranza lee la columna 0 (el pedido) y la 7 (el tipo de documento).
CREATE VIEW V_Ventas AS
SELECT c.cob_ped_id AS NroVenta, c.cob_fechaReg AS FechaVenta, l.loc_nombre AS LocalVenta, c.cob_serie AS Serie,
       c.cob_corre AS Correlativo, k.cli_Nombre AS Cliente, c.cob_monto AS Monto, isnull(t.tpdoc_nombre, '') AS Documento,
       isnull(f.fpago_nombre, '') AS FormaPago, c.cob_estadodoc AS Estado, c.cob_estado AS EstadoOSE
FROM Cobranza c
INNER JOIN Locales l ON l.loc_id = c.cob_loc_id
INNER JOIN CLIENTES k ON k.cli_id = c.cob_cli_id
LEFT JOIN TipoDocumento t ON t.tpdoc_id = c.cob_tpdoc_id
LEFT JOIN FormaPago f ON f.fpago_id = c.cob_fpago_id;
GO
-- La reimpresion lee las columnas por posicion: 3 FormaPago, 4 Documento, 5 Serie, 6 Correlativo, 9 Monto, 10, 11.
CREATE VIEW V_CobranzaNueva AS
SELECT c.cob_id, c.cob_ped_id AS Serv_id, c.cob_fechaReg, isnull(f.fpago_nombre, '') AS FormaPago,
       upper(isnull(t.tpdoc_nombre, '')) AS Documento, c.cob_serie AS Serie, c.cob_corre AS Correlativo,
       cast(round(c.cob_monto / 1.105, 2) AS decimal(12,2)) AS Subtotal,
       c.cob_monto - cast(round(c.cob_monto / 1.105, 2) AS decimal(12,2)) AS IGV, c.cob_monto AS Monto,
       k.cli_doc AS NroRuc_Dni, k.cli_Nombre AS RazonSocial
FROM Cobranza c
INNER JOIN CLIENTES k ON k.cli_id = c.cob_cli_id
LEFT JOIN TipoDocumento t ON t.tpdoc_id = c.cob_tpdoc_id
LEFT JOIN FormaPago f ON f.fpago_id = c.cob_fpago_id;
GO
-- Rehace la cabecera y los items del comprobante de un pedido cobrado (IGV 10.5%: restaurantes).
CREATE PROCEDURE spGeneraFactElectronicaNubeFact
    @NroVenta bigint
AS
BEGIN
    DECLARE @venta varchar(20), @tpdoc int, @serie varchar(4), @numero varchar(8), @cli_id int, @monto decimal(12,2),
            @gravada decimal(12,2), @fecha datetime, @fpago varchar(30);
    SET @venta = cast(@NroVenta AS varchar(20));
    DELETE FROM NUBEFACT WHERE Estado = @venta;
    DELETE FROM NUBEFACT_ITEMS WHERE Estado = @venta;
    SELECT @tpdoc = c.cob_tpdoc_id, @serie = c.cob_serie, @numero = c.cob_corre, @cli_id = c.cob_cli_id, @monto = c.cob_monto,
           @fecha = c.cob_fechaReg, @fpago = f.fpago_nombre
    FROM Cobranza c INNER JOIN FormaPago f ON f.fpago_id = c.cob_fpago_id
    WHERE c.cob_ped_id = @NroVenta;
    SET @gravada = round(@monto / 1.105, 2);
    INSERT INTO NUBEFACT (operacion, tipo_de_comprobante, serie, numero, sunat_transaction, cliente_tipo_de_documento,
        cliente_numero_de_documento, cliente_denominacion, cliente_direccion, cliente_email, fecha_de_emision, moneda,
        porcentaje_de_igv, total_gravada, total_igv, total, detraccion, enviar_automaticamente_a_la_sunat,
        enviar_automaticamente_al_cliente, medio_de_pago, Estado)
    SELECT 'generar_comprobante', CASE WHEN @tpdoc = 2 THEN '1' ELSE '2' END, @serie, @numero, '1', cli_tipodoc,
        cli_doc, cli_Nombre, cli_direccion, cli_correo, format(@fecha, 'dd-MM-yyyy'), '1',
        '10.50', cast(@gravada AS varchar(20)), cast(@monto - @gravada AS varchar(20)), cast(@monto AS varchar(20)), 'false', 'true',
        'false', @fpago, @venta
    FROM CLIENTES WHERE cli_id = @cli_id;
    INSERT INTO NUBEFACT_ITEMS (item, unidad_medida, codigo_interno, descripcion_producto, cantidad, valor_unitario, precio_unitario,
        subtotal, tipo_igv, total_igv, total_linea, anticipo, Estado)
    SELECT 'item', 'NIU', c.cat_codigo, c.cat_nombre, cast(t.dtp_cantidad AS varchar(20)),
        cast(cast(round(t.dtp_preciodescto / 1.105, 4) AS decimal(12,4)) AS varchar(20)), cast(t.dtp_preciodescto AS varchar(20)),
        cast(cast(round(t.dtp_importe / 1.105, 2) AS decimal(12,2)) AS varchar(20)), '1',
        cast(t.dtp_importe - cast(round(t.dtp_importe / 1.105, 2) AS decimal(12,2)) AS varchar(20)),
        cast(t.dtp_importe AS varchar(20)), 'false', @venta
    FROM DTPEDIDOS t INNER JOIN Catalogo c ON c.cat_id = t.dtp_cat_id
    WHERE t.dtp_ped_id = @NroVenta;
END
GO
-- 13 argumentos en el orden de FrmopcionesPedido; devuelve el numero del comprobante.
-- Boleta (1) y factura (2): arma el comprobante electronico y deja el pedido cobrado.
CREATE PROCEDURE spCobranza_insert
    @ped_id bigint, @fpago_id int, @tpdoc_id int, @serie varchar(4), @monto decimal(12,2), @us_id int, @loc_id int,
    @cli_id int, @codestab varchar(4), @fpago1_id int, @fpago2_id int, @monto1 decimal(12,2), @monto2 decimal(12,2)
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @nro int;
    UPDATE Series SET serie_correlativo = serie_correlativo + 1 WHERE serie_nro = @serie AND serie_loc_id = @loc_id;
    SELECT @nro = serie_correlativo FROM Series WHERE serie_nro = @serie AND serie_loc_id = @loc_id;
    INSERT INTO Cobranza (cob_ped_id, cob_fpago_id, cob_tpdoc_id, cob_serie, cob_corre, cob_monto, cob_us_id, cob_loc_id, cob_cli_id,
                          cob_codestab, cob_fpago1_id, cob_fpago2_id, cob_monto1, cob_monto2)
    VALUES (@ped_id, @fpago_id, @tpdoc_id, @serie, cast(@nro AS varchar(8)), @monto, @us_id, @loc_id, @cli_id,
            @codestab, @fpago1_id, @fpago2_id, @monto1, @monto2);
    IF @tpdoc_id = 1 OR @tpdoc_id = 2
    BEGIN
        UPDATE Pedidos SET ped_estadoV = 'Cobrado', ped_estadoP = 'Cancelado', ped_fpago_id = @fpago_id, ped_loc_id = @loc_id,
               ped_us_id = @us_id
        WHERE ped_id = @ped_id;
        EXEC spGeneraFactElectronicaNubeFact @ped_id;
    END
    SELECT cast(@nro AS varchar(8)) AS numero;
END
GO
-- Anula el cobro (el comprobante queda Anulado) y el pedido, y abre un pedido nuevo sin pagar con
-- las mismas lineas y el siguiente numero de su serie.
CREATE PROCEDURE spCobranza_Delete
    @cob_id int
AS
BEGIN
    DECLARE @ped_id bigint, @nuevo bigint, @serie varchar(4), @tpdoc int, @loc_id int, @nro int;
    SELECT @ped_id = cob_ped_id FROM Cobranza WHERE cob_id = @cob_id AND cob_estadodoc <> 'Anulado';
    IF @ped_id IS NULL RETURN;
    UPDATE Cobranza SET cob_estadodoc = 'Anulado' WHERE cob_id = @cob_id;
    SELECT @serie = ped_serie, @tpdoc = ped_tpdoc_id, @loc_id = ped_loc_id FROM Pedidos WHERE ped_id = @ped_id;
    UPDATE Series SET serie_correlativo = serie_correlativo + 1
    WHERE serie_nro = @serie AND serie_tpdoc_id = @tpdoc AND serie_loc_id = @loc_id;
    SELECT @nro = serie_correlativo FROM Series WHERE serie_nro = @serie AND serie_tpdoc_id = @tpdoc AND serie_loc_id = @loc_id;
    INSERT INTO Pedidos (ped_cli_id, ped_dir_id, ped_loc_id, ped_us_id, ped_tpdoc_id, ped_serie, ped_nrodoc, ped_meza, ped_comollego,
                         ped_fpago_id, ped_pagacon, ped_fcobro, ped_mcliente, ped_observa, ped_aplicadescto, ped_monto)
    SELECT ped_cli_id, ped_dir_id, ped_loc_id, ped_us_id, ped_tpdoc_id, ped_serie, @nro, ped_meza, ped_comollego,
           ped_fpago_id, ped_pagacon, ped_fcobro, ped_mcliente, ped_observa, ped_aplicadescto, ped_monto
    FROM Pedidos WHERE ped_id = @ped_id;
    SET @nuevo = SCOPE_IDENTITY();
    INSERT INTO DTPEDIDOS (dtp_ped_id, dtp_cat_id, dtp_cantidad, dtp_precio, dtp_preciodescto, dtp_montodescto, dtp_importe, dtp_estado)
    SELECT @nuevo, dtp_cat_id, dtp_cantidad, dtp_precio, dtp_preciodescto, dtp_montodescto, dtp_importe, dtp_estado
    FROM DTPEDIDOS WHERE dtp_ped_id = @ped_id;
    UPDATE Pedidos SET ped_estadoV = 'Anulado', ped_motivoanula = 'Cobranza anulada', ped_fechaanula = getdate() WHERE ped_id = @ped_id;
END
GO
CREATE PROCEDURE spLocalesVenta
AS
BEGIN
    SELECT loc_id AS localID, loc_nombre AS localNombre FROM Locales WHERE loc_estado = 'Activo' AND loc_Actividad = 'Ventas';
END
GO

INSERT INTO Empleados (emp_nombre, emp_cargo, emp_estado) VALUES
('ROSA DIAZ VEGA', 'Administrador', 'Activo'), ('MIGUEL SOTO RIOS', 'Mozo', 'Activo'), ('PEDRO RAMOS CRUZ', 'Delivery', 'Activo'),
('LUIS TORRES PAZ', 'Delivery', 'Activo'), ('JORGE LEON DIAZ', 'Delivery', 'Inactivo'), ('ANA CHAVEZ ROJAS', 'Cocinero', 'Activo');
GO
