-- Login y arranque: locales, usuarios, tipos de documento y series.
CREATE TABLE Locales (
    loc_id int IDENTITY(1,1) PRIMARY KEY,
    loc_nombre varchar(50) NOT NULL,
    loc_Actividad varchar(20) NOT NULL DEFAULT 'Ventas',
    loc_estado varchar(10) NOT NULL DEFAULT 'Activo',
    loc_codestab varchar(4) NOT NULL,
    loc_rucvinculado varchar(11) NOT NULL,
    loc_rutaapi varchar(200) NOT NULL,
    loc_token varchar(200) NOT NULL
);
GO
-- us_loc_id NULL: el usuario entra a todos los locales (Nlocal 'TODOS').
CREATE TABLE Usuarios (
    us_id int IDENTITY(1,1) PRIMARY KEY,
    us_usuario varchar(30) NOT NULL,
    us_clave varchar(30) NOT NULL,
    us_loc_id int NULL REFERENCES Locales (loc_id),
    us_coperaciones varchar(10) NOT NULL,
    us_nivel int NOT NULL DEFAULT 1,
    us_estado varchar(10) NOT NULL DEFAULT 'Activo'
);
GO
CREATE VIEW V_Usuarios AS
SELECT u.us_id, u.us_usuario AS Usuario, u.us_clave AS Clave, isnull(u.us_loc_id, 0) AS loc_id,
       isnull(l.loc_nombre, 'TODOS') AS Nlocal, u.us_coperaciones AS COPeraciones, u.us_nivel AS Nivel, u.us_estado AS Estado
FROM Usuarios u LEFT JOIN Locales l ON l.loc_id = u.us_loc_id;
GO
CREATE TABLE TipoDocumento (
    tpdoc_id tinyint PRIMARY KEY,
    tpdoc_nombre varchar(40) NOT NULL
);
GO
-- serie_correlativo: ultimo numero emitido en la serie.
CREATE TABLE Series (
    serie_id int IDENTITY(1,1) PRIMARY KEY,
    serie_nro varchar(4) NOT NULL,
    serie_tpdoc_id tinyint NOT NULL REFERENCES TipoDocumento (tpdoc_id),
    serie_loc_id int NOT NULL REFERENCES Locales (loc_id),
    serie_correlativo int NOT NULL DEFAULT 0,
    serie_estado varchar(10) NOT NULL DEFAULT 'Activo'
);
GO
CREATE VIEW v_Serie AS
SELECT s.serie_nro AS Serie, t.tpdoc_nombre AS TipoDoc, s.serie_estado AS Estado, s.serie_loc_id AS loc_id
FROM Series s INNER JOIN TipoDocumento t ON t.tpdoc_id = s.serie_tpdoc_id;
GO
INSERT INTO Locales (loc_nombre, loc_Actividad, loc_estado, loc_codestab, loc_rucvinculado, loc_rutaapi, loc_token)
VALUES ('Local Central', 'Ventas', 'Activo', '0001', '20100000001', 'http://127.0.0.1:8081/api/v1/sellatec', 'token-de-prueba'),
       ('AlmacenGeneral', 'Almacen', 'Activo', '0002', '20100000001', 'http://127.0.0.1:8081/api/v1/sellatec', 'token-de-prueba');
INSERT INTO TipoDocumento (tpdoc_id, tpdoc_nombre)
VALUES (1, 'Boleta Electronica'), (2, 'Factura Electronica'), (3, 'Proforma'), (4, 'Guia Traslado'), (5, 'Nota de Venta');
INSERT INTO Series (serie_nro, serie_tpdoc_id, serie_loc_id) VALUES ('B001', 1, 1), ('F001', 2, 1), ('P001', 5, 1);
INSERT INTO Usuarios (us_usuario, us_clave, us_loc_id, us_coperaciones, us_nivel)
VALUES ('Admin', '456', NULL, 'SI', 1), ('caja1', '123', 1, 'CAJA', 2);
GO
