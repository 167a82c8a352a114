-- MariaDB, sql_mode=MSSQL. INU additions.

-- Every product table with its product id (2 and 3 share MERCADODECAPITALES).
CREATE OR REPLACE VIEW inu_operacion AS
  SELECT 1 AS IdProducto, t.* FROM BANCATRADICIONAL t UNION ALL
  SELECT 2, t.* FROM MERCADODECAPITALES t UNION ALL
  SELECT 3, t.* FROM MERCADODECAPITALES t UNION ALL
  SELECT 4, t.* FROM SOCIEDADESDEINVERSION t UNION ALL
  SELECT 5, t.* FROM TESORERIA t UNION ALL
  SELECT 6, t.* FROM DERIVADOS t UNION ALL
  SELECT 7, t.* FROM BANCAINTERNACIONAL t UNION ALL
  SELECT 8, t.* FROM CREDITO t UNION ALL
  SELECT 11, t.* FROM DIVISAS t;

-- One operation with its account, client and catalogue texts.
CREATE OR REPLACE VIEW inu_oper AS
  SELECT o.IdProducto, o.IdTransaccion, o.IdSubProducto, o.IdTipoOperacion, o.IdInstrumentoMonetario, o.IdMoneda,
         o.IdSucursal, o.Monto, o.MontoMB, o.Fecha, o.Hora, o.NumeroReferencia, ct.IdCuenta, ct.no_cuenta, cl.idcliente,
         TRIM(CONCAT_WS(' ', cl.CLIENTENOM, cl.APATERNO, cl.AMATERNO)) AS NombreCliente, cl.RFC, cl.TipoPersona,
         sp.SubProducto, tp.tipooperacion, im.Nombre AS Instrumento, mn.ALIASID AS Moneda, sc.NOMBRESUCURSAL AS Sucursal
  FROM inu_operacion o
  LEFT JOIN CUENTA ct ON ct.IdCuenta = o.IdCuenta
  LEFT JOIN CLIENTE cl ON cl.idcliente = ct.idcliente
  LEFT JOIN cat_subproducto sp ON sp.IdSubProducto = o.IdSubProducto
  LEFT JOIN cat_tipooperacion tp ON tp.idtipooperacion = o.IdTipoOperacion
  LEFT JOIN CAT_INSTRUMENTOMONETARIO im ON im.IdInstrumentoMonetario = o.IdInstrumentoMonetario
  LEFT JOIN CAT_MONEDA mn ON mn.IDMONEDA = o.IdMoneda
  LEFT JOIN CAT_SUCURSAL sc ON sc.IDSUCURSAL = o.IdSucursal;

-- One alarm with its operation.
CREATE OR REPLACE VIEW inu_alarma AS
  SELECT tr.IdTransaccion, tr.IdProducto, tr.IdSubProducto AS IdSubproducto, tr.IdPatron, tr.IdTipoAlarma,
         tr.IdEstatusAlarma, ta.ALARMA AS TipoAlarma, p.PATRON, e.ESTATUSALARMA, tr.Fecha AS FechaAlarma,
         tr.FechaDeteccion, tr.Nota, tr.Razon, tr.b24H, cp.producto,
         CASE WHEN tr.IdPatron = 4 THEN 'USUARIO' ELSE 'SISTEMA' END AS ReportadoPor,
         o.IdCuenta, o.no_cuenta, o.idcliente, o.NombreCliente, o.RFC, o.TipoPersona, o.Monto, o.MontoMB, o.Fecha, o.Hora,
         o.NumeroReferencia, o.SubProducto, o.tipooperacion, o.Instrumento, o.Moneda, o.Sucursal
  FROM TransaccionReporte tr
  LEFT JOIN inu_oper o ON o.IdProducto = tr.IdProducto AND o.IdTransaccion = tr.IdTransaccion
  LEFT JOIN CAT_TIPO_ALARMA ta ON ta.IDTIPOALARMA = tr.IdTipoAlarma
  LEFT JOIN cat_patron p ON p.IDPATRON = tr.IdPatron
  LEFT JOIN CAT_ESTATUSALARMA e ON e.IDESTATUSALARMA = tr.IdEstatusAlarma
  LEFT JOIN cat_producto cp ON cp.idproducto = tr.IdProducto;

DELIMITER $$

-- Unusual alarms of one product (review screens); the option argument only names which filters are set.
CREATE OR REPLACE PROCEDURE inu_Revision(IN pProducto INT, IN pIni DATE, IN pFin DATE, IN pCliente INT,
  IN pCuenta VARCHAR(30), IN pPatron INT, IN pEstatus INT)
BEGIN
  SET pCuenta = NULLIF(NULLIF(TRIM(pCuenta), 'NULL'), '');
  SELECT IdTransaccion, IdProducto, IdSubproducto, IdPatron, IdEstatusAlarma AS IdEstatusTransaccion, PATRON,
         ReportadoPor, NombreCliente AS `NOMBRE DEL CLIENTE`, no_cuenta AS `NUMERO DE CUENTA`, Fecha AS FECHA,
         Monto AS MONTO, Hora, NumeroReferencia AS REFERENCIA, IdTransaccion AS `NUMERO Transaccion`,
         ESTATUSALARMA AS ESTATUS, IdCuenta AS idcuenta, IdTransaccion AS IdTransaccion1, NumeroReferencia, no_cuenta,
         Nota AS NOTA, Razon AS RAZON
  FROM inu_alarma
  WHERE IdProducto = pProducto AND IdTipoAlarma = 2 AND DATE(FechaAlarma) BETWEEN pIni AND pFin
    AND (pCliente IS NULL OR idcliente = pCliente) AND (pCuenta IS NULL OR no_cuenta = pCuenta)
    AND (pPatron IS NULL OR IdPatron = pPatron) AND (pEstatus IS NULL OR IdEstatusAlarma = pEstatus)
  ORDER BY FechaAlarma, IdTransaccion;
END$$

CREATE OR REPLACE PROCEDURE ReporteInusualCredito(IN pOpcion INT, IN pIni DATE, IN pFin DATE, IN pCliente INT,
  IN pCuenta VARCHAR(30), IN pPatron INT, IN pEstatus INT)
BEGIN
  CALL inu_Revision(8, pIni, pFin, pCliente, pCuenta, pPatron, pEstatus);
END$$

CREATE OR REPLACE PROCEDURE ReporteInusualBancaTradicional(IN pOpcion INT, IN pIni DATE, IN pFin DATE, IN pCliente INT,
  IN pCuenta VARCHAR(30), IN pPatron INT, IN pEstatus INT)
BEGIN
  CALL inu_Revision(1, pIni, pFin, pCliente, pCuenta, pPatron, pEstatus);
END$$

CREATE OR REPLACE PROCEDURE ReporteInusualProductos(IN pOpcion INT, IN pIni DATE, IN pFin DATE, IN pCliente INT,
  IN pCuenta VARCHAR(30), IN pPatron INT, IN pEstatus INT, IN pPerfil INT, IN pProducto INT)
BEGIN
  CALL inu_Revision(pProducto, pIni, pFin, pCliente, pCuenta, pPatron, pEstatus);
END$$

-- Alarm history of one product (all alarm types). Historico = 'X' when the client has alarms of the product before
-- pIni. pDetalle = 1 puts the alarm type first (detail screens compare column 0 with 'RELEVANTE'), Historico empty.
CREATE OR REPLACE PROCEDURE inu_Historico(IN pDetalle INT, IN pProducto INT, IN pPatron INT, IN pCliente INT,
  IN pCuenta VARCHAR(30), IN pEstatus INT, IN pIni DATE, IN pFin DATE)
BEGIN
  SET pCuenta = NULLIF(NULLIF(TRIM(pCuenta), 'NULL'), '');
  DROP TEMPORARY TABLE IF EXISTS inu_h;
  CREATE TEMPORARY TABLE inu_h AS
    SELECT CASE WHEN pDetalle = 1 THEN x.TipoAlarma WHEN EXISTS (SELECT 1 FROM inu_alarma h WHERE h.idcliente = x.idcliente AND h.IdProducto = x.IdProducto
                AND DATE(h.FechaAlarma) < pIni) THEN 'X' ELSE '' END AS c0,
           CASE WHEN pDetalle = 1 THEN '' ELSE x.TipoAlarma END AS c1,
           x.IdTransaccion, x.IdProducto, x.IdSubproducto, x.IdPatron, x.PATRON, x.IdEstatusAlarma AS IdEstatusTransaccion,
           x.ESTATUSALARMA AS ESTATUS, x.idcliente AS IdCliente, x.ReportadoPor, x.Monto AS MONTO,
           x.NombreCliente AS `NOMBRE DEL CLIENTE`, x.NumeroReferencia, x.Monto AS MontoOperacion, x.MontoMB,
           (SELECT AVG(s.Monto) FROM inu_oper s WHERE s.IdCuenta = x.IdCuenta AND s.IdProducto = x.IdProducto) AS Promedio,
           x.Fecha AS FECHA, x.Hora AS HORA, x.no_cuenta AS `NUMERO DE CUENTA`, x.IdCuenta AS idCuenta,
           x.Sucursal AS SUCURSAL, x.tipooperacion AS `TIPO OPERACION`, x.Instrumento AS INSTRUMENTO, x.Moneda AS MONEDA,
           (SELECT SUM(s.Monto) FROM inu_oper s WHERE s.IdCuenta = x.IdCuenta AND s.IdProducto = x.IdProducto
              AND DATE(s.Fecha) BETWEEN pIni AND pFin) AS MontoPeriodo,
           (SELECT MAX(s.Monto) FROM inu_oper s WHERE s.IdCuenta = x.IdCuenta AND s.IdProducto = x.IdProducto) AS MontoMaximo,
           (SELECT MIN(s.Monto) FROM inu_oper s WHERE s.IdCuenta = x.IdCuenta AND s.IdProducto = x.IdProducto) AS MontoMinimo,
           x.MontoMB AS MontoMonedaBase, x.FechaDeteccion AS `FECHA DETECCION`, x.Nota AS NOTA, x.Razon AS RAZON,
           x.b24H AS Alarma24H, x.producto AS PRODUCTO, x.SubProducto AS SUBPRODUCTO, x.RFC, x.TipoPersona
    FROM inu_alarma x
    WHERE x.IdProducto = pProducto AND DATE(x.FechaAlarma) BETWEEN pIni AND pFin
      AND (pCliente IS NULL OR x.idcliente = pCliente) AND (pCuenta IS NULL OR x.no_cuenta = pCuenta)
      AND (pPatron IS NULL OR x.IdPatron = pPatron) AND (pEstatus IS NULL OR x.IdEstatusAlarma = pEstatus);
  IF pDetalle = 1 THEN
    ALTER TABLE inu_h RENAME COLUMN c0 TO TipoAlarma, RENAME COLUMN c1 TO Historico;
  ELSE
    ALTER TABLE inu_h RENAME COLUMN c0 TO Historico, RENAME COLUMN c1 TO TipoAlarma;
  END IF;
  SELECT * FROM inu_h ORDER BY FECHA, IdTransaccion;
  DROP TEMPORARY TABLE inu_h;
END$$

CREATE OR REPLACE PROCEDURE ReporteInusualHistoricoCDTO(IN pPatron INT, IN pCliente INT, IN pCuenta VARCHAR(30),
  IN pEstatus INT, IN pIni DATE, IN pFin DATE)
BEGIN
  CALL inu_Historico(0, 8, pPatron, pCliente, pCuenta, pEstatus, pIni, pFin);
END$$

CREATE OR REPLACE PROCEDURE ReporteInusualHistoricoBI(IN pPatron INT, IN pCliente INT, IN pCuenta VARCHAR(30),
  IN pEstatus INT, IN pIni DATE, IN pFin DATE)
BEGIN
  CALL inu_Historico(0, 7, pPatron, pCliente, pCuenta, pEstatus, pIni, pFin);
END$$

CREATE OR REPLACE PROCEDURE ReporteInusualHistoricoBT(IN pPatron INT, IN pCliente INT, IN pCuenta VARCHAR(30),
  IN pEstatus INT, IN pIni DATE, IN pFin DATE)
BEGIN
  CALL inu_Historico(0, 1, pPatron, pCliente, pCuenta, pEstatus, pIni, pFin);
END$$

CREATE OR REPLACE PROCEDURE ReporteInusualHistoricoDIVISAS(IN pPatron INT, IN pCliente INT, IN pCuenta VARCHAR(30),
  IN pEstatus INT, IN pIni DATE, IN pFin DATE)
BEGIN
  CALL inu_Historico(0, 11, pPatron, pCliente, pCuenta, pEstatus, pIni, pFin);
END$$

CREATE OR REPLACE PROCEDURE ReporteInusualHistoricoMCapitales(IN pIni DATE, IN pFin DATE, IN pCliente INT,
  IN pCuenta VARCHAR(30), IN pPatron INT, IN pEstatus INT)
BEGIN
  CALL inu_Historico(0, 2, pPatron, pCliente, pCuenta, pEstatus, pIni, pFin);
END$$

-- Detail screens: a client's alarms in the period before the selected one.
CREATE OR REPLACE PROCEDURE ReporteInusualHistorico(IN pIni DATE, IN pFin DATE, IN pCliente INT, IN p4 VARCHAR(30),
  IN p5 VARCHAR(30), IN p6 VARCHAR(30))
BEGIN
  CALL inu_Historico(1, 8, NULL, pCliente, NULL, NULL, pIni, pFin);
END$$

CREATE OR REPLACE PROCEDURE ReporteInusualHistoricoDIV(IN pIni DATE, IN pFin DATE, IN pCliente INT, IN p4 VARCHAR(30),
  IN p5 VARCHAR(30), IN p6 VARCHAR(30))
BEGIN
  CALL inu_Historico(1, 11, NULL, pCliente, NULL, NULL, pIni, pFin);
END$$

CREATE OR REPLACE PROCEDURE sp_ConsultaPatrones()
BEGIN
  SELECT IDPATRON AS clave, PATRON AS nombre FROM cat_patron WHERE ACTIVO = 1 ORDER BY PATRON;
END$$

CREATE OR REPLACE PROCEDURE sp_ConsultarCuenta(IN pCliente INT)
BEGIN
  SELECT no_cuenta AS Clave, no_cuenta AS Nombre FROM CUENTA WHERE idcliente = pCliente ORDER BY no_cuenta;
END$$

-- Accounts of a client with operations in the product table named (without spaces).
CREATE OR REPLACE PROCEDURE sp_ConsultarCtaXProducto(IN pCliente INT, IN pProducto VARCHAR(50))
BEGIN
  SELECT DISTINCT o.no_cuenta AS clave, o.no_cuenta AS nombre FROM inu_oper o
  JOIN cat_producto p ON p.idproducto = o.IdProducto AND REPLACE(p.producto, ' ', '') = pProducto
  WHERE o.idcliente = pCliente ORDER BY o.no_cuenta;
END$$

CREATE OR REPLACE PROCEDURE spLlenaListaRazon()
BEGIN
  SELECT id AS clave, Razon AS nombre FROM RAZON WHERE ACTIVO = 1 ORDER BY Razon;
END$$

CREATE OR REPLACE PROCEDURE spBuscaClientePorNombre(IN pTexto VARCHAR(150))
BEGIN
  SELECT idcliente AS CLAVE, TRIM(CONCAT_WS(' ', CLIENTENOM, APATERNO, AMATERNO)) AS nombre, RFC FROM CLIENTE
  WHERE TRIM(CONCAT_WS(' ', CLIENTENOM, APATERNO, AMATERNO)) LIKE pTexto ORDER BY nombre;
END$$

-- Operations of a product not yet captured as a new unusual operation (pattern 4).
CREATE OR REPLACE PROCEDURE inu_Nueva(IN pProducto INT, IN pCliente INT, IN pCuenta VARCHAR(30), IN pIni DATE, IN pFin DATE)
BEGIN
  SELECT o.IdTransaccion, o.IdCuenta, o.no_cuenta AS `NUMERO DE CUENTA`, o.NombreCliente AS `NOMBRE O RAZON SOCIAL`,
         o.idcliente AS IdCliente, o.Fecha AS FECHA, o.IdSubProducto, o.SubProducto AS SUBPRODUCTO, o.IdTipoOperacion,
         o.tipooperacion AS `TIPO OPERACION`, o.IdInstrumentoMonetario, o.Instrumento AS INSTRUMENTO, o.IdMoneda,
         o.Moneda AS MONEDA, o.IdSucursal, o.Monto AS MONTO, o.NumeroReferencia AS `NUMERO REFERENCIA`, o.Hora AS HORA
  FROM inu_oper o
  WHERE o.IdProducto = pProducto AND DATE(o.Fecha) BETWEEN pIni AND pFin
    AND (pCliente IS NULL OR o.idcliente = pCliente) AND (pCuenta IS NULL OR o.no_cuenta = pCuenta)
    AND NOT EXISTS (SELECT 1 FROM TransaccionReporte t WHERE t.IdTransaccion = o.IdTransaccion AND t.IdProducto = o.IdProducto
                    AND t.IdPatron = 4)
  ORDER BY o.Fecha, o.IdTransaccion;
END$$

CREATE OR REPLACE PROCEDURE sp_NuevaInusualBT(IN pCliente INT, IN pCuenta VARCHAR(30), IN pIni DATE, IN pFin DATE)
BEGIN CALL inu_Nueva(1, pCliente, pCuenta, pIni, pFin); END$$
CREATE OR REPLACE PROCEDURE sp_NuevaInusualMCapitales(IN pCliente INT, IN pCuenta VARCHAR(30), IN pIni DATE, IN pFin DATE)
BEGIN CALL inu_Nueva(2, pCliente, pCuenta, pIni, pFin); END$$
CREATE OR REPLACE PROCEDURE sp_NuevaInusualCredito(IN pCliente INT, IN pCuenta VARCHAR(30), IN pIni DATE, IN pFin DATE)
BEGIN CALL inu_Nueva(8, pCliente, pCuenta, pIni, pFin); END$$
CREATE OR REPLACE PROCEDURE sp_NuevaInusualBI(IN pCliente INT, IN pCuenta VARCHAR(30), IN pIni DATE, IN pFin DATE)
BEGIN CALL inu_Nueva(7, pCliente, pCuenta, pIni, pFin); END$$
CREATE OR REPLACE PROCEDURE sp_NuevaInusualDivisas(IN pCliente INT, IN pCuenta VARCHAR(30), IN pIni DATE, IN pFin DATE)
BEGIN CALL inu_Nueva(11, pCliente, pCuenta, pIni, pFin); END$$

-- Fractioned alarms (pattern 104 on the largest operation; its parts in FraccionadasDET).
CREATE OR REPLACE PROCEDURE inu_Fraccionadas(IN pProducto INT, IN pCliente INT, IN pCuenta VARCHAR(30), IN pEstatus INT,
  IN pIni DATE, IN pFin DATE)
BEGIN
  SELECT a.IdTransaccion AS IDTRANSACCION, a.IdSubproducto AS IDSUBPRODUCTO, a.NombreCliente AS NOMBREORAZONS,
         a.NumeroReferencia AS NUMEROREFERENCIA, a.no_cuenta AS `NUMERO DE CUENTA`, a.Fecha AS FECHA,
         a.ESTATUSALARMA AS ESTATUS,
         (SELECT SUM(o.Monto) FROM FraccionadasDET f JOIN inu_oper o ON o.IdProducto = a.IdProducto
            AND o.IdTransaccion = f.id_transaccionPROD WHERE f.ID_MaxTransaccion = a.IdTransaccion) AS MONTO,
         (SELECT COUNT(*) FROM FraccionadasDET f WHERE f.ID_MaxTransaccion = a.IdTransaccion) AS OPERACIONES,
         a.IdEstatusAlarma AS idestatusalarma, a.IdCuenta AS IDCUENTA
  FROM inu_alarma a
  WHERE a.IdProducto = pProducto AND a.IdPatron = 104 AND DATE(a.FechaAlarma) BETWEEN pIni AND pFin
    AND (pCliente IS NULL OR a.idcliente = pCliente) AND (pCuenta IS NULL OR a.no_cuenta = pCuenta)
    AND (pEstatus IS NULL OR a.IdEstatusAlarma = pEstatus)
  ORDER BY a.FechaAlarma, a.IdTransaccion;
END$$

CREATE OR REPLACE PROCEDURE sp_ReportFraccionadasBT(IN pProducto INT, IN pCliente INT, IN pCuenta VARCHAR(30), IN pEstatus INT, IN pIni DATE, IN pFin DATE)
BEGIN CALL inu_Fraccionadas(1, pCliente, pCuenta, pEstatus, pIni, pFin); END$$
CREATE OR REPLACE PROCEDURE sp_ReportFraccionadasMCAPITALES(IN pProducto INT, IN pCliente INT, IN pCuenta VARCHAR(30), IN pEstatus INT, IN pIni DATE, IN pFin DATE)
BEGIN CALL inu_Fraccionadas(2, pCliente, pCuenta, pEstatus, pIni, pFin); END$$
CREATE OR REPLACE PROCEDURE sp_ReportFraccionadasBI(IN pProducto INT, IN pCliente INT, IN pCuenta VARCHAR(30), IN pEstatus INT, IN pIni DATE, IN pFin DATE)
BEGIN CALL inu_Fraccionadas(7, pCliente, pCuenta, pEstatus, pIni, pFin); END$$
CREATE OR REPLACE PROCEDURE sp_ReportFraccionadasCDTO(IN pProducto INT, IN pCliente INT, IN pCuenta VARCHAR(30), IN pEstatus INT, IN pIni DATE, IN pFin DATE)
BEGIN CALL inu_Fraccionadas(8, pCliente, pCuenta, pEstatus, pIni, pFin); END$$
CREATE OR REPLACE PROCEDURE sp_ReportFraccionadasDIVISAS(IN pProducto INT, IN pCliente INT, IN pCuenta VARCHAR(30), IN pEstatus INT, IN pIni DATE, IN pFin DATE)
BEGIN CALL inu_Fraccionadas(11, pCliente, pCuenta, pEstatus, pIni, pFin); END$$

CREATE OR REPLACE PROCEDURE inu_FraccionadasDetalle(IN pProducto INT, IN pId INT)
BEGIN
  SELECT o.IdTransaccion, o.Fecha AS FECHA, o.Hora AS HORA, o.no_cuenta AS `NUMERO DE CUENTA`, o.Monto AS MONTO,
         o.tipooperacion AS `TIPO OPERACION`, o.Instrumento AS INSTRUMENTO, o.Moneda AS MONEDA, o.Sucursal AS SUCURSAL,
         o.NumeroReferencia AS REFERENCIA
  FROM FraccionadasDET f JOIN inu_oper o ON o.IdProducto = pProducto AND o.IdTransaccion = f.id_transaccionPROD
  WHERE f.ID_MaxTransaccion = pId ORDER BY o.Fecha, o.IdTransaccion;
END$$

CREATE OR REPLACE PROCEDURE sp_ReportFraccionadasBT_Detalle(IN pId INT) BEGIN CALL inu_FraccionadasDetalle(1, pId); END$$
CREATE OR REPLACE PROCEDURE sp_ReportFraccionadasMCAP_Detalle(IN pId INT) BEGIN CALL inu_FraccionadasDetalle(2, pId); END$$
CREATE OR REPLACE PROCEDURE sp_ReportFraccionadasBI_Detalle(IN pId INT) BEGIN CALL inu_FraccionadasDetalle(7, pId); END$$
CREATE OR REPLACE PROCEDURE sp_ReportFraccionadasCDTO_Detalle(IN pId INT) BEGIN CALL inu_FraccionadasDetalle(8, pId); END$$
CREATE OR REPLACE PROCEDURE sp_ReportFraccionadasDIV_Detalle(IN pId INT) BEGIN CALL inu_FraccionadasDetalle(11, pId); END$$

CREATE OR REPLACE PROCEDURE spConsultaNDetFracc(IN pId INT, IN pProducto INT)
BEGIN
  SELECT Razon AS razon, IdEstatusAlarma AS idestatustransaccion FROM TransaccionReporte
  WHERE IdTransaccion = pId AND IdProducto = pProducto AND IdPatron = 104;
END$$

CREATE OR REPLACE PROCEDURE spinsertaNDetFracc(IN pId INT, IN pProducto INT, IN pEstatus INT, IN pRazon LONGTEXT)
BEGIN
  UPDATE TransaccionReporte SET IdEstatusAlarma = pEstatus, Razon = pRazon, FechaDeteccion = NOW()
  WHERE IdTransaccion = pId AND IdProducto = pProducto AND IdPatron = 104;
END$$

-- Legacy fractioned grid (RepFraccionadas): fractioned alarms of any product in the period.
CREATE OR REPLACE PROCEDURE spGridFraccionadas(IN pIni DATE, IN pFin DATE, IN pCliente INT, IN pCuenta VARCHAR(30), IN pProducto INT)
BEGIN
  SELECT a.IdTransaccion, a.producto AS PRODUCTO, a.NombreCliente AS CLIENTE, a.no_cuenta AS CUENTA, a.Fecha AS FECHA,
         a.Monto AS MONTO, a.ESTATUSALARMA AS ESTATUS
  FROM inu_alarma a
  WHERE a.IdPatron = 104 AND DATE(a.FechaAlarma) BETWEEN pIni AND pFin AND (pCliente IS NULL OR a.idcliente = pCliente)
    AND (pCuenta IS NULL OR a.no_cuenta = pCuenta) AND (pProducto IS NULL OR a.IdProducto = pProducto);
END$$

CREATE OR REPLACE PROCEDURE splistaProducto()
BEGIN
  SELECT idproducto AS clave, producto AS nombre FROM cat_producto WHERE activo = 1 ORDER BY idproducto;
END$$

-- Chart series of one account (number or id) in the period: amount per operation, operations per day.
CREATE OR REPLACE PROCEDURE spMontoGrafica(IN pIni DATE, IN pFin DATE, IN pCuenta VARCHAR(30), IN pTipo INT)
BEGIN
  SELECT DATE_FORMAT(o.Fecha, '%d/%m/%Y') AS Fecha, o.Monto FROM inu_oper o
  WHERE (o.no_cuenta = pCuenta OR CAST(o.IdCuenta AS CHAR) = pCuenta) AND DATE(o.Fecha) BETWEEN pIni AND pFin
    AND o.IdProducto <> 3
  ORDER BY o.Fecha, o.IdTransaccion;
END$$

CREATE OR REPLACE PROCEDURE spFechaGrafica(IN pIni DATE, IN pFin DATE, IN pCuenta VARCHAR(30), IN pTipo INT)
BEGIN
  SELECT DATE_FORMAT(DATE(o.Fecha), '%d/%m/%Y') AS Fecha, COUNT(*) AS Operaciones FROM inu_oper o
  WHERE (o.no_cuenta = pCuenta OR CAST(o.IdCuenta AS CHAR) = pCuenta) AND DATE(o.Fecha) BETWEEN pIni AND pFin
    AND o.IdProducto <> 3
  GROUP BY DATE(o.Fecha) ORDER BY DATE(o.Fecha);
END$$

-- Insert (empty id) or update an operation without transaction; product, pattern and alarm type arrive by name.
CREATE OR REPLACE PROCEDURE spOperacionesSinTran(IN pId VARCHAR(20), IN pNombre VARCHAR(100), IN pPaterno VARCHAR(100),
  IN pMaterno VARCHAR(100), IN pRFC VARCHAR(13), IN pCURP VARCHAR(18), IN pFechaNac DATE, IN pDomicilio VARCHAR(200),
  IN pColonia VARCHAR(200), IN pPlaza VARCHAR(20), IN pTelefono VARCHAR(20), IN pActividad VARCHAR(10), IN pNota LONGTEXT,
  IN pRazon LONGTEXT, IN pFechaDet DATE, IN pEstatus VARCHAR(20), IN pProducto VARCHAR(100), IN pTransaccion VARCHAR(20),
  IN pPatron VARCHAR(100), IN pAlarma VARCHAR(50), IN pAnonimo INT, IN pFechaOper DATE, IN pNacionalidad VARCHAR(3))
BEGIN
  DECLARE vProd, vPat, vAla INT;
  SELECT MAX(idproducto) INTO vProd FROM cat_producto WHERE producto = pProducto OR CAST(idproducto AS CHAR) = pProducto;
  SELECT MAX(IDPATRON) INTO vPat FROM cat_patron WHERE PATRON = pPatron;
  SELECT MAX(IDTIPOALARMA) INTO vAla FROM CAT_TIPO_ALARMA WHERE ALARMA = pAlarma;
  IF vProd IS NULL OR vPat IS NULL OR vAla IS NULL THEN
    SELECT -1 AS Resultado;
  ELSEIF IFNULL(pId, '') = '' THEN
    INSERT INTO OperacionesSinTran (IDPRODUCTO, IDPATRON, IDALARMA, IdTransaccion, NOMBRE, ApePaterno, ApeMaterno, RFC, CURP,
      FECHANACIMIENTO, DOMICILIO, COLONIA, CIUDAD, TELEFONO, ActividadEcon, NOTA, RAZON, IDESTATUSTRANSACCION, FECHADETECCION,
      bReporteAnonimo, FECHAOPERACION, PAISNACIONALIDAD)
    VALUES (vProd, vPat, vAla, NULLIF(pTransaccion, ''), pNombre, pPaterno, pMaterno, pRFC, pCURP, pFechaNac, pDomicilio,
      pColonia, NULLIF(pPlaza, ''), pTelefono, pActividad, pNota, pRazon, NULLIF(pEstatus, ''), pFechaDet, IFNULL(pAnonimo, 0),
      pFechaOper, pNacionalidad);
    SELECT LAST_INSERT_ID() AS Resultado;
  ELSE
    UPDATE OperacionesSinTran SET IDPRODUCTO = vProd, IDPATRON = vPat, IDALARMA = vAla, NOMBRE = pNombre, ApePaterno = pPaterno,
      ApeMaterno = pMaterno, RFC = pRFC, CURP = pCURP, FECHANACIMIENTO = pFechaNac, DOMICILIO = pDomicilio, COLONIA = pColonia,
      CIUDAD = NULLIF(pPlaza, ''), TELEFONO = pTelefono, ActividadEcon = pActividad, NOTA = pNota, RAZON = pRazon,
      IDESTATUSTRANSACCION = NULLIF(pEstatus, ''), FECHADETECCION = pFechaDet, bReporteAnonimo = IFNULL(pAnonimo, 0),
      FECHAOPERACION = pFechaOper, PAISNACIONALIDAD = pNacionalidad
    WHERE idSinTransaccion = pId;
    SELECT CAST(pId AS INT) AS Resultado;
  END IF;
END$$

DELIMITER ;
