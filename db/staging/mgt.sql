-- MariaDB, sql_mode=MSSQL. MGT and GRA additions (operational reports and charts).
-- Reads the views inu_operacion / inu_oper / inu_alarma (staging/inu.sql) and KYC_PERFILTRANSACCIONAL (staging/kyc.sql).

-- Cash-amount ranges of the transactions report (FrTransaccionesXGpo filter "Montos").
ALTER TABLE cat_MontosEfectivo ADD COLUMN MontoMinimo DECIMAL(18,2), ADD COLUMN MontoMaximo DECIMAL(18,2);

DELIMITER $$

CREATE OR REPLACE PROCEDURE spLlenaComboProducto()
BEGIN
  SELECT idproducto AS clave, producto AS nombre FROM cat_producto WHERE activo = 1 ORDER BY idproducto;
END$$

CREATE OR REPLACE PROCEDURE spLlenaComboProductoAlias()
BEGIN
  SELECT idproducto AS clave, alias AS nombre FROM cat_producto WHERE activo = 1 ORDER BY idproducto;
END$$

CREATE OR REPLACE PROCEDURE spLlenaComboAliasProductos()
BEGIN
  CALL spLlenaComboProductoAlias();
END$$

-- Dormant accounts of a product: 1 = last operation more than N days ago, 2 = never operated, 3 = either.
CREATE OR REPLACE PROCEDURE spS_DormatAccount(IN pProducto INT, IN pOpcion INT, IN pDias INT)
BEGIN
  SELECT c.IdProducto AS Id_Producto, cp.producto AS Producto, TRIM(CONCAT_WS(' ', cl.CLIENTENOM, cl.APATERNO, cl.AMATERNO)) AS Cliente,
         c.no_cuenta AS Cuenta, IFNULL(u.IdTransaccion, 0) AS IdTransaccion, u.Fecha AS 'Ultima Operacion',
         u.MontoMB AS 'Monto Ultima Operacion', DATEDIFF(CURDATE(), u.Fecha) AS 'Dias sin Operar'
  FROM CUENTA c
  JOIN cat_producto cp ON cp.idproducto = c.IdProducto
  LEFT JOIN CLIENTE cl ON cl.idcliente = c.idcliente
  LEFT JOIN inu_operacion u ON u.IdProducto = pProducto AND u.IdTransaccion =
    (SELECT o.IdTransaccion FROM inu_operacion o WHERE o.IdProducto = pProducto AND o.IdCuenta = c.IdCuenta
     ORDER BY o.Fecha DESC, o.IdTransaccion DESC LIMIT 1)
  WHERE (c.IdProducto = pProducto OR (pProducto = 3 AND c.IdProducto = 2))
    AND CASE pOpcion WHEN 1 THEN u.Fecha < CURDATE() - INTERVAL pDias DAY
                     WHEN 2 THEN u.IdTransaccion IS NULL
                     ELSE u.IdTransaccion IS NULL OR u.Fecha < CURDATE() - INTERVAL pDias DAY END
  ORDER BY u.Fecha, c.no_cuenta;
END$$

-- Operations of one dormant account (newest first); the account's own row when it never operated.
CREATE OR REPLACE PROCEDURE spDetalleDormantAcount(IN pProducto INT, IN pCuenta VARCHAR(30), IN pIdTransaccion INT)
BEGIN
  SELECT c.no_cuenta AS Cuenta, TRIM(CONCAT_WS(' ', cl.CLIENTENOM, cl.APATERNO, cl.AMATERNO)) AS Cliente, o.IdTransaccion,
         o.Fecha, o.Hora, o.NumeroReferencia AS Referencia, o.tipooperacion AS 'Tipo Operacion', o.Instrumento, o.Moneda,
         o.Monto, o.MontoMB AS 'Monto MB', o.Sucursal
  FROM CUENTA c
  LEFT JOIN CLIENTE cl ON cl.idcliente = c.idcliente
  LEFT JOIN inu_oper o ON o.IdProducto = pProducto AND o.IdCuenta = c.IdCuenta
  WHERE c.no_cuenta = pCuenta
  ORDER BY o.Fecha DESC, o.IdTransaccion DESC;
END$$

-- Accounts with fewer operations in the period than in the period of equal length before it; Fecha = last operation.
CREATE OR REPLACE PROCEDURE spOperatividadBaja(IN pIni DATE, IN pFin DATE, IN pProducto INT)
BEGIN
  SELECT o.no_cuenta AS No_cuenta, MAX(o.NombreCliente) AS Cliente, SUM(DATE(o.Fecha) < pIni) AS 'Operaciones Periodo Anterior',
         SUM(DATE(o.Fecha) >= pIni) AS 'Operaciones Periodo', DATE(MAX(o.Fecha)) AS Fecha
  FROM inu_oper o
  WHERE (o.IdProducto = pProducto OR (IFNULL(pProducto, 0) = 0 AND o.IdProducto <> 3))
    AND DATE(o.Fecha) BETWEEN pIni - INTERVAL (DATEDIFF(pFin, pIni) + 1) DAY AND pFin
  GROUP BY o.no_cuenta
  HAVING SUM(DATE(o.Fecha) >= pIni) < SUM(DATE(o.Fecha) < pIni)
  ORDER BY o.no_cuenta;
END$$

-- Operations per day of an account; the dates arrive as the client's short date (dd/MM/yyyy).
CREATE OR REPLACE PROCEDURE sbOperatividadBajaGraf(IN pIni VARCHAR(40), IN pFin VARCHAR(40), IN pCuenta VARCHAR(30))
BEGIN
  SELECT DATE(o.Fecha) AS Fecha, COUNT(*) AS Operaciones FROM inu_oper o
  WHERE o.no_cuenta = pCuenta AND o.IdProducto <> 3
    AND DATE(o.Fecha) BETWEEN STR_TO_DATE(LEFT(pIni, 10), '%d/%m/%Y') AND STR_TO_DATE(LEFT(pFin, 10), '%d/%m/%Y')
  GROUP BY DATE(o.Fecha) ORDER BY 1;
END$$

-- Banca Tradicional operations alarmed by the excedente pattern (25).
CREATE OR REPLACE PROCEDURE spReporteExcedente(IN pIni DATE, IN pFin DATE, IN pCliente INT, IN pCuenta VARCHAR(30))
BEGIN
  SELECT a.IdTransaccion, a.IdProducto, a.IdSubproducto, a.IdPatron, a.IdEstatusAlarma AS IdEstatusTransaccion, a.IdCuenta AS idCuenta,
         a.NombreCliente AS Cliente, a.no_cuenta AS Cuenta, a.Fecha, a.NumeroReferencia AS Referencia,
         a.tipooperacion AS 'Tipo Operacion', a.Monto, a.MontoMB AS 'Monto MB', a.ESTATUSALARMA AS Estatus, a.Razon
  FROM inu_alarma a
  WHERE a.IdProducto = 1 AND a.IdPatron = 25 AND DATE(a.Fecha) BETWEEN pIni AND pFin
    AND (pCliente IS NULL OR a.idcliente = pCliente) AND (pCuenta IS NULL OR a.no_cuenta = pCuenta)
  ORDER BY a.Fecha, a.IdTransaccion;
END$$

-- Amount per client and month against the declared monthly amount (9 = threshold, read by the grid's colouring).
CREATE OR REPLACE PROCEDURE sp_ReporteUmbrales(IN pCliente INT, IN pAnoIni INT, IN pMesIni INT, IN pAnoFin INT, IN pMesFin INT)
BEGIN
  SELECT MAX(o.NIC) AS NIC, YEAR(o.Fecha) AS 'Año', MONTH(o.Fecha) AS Mes, MAX(o.NombreCliente) AS Cliente,
         COUNT(*) AS Operaciones, MAX(p.NumOperacionesDeclarado) AS 'Operaciones Declaradas', MAX(o.MontoMB) AS 'Monto Maximo',
         MAX(p.MontoDeclarado) AS 'Monto Declarado', SUM(o.MontoMB) AS 'Monto Acumulado', IFNULL(MAX(p.MontoDeclarado), 0) AS Umbral,
         o.idcliente AS IdCliente, SUM(o.MontoMB) - IFNULL(MAX(p.MontoDeclarado), 0) AS Diferencia
  FROM (SELECT v.*, cl.NIC FROM inu_oper v JOIN CLIENTE cl ON cl.idcliente = v.idcliente WHERE v.IdProducto <> 3) o
  LEFT JOIN KYC_PERFILTRANSACCIONAL p ON p.idcliente = o.idcliente
  WHERE (pCliente IS NULL OR o.idcliente = pCliente)
    AND YEAR(o.Fecha) * 100 + MONTH(o.Fecha) BETWEEN pAnoIni * 100 + pMesIni AND pAnoFin * 100 + pMesFin
  GROUP BY o.idcliente, YEAR(o.Fecha), MONTH(o.Fecha)
  ORDER BY Cliente, 2, 3;
END$$

-- Deposits per client in the months against the declared monthly amount times the months.
CREATE OR REPLACE PROCEDURE spSReporteIngreDepo(IN pAnoIni INT, IN pMesIni INT, IN pAnoFin INT, IN pMesFin INT)
BEGIN
  SELECT o.idcliente AS 'No. Cliente', MAX(o.NombreCliente) AS Cliente,
         IFNULL(MAX(p.MontoDeclarado), 0) * ((pAnoFin * 12 + pMesFin) - (pAnoIni * 12 + pMesIni) + 1) AS 'Ingresos Declarados',
         SUM(o.MontoMB) AS Depositos, COUNT(*) AS 'Numero de Depositos'
  FROM inu_oper o
  LEFT JOIN KYC_PERFILTRANSACCIONAL p ON p.idcliente = o.idcliente
  WHERE o.IdProducto <> 3 AND o.tipooperacion LIKE 'DEP%'
    AND YEAR(o.Fecha) * 100 + MONTH(o.Fecha) BETWEEN pAnoIni * 100 + pMesIni AND pAnoFin * 100 + pMesFin
  GROUP BY o.idcliente
  ORDER BY Cliente;
END$$

CREATE OR REPLACE PROCEDURE sp_ConsultarAcumuladoMensual(IN pPeriodo VARCHAR(30), IN pIni DATE, IN pFin DATE)
BEGIN
  SELECT pPeriodo AS Periodo, o.idcliente AS 'No. Cliente', MAX(o.NombreCliente) AS Cliente, cp.producto AS Producto,
         COUNT(*) AS Operaciones, SUM(o.MontoMB) AS 'Monto Acumulado'
  FROM inu_oper o JOIN cat_producto cp ON cp.idproducto = o.IdProducto
  WHERE o.IdProducto <> 3 AND DATE(o.Fecha) BETWEEN pIni AND pFin
  GROUP BY o.idcliente, cp.producto
  ORDER BY Cliente, Producto;
END$$

CREATE OR REPLACE PROCEDURE sp_S_ConsultarCtas(IN pCliente INT)
BEGIN
  SELECT IdCuenta AS clave, no_cuenta AS nombre FROM CUENTA WHERE idcliente = pCliente ORDER BY no_cuenta;
END$$

-- Operations of one product for the transactions report; with pAlarmas only the alarmed ones, with their alarm.
-- The screen hides columns by position: ids sit at 1,4,6,8,10,12,14 and 16,18,20 (and 26,28 of the alarm columns).
CREATE OR REPLACE PROCEDURE mgt_Transacciones(IN pProducto INT, IN pAlarmas INT, IN pCliente INT, IN pCuenta INT, IN pEstatus INT,
  IN pTipoAlarma INT, IN pIni DATE, IN pFin DATE, IN pMontos INT, IN pTipoPersona INT, IN pInstrumento INT)
BEGIN
  SELECT o.NombreCliente AS Cliente, o.idcliente AS IdCliente, o.no_cuenta AS Cuenta, o.Fecha, o.IdTransaccion,
         o.NumeroReferencia AS Referencia, o.IdSubProducto, o.SubProducto, o.IdTipoOperacion, o.tipooperacion AS 'Tipo Operacion',
         o.IdInstrumentoMonetario, o.Instrumento, o.IdMoneda, o.Moneda, o.IdSucursal, o.Sucursal, o.IdCuenta, o.Monto,
         o.TipoPersona AS IdTipoPersona, o.MontoMB AS 'Monto MB', o.IdProducto, o.Hora,
         a.PATRON AS Patron, a.TipoAlarma AS 'Tipo Alarma', a.ESTATUSALARMA AS Estatus, a.FechaDeteccion AS 'Fecha Deteccion',
         a.IdEstatusAlarma, a.Razon, a.IdTipoAlarma
  FROM inu_oper o
  LEFT JOIN inu_alarma a ON pAlarmas = 1 AND a.IdProducto = o.IdProducto AND a.IdTransaccion = o.IdTransaccion
  WHERE o.IdProducto = pProducto AND DATE(o.Fecha) BETWEEN pIni AND pFin
    AND (pCliente IS NULL OR o.idcliente = pCliente) AND (pCuenta IS NULL OR o.IdCuenta = pCuenta)
    AND (pTipoPersona IS NULL OR o.TipoPersona = pTipoPersona) AND (pInstrumento IS NULL OR o.IdInstrumentoMonetario = pInstrumento)
    AND (pMontos IS NULL OR EXISTS (SELECT 1 FROM cat_MontosEfectivo m WHERE m.idMontosEfectivo = pMontos
         AND o.MontoMB BETWEEN IFNULL(m.MontoMinimo, 0) AND IFNULL(m.MontoMaximo, 999999999999)))
    AND (pAlarmas = 0 OR (a.IdTransaccion IS NOT NULL AND (pEstatus IS NULL OR a.IdEstatusAlarma = pEstatus)
         AND (pTipoAlarma IS NULL OR a.IdTipoAlarma = pTipoAlarma)))
  ORDER BY o.no_cuenta, o.Fecha, o.IdTransaccion;
END$$

CREATE OR REPLACE PROCEDURE sp_ReportTransaccionesClienteCtaCDTO(IN p1 INT, IN p2 INT, IN p3 DATE, IN p4 DATE, IN p5 INT, IN p6 INT, IN p7 INT)
BEGIN CALL mgt_Transacciones(8, 0, p1, p2, NULL, NULL, p3, p4, p5, p6, p7); END$$
CREATE OR REPLACE PROCEDURE sp_ReportTransaccionesClienteCtaBI(IN p1 INT, IN p2 INT, IN p3 DATE, IN p4 DATE, IN p5 INT, IN p6 INT, IN p7 INT)
BEGIN CALL mgt_Transacciones(7, 0, p1, p2, NULL, NULL, p3, p4, p5, p6, p7); END$$
CREATE OR REPLACE PROCEDURE sp_ReportTransaccionesClienteCtaMCapitales(IN p1 INT, IN p2 INT, IN p3 DATE, IN p4 DATE, IN p5 INT, IN p6 INT, IN p7 INT)
BEGIN CALL mgt_Transacciones(2, 0, p1, p2, NULL, NULL, p3, p4, p5, p6, p7); END$$
CREATE OR REPLACE PROCEDURE sp_ReportTransaccionesClienteCtaBT(IN p1 INT, IN p2 INT, IN p3 DATE, IN p4 DATE, IN p5 INT, IN p6 INT, IN p7 INT)
BEGIN CALL mgt_Transacciones(1, 0, p1, p2, NULL, NULL, p3, p4, p5, p6, p7); END$$
CREATE OR REPLACE PROCEDURE sp_ReportTransaccionesClienteCtaDivisa(IN p1 INT, IN p2 INT, IN p3 DATE, IN p4 DATE, IN p5 INT, IN p6 INT, IN p7 INT)
BEGIN CALL mgt_Transacciones(11, 0, p1, p2, NULL, NULL, p3, p4, p5, p6, p7); END$$
CREATE OR REPLACE PROCEDURE sp_ReportTransaccionesCDTO(IN p1 INT, IN p2 INT, IN p3 INT, IN p4 INT, IN p5 DATE, IN p6 DATE, IN p7 INT, IN p8 INT, IN p9 INT)
BEGIN CALL mgt_Transacciones(8, 1, p1, p2, p3, p4, p5, p6, p7, p8, p9); END$$
CREATE OR REPLACE PROCEDURE sp_ReportTransaccionesBI(IN p1 INT, IN p2 INT, IN p3 INT, IN p4 INT, IN p5 DATE, IN p6 DATE, IN p7 INT, IN p8 INT, IN p9 INT)
BEGIN CALL mgt_Transacciones(7, 1, p1, p2, p3, p4, p5, p6, p7, p8, p9); END$$
CREATE OR REPLACE PROCEDURE sp_ReportTransaccionesMCAPITALES(IN p1 INT, IN p2 INT, IN p3 INT, IN p4 INT, IN p5 DATE, IN p6 DATE, IN p7 INT, IN p8 INT, IN p9 INT)
BEGIN CALL mgt_Transacciones(2, 1, p1, p2, p3, p4, p5, p6, p7, p8, p9); END$$
CREATE OR REPLACE PROCEDURE sp_ReportTransaccionesBT(IN p1 INT, IN p2 INT, IN p3 INT, IN p4 INT, IN p5 DATE, IN p6 DATE, IN p7 INT, IN p8 INT, IN p9 INT)
BEGIN CALL mgt_Transacciones(1, 1, p1, p2, p3, p4, p5, p6, p7, p8, p9); END$$
CREATE OR REPLACE PROCEDURE sp_ReportTransaccionesDIVISAS(IN p1 INT, IN p2 INT, IN p3 INT, IN p4 INT, IN p5 DATE, IN p6 DATE, IN p7 INT, IN p8 INT, IN p9 INT)
BEGIN CALL mgt_Transacciones(11, 1, p1, p2, p3, p4, p5, p6, p7, p8, p9); END$$

-- Chart series of one account (number or id): amount per currency, operations per day, operations per place.
CREATE OR REPLACE PROCEDURE spdivisaGrafica(IN pIni DATE, IN pFin DATE, IN pCuenta VARCHAR(30), IN pParMedicion INT)
BEGIN
  SELECT IFNULL(o.Moneda, 'SIN MONEDA') AS Divisa, SUM(o.Monto) AS Monto FROM inu_oper o
  WHERE (o.no_cuenta = pCuenta OR CAST(o.IdCuenta AS CHAR) = pCuenta) AND o.IdProducto <> 3 AND DATE(o.Fecha) BETWEEN pIni AND pFin
  GROUP BY 1 ORDER BY 1;
END$$

CREATE OR REPLACE PROCEDURE spTransaccionGrafica(IN pIni DATE, IN pFin DATE, IN pCuenta VARCHAR(30), IN pParMedicion INT)
BEGIN
  SELECT DATE(o.Fecha) AS Fecha, COUNT(*) AS Transacciones FROM inu_oper o
  WHERE (o.no_cuenta = pCuenta OR CAST(o.IdCuenta AS CHAR) = pCuenta) AND o.IdProducto <> 3 AND DATE(o.Fecha) BETWEEN pIni AND pFin
  GROUP BY DATE(o.Fecha) ORDER BY 1;
END$$

CREATE OR REPLACE PROCEDURE spGeografiaGrafica(IN pCuenta VARCHAR(30))
BEGIN
  SELECT IFNULL(pl.PLAZA, IFNULL(o.Sucursal, 'SIN PLAZA')) AS Plaza, COUNT(*) AS Operaciones FROM inu_oper o
  LEFT JOIN CAT_SUCURSAL s ON s.IDSUCURSAL = o.IdSucursal
  LEFT JOIN CAT_PLAZA pl ON CAST(pl.IDPLAZA AS CHAR) = s.IDPLAZA
  WHERE (o.no_cuenta = pCuenta OR CAST(o.IdCuenta AS CHAR) = pCuenta) AND o.IdProducto <> 3
  GROUP BY 1 ORDER BY 1;
END$$

DELIMITER ;
