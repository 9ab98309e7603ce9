-- Pedidos: formas de pago, motivos de anulacion, clientes y sus direcciones, ubigeo, mesas,
-- cabecera y detalle de pedidos, sus vistas y procedimientos.
CREATE TABLE FormaPago (
    fpago_id tinyint PRIMARY KEY,
    fpago_nombre varchar(30) NOT NULL
);
GO
CREATE TABLE MotivoAnulacion (
    motiv_id int IDENTITY(1,1) PRIMARY KEY,
    motiv_nombre varchar(60) NOT NULL,
    motiv_estado varchar(10) NOT NULL DEFAULT 'Activo'
);
GO
-- cli_id 1: cliente generico (documento '11111111'). cli_zona guarda el 1001 que envia Frmclientefact.
CREATE TABLE CLIENTES (
    cli_id int IDENTITY(1,1) PRIMARY KEY,
    cli_doc varchar(11) NOT NULL,
    cli_tipodoc varchar(1) NOT NULL DEFAULT '1',
    cli_Nombre varchar(200) NOT NULL,
    cli_direccion varchar(250) NOT NULL DEFAULT '',
    cli_telefono varchar(20) NOT NULL DEFAULT '',
    cli_correo varchar(100) NOT NULL DEFAULT '',
    cli_estado varchar(10) NOT NULL DEFAULT 'Activo',
    cli_zona int NOT NULL DEFAULT 0,
    cli_fechareg datetime NOT NULL DEFAULT getdate()
);
GO
CREATE TABLE Ubigeo (
    ubigeo_id int IDENTITY(1,1) PRIMARY KEY,
    ubigeo_codigo varchar(6) NOT NULL,
    ubigeo_Departamento varchar(40) NOT NULL,
    ubigeo_Provincia varchar(40) NOT NULL,
    ubigeo_Distrito varchar(60) NOT NULL
);
GO
-- Direcciones de entrega de cada cliente.
CREATE TABLE DireccionCli (
    dir_id int IDENTITY(1,1) PRIMARY KEY,
    dir_cli_id int NOT NULL,
    dir_direccion varchar(250) NOT NULL,
    dir_referencia varchar(250) NOT NULL DEFAULT '',
    dir_comollegar varchar(250) NOT NULL DEFAULT '',
    dir_ubigeo_id int NOT NULL DEFAULT 0,
    dir_estado varchar(10) NOT NULL DEFAULT 'Activo'
);
GO
CREATE TABLE Mesas (
    mesa_id int IDENTITY(1,1) PRIMARY KEY,
    mesa_loc_id int NOT NULL,
    mesa_nro int NOT NULL,
    mesa_psx int NOT NULL DEFAULT 0,
    mesa_psy int NOT NULL DEFAULT 0,
    mesa_estado varchar(10) NOT NULL DEFAULT 'Libre'
);
GO
-- ped_estadoV: Pedido, Enviado, Entregado, Cobrado, Anulado. ped_estadoP: Pendiente, Cancelado (pagado).
-- ped_mozo_id: empleado que despacha (V_Pedidos.Delivery). ped_meza: numero de orden del dia en el local.
CREATE TABLE Pedidos (
    ped_id bigint IDENTITY(1,1) PRIMARY KEY,
    ped_cli_id int NOT NULL,
    ped_dir_id int NOT NULL DEFAULT 0,
    ped_loc_id int NOT NULL,
    ped_us_id int NOT NULL,
    ped_tpdoc_id tinyint NOT NULL,
    ped_serie varchar(4) NOT NULL,
    ped_nrodoc int NOT NULL,
    ped_meza int NOT NULL,
    ped_fecha datetime NOT NULL DEFAULT getdate(),
    ped_comollego varchar(50) NOT NULL DEFAULT '',
    ped_fpago_id tinyint NOT NULL,
    ped_pagacon varchar(50) NOT NULL DEFAULT '',
    ped_fcobro varchar(20) NOT NULL DEFAULT '',
    ped_mcliente varchar(100) NOT NULL DEFAULT '',
    ped_observa varchar(250) NOT NULL DEFAULT '',
    ped_aplicadescto tinyint NOT NULL DEFAULT 0,
    ped_monto decimal(12,2) NOT NULL DEFAULT 0,
    ped_estadoV varchar(20) NOT NULL DEFAULT 'Pedido',
    ped_estadoP varchar(20) NOT NULL DEFAULT 'Pendiente',
    ped_hradespacho datetime NULL,
    ped_mozo_id int NULL,
    ped_motivoanula varchar(60) NOT NULL DEFAULT '',
    ped_usanula varchar(30) NOT NULL DEFAULT '',
    ped_locanula int NULL,
    ped_fechaanula datetime NULL
);
GO
-- dtp_importe: cantidad por el precio cobrado (el de descuento cuando el pedido lo aplica).
CREATE TABLE DTPEDIDOS (
    dtp_id bigint IDENTITY(1,1) PRIMARY KEY,
    dtp_ped_id bigint NOT NULL,
    dtp_cat_id int NOT NULL,
    dtp_cantidad decimal(10,2) NOT NULL,
    dtp_precio decimal(10,2) NOT NULL,
    dtp_preciodescto decimal(10,2) NOT NULL,
    dtp_montodescto decimal(10,2) NOT NULL DEFAULT 0,
    dtp_importe decimal(12,2) NOT NULL,
    dtp_estado varchar(20) NOT NULL DEFAULT 'Nuevo'
);
GO
CREATE VIEW V_Clientes AS
SELECT cli_id, cli_Nombre AS Cliente, cli_direccion AS Direccion, cli_correo AS Correo, cli_telefono AS telefono,
       cli_doc AS Ruc_Dni, cli_tipodoc AS TipoDoc, cli_estado AS Estado
FROM CLIENTES;
GO
CREATE VIEW V_DireccionCli AS
SELECT d.dir_id, d.dir_cli_id, cast(d.dir_id AS varchar(10)) + '|' + d.dir_direccion AS DireccionBusqueda,
       d.dir_direccion AS Direccion, d.dir_referencia AS Referencia, isnull(u.ubigeo_Distrito, '') AS distrito,
       d.dir_comollegar AS comollegar, d.dir_estado AS Estado
FROM DireccionCli d LEFT JOIN Ubigeo u ON u.ubigeo_id = d.dir_ubigeo_id;
GO
-- V_Pedidos esta en 04_cobranza.sql: Delivery y DocSunat salen de los empleados y la cobranza.
-- PosibleDescto: el precio con el descuento del catalogo, para aplicarlo al editar el pedido.
CREATE VIEW V_DTPedidos AS
SELECT t.dtp_ped_id AS ped_id, t.dtp_id, t.dtp_cat_id AS cat_id, c.cat_nombre AS Producto, t.dtp_cantidad AS Cant,
       t.dtp_precio AS Precio, t.dtp_importe AS Importe, c.cat_area AS Area, t.dtp_estado AS Estado,
       c.cat_descripcion AS Descripcion, t.dtp_preciodescto AS Preciodescto,
       Round(t.dtp_precio * (100 - c.cat_descto) / 100, 2) AS PosibleDescto
FROM DTPEDIDOS t INNER JOIN Catalogo c ON c.cat_id = t.dtp_cat_id;
GO
-- Devuelve el ped_id nuevo; el numero sale del correlativo de la serie y la orden del dia del local.
CREATE PROCEDURE spPedidos_insert
    @cli_id int, @dir_id int, @loc_id int, @us_id int, @tpdoc_id int, @comollego varchar(50), @serie varchar(4),
    @fpago_id int, @pagacon varchar(50), @fcobro varchar(20), @mcliente varchar(100), @observa varchar(250),
    @aplicadescto int
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @nro int, @orden int, @ped_id bigint;
    UPDATE Series SET serie_correlativo = serie_correlativo + 1
    WHERE serie_nro = @serie AND serie_tpdoc_id = @tpdoc_id AND serie_loc_id = @loc_id;
    SELECT @nro = serie_correlativo FROM Series WHERE serie_nro = @serie AND serie_tpdoc_id = @tpdoc_id AND serie_loc_id = @loc_id;
    SELECT @orden = isnull(max(ped_meza), 0) + 1 FROM Pedidos WHERE ped_loc_id = @loc_id AND ped_fecha >= cast(getdate() AS date);
    INSERT INTO Pedidos (ped_cli_id, ped_dir_id, ped_loc_id, ped_us_id, ped_tpdoc_id, ped_serie, ped_nrodoc, ped_meza, ped_comollego,
                         ped_fpago_id, ped_pagacon, ped_fcobro, ped_mcliente, ped_observa, ped_aplicadescto)
    VALUES (@cli_id, @dir_id, @loc_id, @us_id, @tpdoc_id, @serie, @nro, @orden, @comollego,
            @fpago_id, @pagacon, @fcobro, @mcliente, @observa, @aplicadescto);
    SET @ped_id = SCOPE_IDENTITY();
    SELECT @ped_id AS ped_id;
END
GO
CREATE PROCEDURE spPedidos_update
    @ped_id bigint, @cli_id int, @dir_id int, @us_id int, @tpdoc_id int, @comollego varchar(50), @fpago_id int,
    @pagacon varchar(50), @observa varchar(250), @aplicadescto int
AS
BEGIN
    UPDATE Pedidos SET ped_cli_id = @cli_id, ped_dir_id = @dir_id, ped_us_id = @us_id, ped_tpdoc_id = @tpdoc_id,
           ped_comollego = @comollego, ped_fpago_id = @fpago_id, ped_pagacon = @pagacon, ped_observa = @observa,
           ped_aplicadescto = @aplicadescto
    WHERE ped_id = @ped_id;
END
GO
-- 5 argumentos sin descuento, 7 con el precio de descuento y el descuento por unidad; rehace el total.
CREATE PROCEDURE spDTPedidos_insert
    @ped_id bigint, @cat_id int, @cantidad decimal(10,2), @precio decimal(10,2), @estado varchar(20),
    @preciodescto decimal(10,2) = NULL, @montodescto decimal(10,2) = 0
AS
BEGIN
    DECLARE @total decimal(12,2);
    SET @preciodescto = isnull(@preciodescto, @precio);
    INSERT INTO DTPEDIDOS (dtp_ped_id, dtp_cat_id, dtp_cantidad, dtp_precio, dtp_preciodescto, dtp_montodescto, dtp_importe, dtp_estado)
    VALUES (@ped_id, @cat_id, @cantidad, @precio, @preciodescto, @montodescto, Round(@cantidad * @preciodescto, 2), @estado);
    SELECT @total = sum(dtp_importe) FROM DTPEDIDOS WHERE dtp_ped_id = @ped_id;
    UPDATE Pedidos SET ped_monto = @total WHERE ped_id = @ped_id;
END
GO
CREATE PROCEDURE spPedidos_delete
    @ped_id bigint, @motivo varchar(60), @loc_id int, @usuario varchar(30)
AS
BEGIN
    UPDATE Pedidos SET ped_estadoV = 'Anulado', ped_motivoanula = @motivo, ped_locanula = @loc_id, ped_usanula = @usuario,
           ped_fechaanula = getdate()
    WHERE ped_id = @ped_id;
END
GO
CREATE PROCEDURE spDireccionInsert
    @cli_id int, @direccion varchar(250), @referencia varchar(250), @comollegar varchar(250), @ubigeo_id int
AS
BEGIN
    INSERT INTO DireccionCli (dir_cli_id, dir_direccion, dir_referencia, dir_comollegar, dir_ubigeo_id, dir_estado)
    VALUES (@cli_id, @direccion, @referencia, @comollegar, @ubigeo_id, 'Activo');
END
GO
CREATE PROCEDURE spDireccionUpdate
    @dir_id int, @cli_id int, @direccion varchar(250), @referencia varchar(250), @comollegar varchar(250),
    @ubigeo_id int, @estado varchar(10)
AS
BEGIN
    UPDATE DireccionCli SET dir_cli_id = @cli_id, dir_direccion = @direccion, dir_referencia = @referencia,
           dir_comollegar = @comollegar, dir_ubigeo_id = @ubigeo_id, dir_estado = @estado
    WHERE dir_id = @dir_id;
END
GO
-- Alta o cambio del cliente por su documento; devuelve cli_id.
CREATE PROCEDURE spClienteFact
    @nombre varchar(200), @doc varchar(11), @direccion varchar(250), @telefono varchar(20), @estado varchar(10),
    @zona int, @tipodoc varchar(1), @correo varchar(100)
AS
BEGIN
    SET NOCOUNT ON;
    DECLARE @cli_id int;
    SELECT @cli_id = cli_id FROM CLIENTES WHERE cli_doc = @doc;
    IF @cli_id IS NULL
    BEGIN
        INSERT INTO CLIENTES (cli_doc, cli_tipodoc, cli_Nombre, cli_direccion, cli_telefono, cli_correo, cli_estado, cli_zona)
        VALUES (@doc, @tipodoc, @nombre, @direccion, @telefono, @correo, @estado, @zona);
        SET @cli_id = SCOPE_IDENTITY();
    END
    ELSE
    BEGIN
        UPDATE CLIENTES SET cli_tipodoc = @tipodoc, cli_Nombre = @nombre, cli_direccion = @direccion, cli_telefono = @telefono,
               cli_correo = @correo, cli_estado = @estado, cli_zona = @zona
        WHERE cli_id = @cli_id;
    END
    SELECT @cli_id AS cli_id;
END
GO

INSERT INTO FormaPago (fpago_id, fpago_nombre)
VALUES (1, 'Efectivo'), (2, 'Tarjeta'), (3, 'Yape_Plin'), (4, 'Deposito PY'), (5, 'Deposito Rapid'), (6, 'Otras Formas');
INSERT INTO MotivoAnulacion (motiv_nombre)
VALUES ('Cliente cancelo el pedido'), ('Error al tomar el pedido'), ('Direccion fuera de zona'), ('Pedido duplicado');

-- Callao va bajo el departamento 'Lima': FrmNuevaDir busca los distritos con ubigeo_Departamento='Lima'.
INSERT INTO Ubigeo (ubigeo_codigo, ubigeo_Departamento, ubigeo_Provincia, ubigeo_Distrito) VALUES
('150101', 'Lima', 'Lima', 'Lima'), ('150102', 'Lima', 'Lima', 'Ancon'), ('150103', 'Lima', 'Lima', 'Ate'),
('150104', 'Lima', 'Lima', 'Barranco'), ('150105', 'Lima', 'Lima', 'Brena'), ('150106', 'Lima', 'Lima', 'Carabayllo'),
('150107', 'Lima', 'Lima', 'Chaclacayo'), ('150108', 'Lima', 'Lima', 'Chorrillos'), ('150109', 'Lima', 'Lima', 'Cieneguilla'),
('150110', 'Lima', 'Lima', 'Comas'), ('150111', 'Lima', 'Lima', 'El Agustino'), ('150112', 'Lima', 'Lima', 'Independencia'),
('150113', 'Lima', 'Lima', 'Jesus Maria'), ('150114', 'Lima', 'Lima', 'La Molina'), ('150115', 'Lima', 'Lima', 'La Victoria'),
('150116', 'Lima', 'Lima', 'Lince'), ('150117', 'Lima', 'Lima', 'Los Olivos'), ('150118', 'Lima', 'Lima', 'Lurigancho'),
('150119', 'Lima', 'Lima', 'Lurin'), ('150120', 'Lima', 'Lima', 'Magdalena del Mar'), ('150121', 'Lima', 'Lima', 'Pueblo Libre'),
('150122', 'Lima', 'Lima', 'Miraflores'), ('150123', 'Lima', 'Lima', 'Pachacamac'), ('150124', 'Lima', 'Lima', 'Pucusana'),
('150125', 'Lima', 'Lima', 'Puente Piedra'), ('150126', 'Lima', 'Lima', 'Punta Hermosa'), ('150127', 'Lima', 'Lima', 'Punta Negra'),
('150128', 'Lima', 'Lima', 'Rimac'), ('150129', 'Lima', 'Lima', 'San Bartolo'), ('150130', 'Lima', 'Lima', 'San Borja'),
('150131', 'Lima', 'Lima', 'San Isidro'), ('150132', 'Lima', 'Lima', 'San Juan de Lurigancho'),
('150133', 'Lima', 'Lima', 'San Juan de Miraflores'), ('150134', 'Lima', 'Lima', 'San Luis'),
('150135', 'Lima', 'Lima', 'San Martin de Porres'), ('150136', 'Lima', 'Lima', 'San Miguel'), ('150137', 'Lima', 'Lima', 'Santa Anita'),
('150138', 'Lima', 'Lima', 'Santa Maria del Mar'), ('150139', 'Lima', 'Lima', 'Santa Rosa'), ('150140', 'Lima', 'Lima', 'Santiago de Surco'),
('150141', 'Lima', 'Lima', 'Surquillo'), ('150142', 'Lima', 'Lima', 'Villa El Salvador'), ('150143', 'Lima', 'Lima', 'Villa Maria del Triunfo'),
('070101', 'Lima', 'Callao', 'Callao'), ('070102', 'Lima', 'Callao', 'Bellavista'), ('070103', 'Lima', 'Callao', 'Carmen de la Legua Reynoso'),
('070104', 'Lima', 'Callao', 'La Perla'), ('070105', 'Lima', 'Callao', 'La Punta'), ('070106', 'Lima', 'Callao', 'Ventanilla'),
('070107', 'Lima', 'Callao', 'Mi Peru');

-- Seudo clientes: T1 (el generico, con nombre libre), 333 y 555 (para llevar); y dos clientes con telefono.
INSERT INTO CLIENTES (cli_doc, cli_tipodoc, cli_Nombre, cli_telefono) VALUES ('11111111', '1', 'CLIENTES VARIOS', 'T1');
INSERT INTO CLIENTES (cli_doc, cli_tipodoc, cli_Nombre, cli_telefono) VALUES ('333', '1', 'PARA LLEVAR 333', '333');
INSERT INTO CLIENTES (cli_doc, cli_tipodoc, cli_Nombre, cli_telefono) VALUES ('555', '1', 'PARA LLEVAR 555', '555');
INSERT INTO CLIENTES (cli_doc, cli_tipodoc, cli_Nombre, cli_direccion, cli_telefono, cli_correo)
VALUES ('41234567', '1', 'JUAN CARLOS PEREZ HUAMAN', 'Av. Arequipa 1234, Lince', '987654321', 'jperez@correo.pe');
INSERT INTO CLIENTES (cli_doc, cli_tipodoc, cli_Nombre, cli_direccion, cli_telefono, cli_correo)
VALUES ('20512345671', '6', 'DISTRIBUIDORA LOS ANDES S.A.C.', 'Jr. Los Andes 456, Ate', '014567890', 'ventas@losandes.pe');
INSERT INTO DireccionCli (dir_cli_id, dir_direccion, dir_referencia, dir_ubigeo_id) VALUES (1, 'En el local', 'Mostrador', 1);
INSERT INTO DireccionCli (dir_cli_id, dir_direccion, dir_referencia, dir_ubigeo_id) VALUES (2, 'En el local', 'Mostrador', 1);
INSERT INTO DireccionCli (dir_cli_id, dir_direccion, dir_referencia, dir_ubigeo_id) VALUES (3, 'En el local', 'Mostrador', 1);
INSERT INTO DireccionCli (dir_cli_id, dir_direccion, dir_referencia, dir_comollegar, dir_ubigeo_id)
VALUES (4, 'Av. Arequipa 1234', 'Frente al parque', 'Porton verde', 16);
INSERT INTO DireccionCli (dir_cli_id, dir_direccion, dir_referencia, dir_comollegar, dir_ubigeo_id, dir_estado)
VALUES (4, 'Calle Los Pinos 120', 'Casa de la madre', '', 22, 'Inactivo');
INSERT INTO DireccionCli (dir_cli_id, dir_direccion, dir_referencia, dir_comollegar, dir_ubigeo_id)
VALUES (5, 'Jr. Los Andes 456', 'Almacen azul', 'Entrar por la puerta lateral', 3);

INSERT INTO Mesas (mesa_loc_id, mesa_nro, mesa_psx, mesa_psy)
VALUES (1, 1, 20, 30), (1, 2, 150, 30), (1, 3, 280, 30), (1, 4, 20, 120), (1, 5, 150, 120), (1, 6, 280, 120);
GO
