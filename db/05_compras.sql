-- Proveedores (con su ubigeo) y las listas de la pantalla de compras.

-- Dep_id: el codigo INEI del departamento (los dos primeros digitos del ubigeo); FrmProveedor lista los de Dep_id < 25.
CREATE VIEW V_Departamentos AS
SELECT ubigeo_Departamento AS Departamento, max(CAST(Left(ubigeo_codigo, 2) AS int)) AS Dep_id
FROM Ubigeo
GROUP BY ubigeo_Departamento;
GO
-- Ubigeo = 'Departamento-Provincia-Distrito', como lo arma FrmProveedor para buscar el ubigeo_id.
CREATE VIEW V_Ubigeo AS
SELECT ubigeo_id, ubigeo_Departamento + '-' + ubigeo_Provincia + '-' + ubigeo_Distrito AS Ubigeo,
       ubigeo_Departamento AS Departamento, ubigeo_Provincia AS Provincia, ubigeo_Distrito AS Distrito
FROM Ubigeo;
GO
CREATE TABLE Proveedor (
    prov_id int IDENTITY(1,1) PRIMARY KEY,
    prov_nombre varchar(100) NOT NULL,
    prov_nroruc varchar(11) NOT NULL,
    prov_contacto varchar(60) NOT NULL DEFAULT '',
    prov_ubigeo_id int NOT NULL DEFAULT 0,
    prov_direccion varchar(150) NOT NULL DEFAULT '',
    prov_telefono varchar(30) NOT NULL DEFAULT '',
    prov_correo varchar(80) NOT NULL DEFAULT '',
    prov_estado varchar(10) NOT NULL DEFAULT 'Activo'
);
GO
CREATE VIEW V_Proveedor AS
SELECT p.prov_id AS Prov_id, p.prov_nroruc AS NroRuc, p.prov_nombre AS Proveedor, p.prov_contacto AS Contacto,
       p.prov_direccion AS Direccion, p.prov_telefono AS Telefono, p.prov_correo AS Correo, p.prov_estado AS Estado,
       isnull(u.ubigeo_Departamento, '') AS Departamento, isnull(u.ubigeo_Provincia, '') AS Provincia, isnull(u.ubigeo_Distrito, '') AS Distrito
FROM Proveedor p
LEFT JOIN Ubigeo u ON u.ubigeo_id = p.prov_ubigeo_id;
GO
CREATE PROCEDURE sp_Provee_insert @nombre varchar(100), @nroruc varchar(11), @contacto varchar(60), @ubigeo_id int,
    @direccion varchar(150), @telefono varchar(30), @correo varchar(80), @estado varchar(10)
AS
SET NOCOUNT ON;
INSERT INTO Proveedor (prov_nombre, prov_nroruc, prov_contacto, prov_ubigeo_id, prov_direccion, prov_telefono, prov_correo, prov_estado)
VALUES (@nombre, @nroruc, @contacto, @ubigeo_id, @direccion, @telefono, @correo, @estado);
SELECT CAST(SCOPE_IDENTITY() AS int) AS prov_id;
GO
CREATE PROCEDURE sp_Provee_update @prov_id int, @nombre varchar(100), @nroruc varchar(11), @contacto varchar(60), @ubigeo_id int,
    @direccion varchar(150), @telefono varchar(30), @correo varchar(80), @estado varchar(10)
AS
UPDATE Proveedor SET prov_nombre = @nombre, prov_nroruc = @nroruc, prov_contacto = @contacto, prov_ubigeo_id = @ubigeo_id,
       prov_direccion = @direccion, prov_telefono = @telefono, prov_correo = @correo, prov_estado = @estado
WHERE prov_id = @prov_id;
GO
CREATE TABLE TipoCompra (
    tpcompra_id int IDENTITY(1,1) PRIMARY KEY,
    tpcompra_nombre varchar(40) NOT NULL
);
GO
CREATE PROCEDURE spProveedor
AS
SELECT prov_id AS proveedorID, prov_nombre AS Proveedor FROM Proveedor WHERE prov_estado = 'Activo' ORDER BY prov_nombre;
GO
CREATE PROCEDURE spTipoCompra
AS
SELECT tpcompra_id AS tpcompraID, tpcompra_nombre AS tipoCompra FROM TipoCompra ORDER BY tpcompra_id;
GO
CREATE PROCEDURE spTipoDocumento
AS
SELECT tpdoc_id AS tpdocID, tpdoc_nombre AS tipoDocumento FROM TipoDocumento ORDER BY tpdoc_id;
GO
CREATE PROCEDURE spAlmacen
AS
SELECT loc_id AS AlmacenID, loc_nombre AS Almacen FROM Locales WHERE loc_estado = 'Activo' ORDER BY loc_nombre;
GO

INSERT INTO TipoCompra (tpcompra_nombre) VALUES ('Insumos'), ('Mercaderia'), ('Suministros'), ('Activos');
INSERT INTO Proveedor (prov_nombre, prov_nroruc, prov_contacto, prov_ubigeo_id, prov_direccion, prov_telefono, prov_correo)
SELECT 'AVICOLA SAN FERNANDO S.A.', '20100154308', 'Jorge Ramos', ubigeo_id, 'Av. Republica de Panama 4295', '012135300', 'ventas@sanfernando.example'
FROM Ubigeo WHERE ubigeo_codigo = '150103';
INSERT INTO Proveedor (prov_nombre, prov_nroruc, prov_contacto, prov_ubigeo_id, prov_direccion, prov_telefono, prov_correo)
SELECT 'DISTRIBUIDORA LIMA NORTE SAC', '20512345671', 'Rosa Quispe', ubigeo_id, 'Av. Alfredo Mendiola 1200', '015281234', 'pedidos@limanorte.example'
FROM Ubigeo WHERE ubigeo_codigo = '150117';
