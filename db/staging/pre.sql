-- MariaDB, sql_mode=MSSQL. PRE/REL additions (worrying and relevant operations).
-- Uses the INU views inu_oper / inu_alarma (db/staging/inu.sql).

-- Officers (FrmFuncionario's columns); the worrying-operations filter lists them.
CREATE TABLE IF NOT EXISTS FUNCIONARIO (
  IdFuncionario INT AUTO_INCREMENT PRIMARY KEY,
  NoEmpleado VARCHAR(20),
  Nombre VARCHAR(100),
  ApellidoPaterno VARCHAR(100),
  ApellidoMaterno VARCHAR(100),
  FechaNacimiento DATETIME,
  IdSexo INT,
  IdPaisNacimiento INT,
  IdEstadoNacimiento INT,
  IdPais INT,
  IdEstado INT,
  IdMunicipio INT,
  IdPlaza INT,
  IdNacionalidad INT,
  IdSucursal INT,
  RFC VARCHAR(13),
  CURP VARCHAR(18),
  Calle VARCHAR(200),
  NumeroExt VARCHAR(20),
  NumeroInt VARCHAR(20),
  Colonia VARCHAR(100),
  CP VARCHAR(5),
  Telefono VARCHAR(20),
  Email VARCHAR(100),
  Area VARCHAR(100),
  Departamento VARCHAR(100),
  Puesto VARCHAR(100),
  FechaAlta DATETIME,
  FechaBaja DATETIME,
  Estatus INT
);
-- The officer in charge of an account: a worrying operation is found through the account's officer.
ALTER TABLE CUENTA ADD COLUMN IF NOT EXISTS IdFuncionario INT;
-- The employee reported in a worrying-operation alarm (OperPreoAdminDetalle).
CREATE TABLE FuncionarioReportado (
  IdTransaccion INT NOT NULL,
  IdProducto INT NOT NULL,
  IdAlarma INT NOT NULL,
  IdPatron INT NOT NULL,
  Nombre VARCHAR(100),
  ApePaterno VARCHAR(100),
  ApeMaterno VARCHAR(100),
  RFC VARCHAR(13),
  CURP VARCHAR(18),
  FechaNacimiento DATETIME,
  Domicilio VARCHAR(200),
  Colonia VARCHAR(200),
  IdPlaza INT,
  Telefono VARCHAR(20),
  ActividadEcon VARCHAR(10),
  PRIMARY KEY (IdTransaccion, IdProducto, IdAlarma, IdPatron)
);

DELIMITER $$

CREATE OR REPLACE PROCEDURE sp_ConsultaXFuncionario()
BEGIN
  SELECT IdFuncionario AS clave, TRIM(CONCAT_WS(' ', Nombre, ApellidoPaterno, ApellidoMaterno)) AS nombre
  FROM FUNCIONARIO ORDER BY nombre;
END$$

-- Operations of one product in the period whose account belongs to the officer (NULL = any); with an
-- alarm type only the operations that carry that alarm, otherwise every operation with its worrying alarm if any.
CREATE OR REPLACE PROCEDURE pre_Preocupantes(IN pProducto INT, IN pFuncionario INT, IN pIni DATE, IN pFin DATE, IN pTipo INT)
BEGIN
  SELECT o.IdTransaccion AS IDTRANSACCION, o.no_cuenta AS NOCUENTA, o.Fecha AS FECHA, o.NumeroReferencia AS NUMEROREFERENCIA,
         o.NombreCliente AS NOMBREORAZONS, o.MontoMB AS MONTOMB,
         TRIM(CONCAT_WS(' ', f.Nombre, f.ApellidoPaterno, f.ApellidoMaterno)) AS FUNCIONARIO, e.ESTATUSALARMA AS ESTATUS,
         IFNULL(tr.Razon, '') AS RAZON, IFNULL(tr.Nota, '') AS NOTA, o.IdCuenta AS IDCUENTA,
         IFNULL(o.TipoPersona, 1) AS IDTIPOPERSONA, cl.idpaisnacionalidad AS IDNACIONALIDAD,
         o.IdSubProducto AS IDSUBPRODUCTO, IFNULL(tr.IdPatron, 1) AS IDPATRON
  FROM inu_oper o
  JOIN CUENTA ct ON ct.IdCuenta = o.IdCuenta
  LEFT JOIN CLIENTE cl ON cl.idcliente = ct.idcliente
  LEFT JOIN FUNCIONARIO f ON f.IdFuncionario = ct.IdFuncionario
  LEFT JOIN TransaccionReporte tr ON tr.IdTransaccion = o.IdTransaccion AND tr.IdProducto = o.IdProducto AND tr.IdTipoAlarma = 3
  LEFT JOIN CAT_ESTATUSALARMA e ON e.IDESTATUSALARMA = tr.IdEstatusAlarma
  WHERE o.IdProducto = pProducto AND DATE(o.Fecha) BETWEEN pIni AND pFin
    AND (pFuncionario IS NULL OR ct.IdFuncionario = pFuncionario) AND (pTipo IS NULL OR tr.IdTipoAlarma = pTipo)
  ORDER BY o.Fecha, o.IdTransaccion;
END$$

CREATE OR REPLACE PROCEDURE sp_ReportPreocupanteBT(IN pFuncionario INT, IN pProducto INT, IN pIni DATE, IN pFin DATE, IN pTipo INT)
BEGIN CALL pre_Preocupantes(IFNULL(pProducto, 1), pFuncionario, pIni, pFin, pTipo); END$$
CREATE OR REPLACE PROCEDURE sp_ReportPreocupanteMCapitales(IN pFuncionario INT, IN pProducto INT, IN pIni DATE, IN pFin DATE, IN pTipo INT)
BEGIN CALL pre_Preocupantes(IFNULL(pProducto, 2), pFuncionario, pIni, pFin, pTipo); END$$
CREATE OR REPLACE PROCEDURE sp_ReportPreocupanteBI(IN pFuncionario INT, IN pProducto INT, IN pIni DATE, IN pFin DATE, IN pTipo INT)
BEGIN CALL pre_Preocupantes(IFNULL(pProducto, 7), pFuncionario, pIni, pFin, pTipo); END$$
CREATE OR REPLACE PROCEDURE sp_ReportPreocupanteCredito(IN pFuncionario INT, IN pProducto INT, IN pIni DATE, IN pFin DATE, IN pTipo INT)
BEGIN CALL pre_Preocupantes(IFNULL(pProducto, 8), pFuncionario, pIni, pFin, pTipo); END$$
CREATE OR REPLACE PROCEDURE sp_ReportPreocupanteDivisas(IN pFuncionario INT, IN pProducto INT, IN pIni DATE, IN pFin DATE, IN pTipo INT)
BEGIN CALL pre_Preocupantes(IFNULL(pProducto, 11), pFuncionario, pIni, pFin, pTipo); END$$

CREATE OR REPLACE PROCEDURE spConsultarDetFuncionarioReportado(IN pTransaccion INT, IN pProducto INT, IN pAlarma INT, IN pPatron INT)
BEGIN
  SELECT r.Nombre, r.ApePaterno, r.ApeMaterno, r.RFC, r.CURP, r.FechaNacimiento, r.Domicilio, r.Colonia, p.IdEstado,
         p.PLAZA, r.Telefono, r.ActividadEcon
  FROM FuncionarioReportado r LEFT JOIN CAT_PLAZA p ON p.IDPLAZA = r.IdPlaza
  WHERE r.IdTransaccion = pTransaccion AND r.IdProducto = pProducto AND r.IdAlarma = pAlarma AND r.IdPatron = pPatron;
END$$

-- Saves (insert or replace) the reported employee of one alarm; refuses a city that is not in the catalogue.
CREATE OR REPLACE PROCEDURE spDetFuncionarioReportado(IN pTransaccion INT, IN pProducto INT, IN pAlarma INT, IN pPatron INT,
  IN pNombre VARCHAR(100), IN pPaterno VARCHAR(100), IN pMaterno VARCHAR(100), IN pRFC VARCHAR(13), IN pCURP VARCHAR(18),
  IN pFechaNac DATE, IN pDomicilio VARCHAR(200), IN pColonia VARCHAR(200), IN pPlaza VARCHAR(20), IN pTelefono VARCHAR(20),
  IN pActividad VARCHAR(10))
BEGIN
  IF NOT EXISTS (SELECT 1 FROM CAT_PLAZA WHERE CAST(IDPLAZA AS CHAR) = pPlaza) THEN
    SELECT -1 AS Resultado, 'La ciudad no existe en el catálogo.' AS MsgError;
  ELSE
    REPLACE INTO FuncionarioReportado VALUES (pTransaccion, pProducto, pAlarma, pPatron, pNombre, pPaterno, pMaterno, pRFC,
      pCURP, pFechaNac, pDomicilio, pColonia, pPlaza, pTelefono, pActividad);
    SELECT 1 AS Resultado, '' AS MsgError;
  END IF;
END$$

-- Relevant-operation alarms (type 1) of one product in the period; amounts at positions 24 and 25.
CREATE OR REPLACE PROCEDURE pre_Relevantes(IN pProducto INT, IN pCliente INT, IN pCuenta VARCHAR(30), IN pIni DATE, IN pFin DATE)
BEGIN
  SELECT REPLACE(a.producto, ' ', '') AS PRODUCTO, a.PATRON, a.ESTATUSALARMA AS ESTATUS, a.NombreCliente AS CLIENTE, a.RFC,
         a.no_cuenta AS NUMEROCUENTA, a.Fecha AS FECHA, a.Hora AS HORA, a.NumeroReferencia AS REFERENCIA,
         a.SubProducto AS SUBPRODUCTO, a.tipooperacion AS OPERACION, a.Instrumento AS INSTRUMENTO, a.Moneda AS MONEDA,
         a.Sucursal AS SUCURSAL, a.FechaDeteccion AS FECHADETECCION, a.Nota AS NOTA, a.Razon AS RAZON,
         a.IdTransaccion AS IDTRANSACCION, a.IdProducto AS IDPRODUCTO, a.IdSubproducto AS IDSUBPRODUCTO,
         a.IdPatron AS IDPATRON, a.IdEstatusAlarma AS IDESTATUSTRANSACCION, a.IdCuenta AS IDCUENTA, a.idcliente AS IDCLIENTE,
         a.Monto AS MONTO, a.MontoMB AS MONTOMB
  FROM inu_alarma a
  WHERE a.IdTipoAlarma = 1 AND a.IdProducto = pProducto AND DATE(a.Fecha) BETWEEN pIni AND pFin
    AND (pCliente IS NULL OR a.idcliente = pCliente) AND (pCuenta IS NULL OR a.no_cuenta = pCuenta)
  ORDER BY a.Fecha, a.IdTransaccion;
END$$

CREATE OR REPLACE PROCEDURE sp_ReportRelevanteBT(IN pCliente INT, IN pCuenta VARCHAR(30), IN pIni DATE, IN pFin DATE)
BEGIN CALL pre_Relevantes(1, pCliente, pCuenta, pIni, pFin); END$$
CREATE OR REPLACE PROCEDURE sp_ReportRelevanteMCapitales(IN pCliente INT, IN pCuenta VARCHAR(30), IN pIni DATE, IN pFin DATE)
BEGIN CALL pre_Relevantes(2, pCliente, pCuenta, pIni, pFin); END$$
CREATE OR REPLACE PROCEDURE sp_ReportRelevanteBI(IN pCliente INT, IN pCuenta VARCHAR(30), IN pIni DATE, IN pFin DATE)
BEGIN CALL pre_Relevantes(7, pCliente, pCuenta, pIni, pFin); END$$
CREATE OR REPLACE PROCEDURE sp_ReportRelevanteCDTO(IN pCliente INT, IN pCuenta VARCHAR(30), IN pIni DATE, IN pFin DATE)
BEGIN CALL pre_Relevantes(8, pCliente, pCuenta, pIni, pFin); END$$
CREATE OR REPLACE PROCEDURE sp_ReportRelevanteDivisas(IN pCliente INT, IN pCuenta VARCHAR(30), IN pIni DATE, IN pFin DATE)
BEGIN CALL pre_Relevantes(11, pCliente, pCuenta, pIni, pFin); END$$

-- Legacy relevant-operations grid (RepRelevantes): the rows of reporterelevantes.
CREATE OR REPLACE PROCEDURE spGridRelevantes()
BEGIN
  SELECT f.idtransaccion AS TRANSACCION, p.producto AS PRODUCTO, TRIM(CONCAT_WS(' ', c.CLIENTENOM, c.APATERNO, c.AMATERNO)) AS CLIENTE,
         f.fecha AS FECHA, f.monto AS MONTO, m.ALIASID AS DIVISA, f.nota AS NOTA
  FROM reporterelevantes f LEFT JOIN cat_producto p ON p.idproducto = f.idproducto LEFT JOIN CAT_MONEDA m ON m.IDMONEDA = f.idmoneda
  LEFT JOIN CUENTA ct ON ct.no_cuenta = f.no_cuenta LEFT JOIN CLIENTE c ON c.idcliente = ct.idcliente ORDER BY f.fecha;
END$$

DELIMITER ;
