-- MariaDB, sql_mode=MSSQL. SEC, CFG and RISK additions (exchange rates, risk groups, group parameters, patterns).
-- Uses sp_ConsultaPatrones (staging/inu.sql) and spLlenaComboProducto (staging/mgt.sql) as they are.

-- Parameters of the alarm patterns (thresholds); their values per risk group live in GRUPOPARAMETRO.
CREATE TABLE PARAMETROPATRON (IdParametro INT PRIMARY KEY, Parametro VARCHAR(100) NOT NULL, IdPatron INT NOT NULL);
-- Risk group of an account (MyAsignaGrupo).
ALTER TABLE CUENTA ADD COLUMN IF NOT EXISTS IdGrupoRiesgo INT;

DELIMITER $$

-- ===== Tipo de cambio (ActTipoCambio) =====
CREATE OR REPLACE PROCEDURE ConsultaMoneda(IN pOpcion INT)
BEGIN
  SELECT IDMONEDA AS clave, Moneda AS nombre FROM CAT_MONEDA WHERE ACTIVO = 1 ORDER BY IDMONEDA;
END$$

CREATE OR REPLACE PROCEDURE ConsultaTipoDeCambio(IN pFecha DATE)
BEGIN
  SELECT t.IdMoneda AS IDMONEDA, m.Moneda, t.FechaCambio AS FECHACAMBIO, t.DivisaBX
  FROM Cat_TipoDeCambio t JOIN CAT_MONEDA m ON m.IDMONEDA = t.IdMoneda
  WHERE t.FechaCambio = pFecha ORDER BY t.IdMoneda;
END$$

-- Option 3: the rate of a currency on a date (the only option the program sends).
CREATE OR REPLACE PROCEDURE spConTipoCambio(IN pOpcion INT, IN pFecha DATE, IN pIdMoneda INT)
BEGIN
  SELECT DivisaBX, IdMoneda FROM Cat_TipoDeCambio WHERE FechaCambio = pFecha AND IdMoneda = pIdMoneda;
END$$

CREATE OR REPLACE PROCEDURE sp_CargarTipoDeCambio(IN pIdMoneda INT, IN pFecha DATE, IN pValor DECIMAL(18,6))
BEGIN
  INSERT INTO Cat_TipoDeCambio (IdMoneda, FechaCambio, DivisaBX) VALUES (pIdMoneda, pFecha, pValor)
  ON DUPLICATE KEY UPDATE DivisaBX = pValor;
END$$

CREATE OR REPLACE PROCEDURE sp_EliminarTipoDeCambio(IN pIdMoneda INT, IN pFecha DATE)
BEGIN
  DELETE FROM Cat_TipoDeCambio WHERE IdMoneda = pIdMoneda AND FechaCambio = pFecha;
END$$

-- ===== Grupos de riesgo y sus parametros (frmMyParametroGrupo, MyAsignaGrupo) =====
CREATE OR REPLACE PROCEDURE sp_ConsultaGruposRiesgo(IN pOpcion INT)
BEGIN
  SELECT IdGrupoRiesgo AS clave, Descripcion AS nombre FROM GRUPOSRIESGO ORDER BY IdGrupoRiesgo;
END$$

-- No id: every parameter (combo); with an id: that parameter, its pattern third.
CREATE OR REPLACE PROCEDURE sp_ConsultaParametros(IN pIdParametro INT)
BEGIN
  SELECT IdParametro AS clave, Parametro AS nombre, IdPatron FROM PARAMETROPATRON
  WHERE pIdParametro IS NULL OR IdParametro = pIdParametro ORDER BY Parametro;
END$$

CREATE OR REPLACE PROCEDURE sp_ConsultarGrupoPatron(IN pIdGrupo INT, IN pIdPatron INT)
BEGIN
  SELECT g.IDGRUPORIESGO AS IdGrupoRiesgo, t.PATRON AS Patron, g.IDPARAMETRO AS idParametro, p.Parametro, g.VALOR AS Valor
  FROM GRUPOPARAMETRO g JOIN PARAMETROPATRON p ON p.IdParametro = g.IDPARAMETRO LEFT JOIN cat_patron t ON t.IDPATRON = p.IdPatron
  WHERE g.IDGRUPORIESGO = pIdGrupo AND (pIdPatron IS NULL OR p.IdPatron = pIdPatron) ORDER BY t.PATRON, p.Parametro;
END$$

CREATE OR REPLACE PROCEDURE sp_ConsultarValorDeGpoPatron(IN pIdGrupo INT, IN pIdParametro INT)
BEGIN
  SELECT VALOR AS valor, IDPARAMETRO AS IdParametro FROM GRUPOPARAMETRO WHERE IDGRUPORIESGO = pIdGrupo AND IDPARAMETRO = pIdParametro;
END$$

CREATE OR REPLACE PROCEDURE sp_CargarGrupoRiego(IN pIdGrupo INT, IN pIdParametro INT, IN pValor DECIMAL(18,4))
BEGIN
  IF EXISTS (SELECT 1 FROM GRUPOPARAMETRO WHERE IDGRUPORIESGO = pIdGrupo AND IDPARAMETRO = pIdParametro) THEN
    UPDATE GRUPOPARAMETRO SET VALOR = pValor WHERE IDGRUPORIESGO = pIdGrupo AND IDPARAMETRO = pIdParametro;
  ELSE
    INSERT INTO GRUPOPARAMETRO (IDGRUPORIESGO, IDPARAMETRO, VALOR) VALUES (pIdGrupo, pIdParametro, pValor);
  END IF;
END$$

CREATE OR REPLACE PROCEDURE sp_EliminarGrupoPatron(IN pIdGrupo INT, IN pIdPatron INT, IN pIdParametro INT)
BEGIN
  DELETE FROM GRUPOPARAMETRO WHERE IDGRUPORIESGO = pIdGrupo AND IDPARAMETRO = pIdParametro
    AND IDPARAMETRO IN (SELECT IdParametro FROM PARAMETROPATRON WHERE IdPatron = pIdPatron);
END$$

-- Accounts by client name (contains), NIC or account number, with their risk group.
CREATE OR REPLACE PROCEDURE sp_BusquedaCtaXCriterio(IN pNombre VARCHAR(150), IN pNic VARCHAR(20), IN pCuenta VARCHAR(30))
BEGIN
  SELECT c.idcliente AS IDCLIENTE, c.NOMBREORAZONS, c.APATERNO, c.AMATERNO, k.NOCUENTA, k.IdCuenta AS IDCUENTA,
         k.IdGrupoRiesgo AS IDGRUPORIESGO, g.Descripcion AS GrupoRiesgo
  FROM CUENTA k JOIN CLIENTE c ON c.idcliente = k.idcliente LEFT JOIN GRUPOSRIESGO g ON g.IdGrupoRiesgo = k.IdGrupoRiesgo
  WHERE (pNombre IS NULL OR CONCAT_WS(' ', c.CLIENTENOM, c.APATERNO, c.AMATERNO) LIKE CONCAT('%', pNombre, '%'))
    AND (pNic IS NULL OR c.NIC = pNic) AND (pCuenta IS NULL OR k.no_cuenta = pCuenta)
  ORDER BY c.CLIENTENOM, k.no_cuenta;
END$$

CREATE OR REPLACE PROCEDURE sp_ActualizarRiesgoEnCta(IN pIdGrupo INT, IN pIdCliente INT, IN pIdCuenta INT)
BEGIN
  UPDATE CUENTA SET IdGrupoRiesgo = pIdGrupo WHERE IdCuenta = pIdCuenta AND idcliente = pIdCliente;
END$$

-- ===== Patrones (frmPatrones, FrmStatusPatrones) =====
CREATE OR REPLACE PROCEDURE spLlenaComboPatronProducto()
BEGIN
  SELECT IDPATRON AS clave, PATRON AS nombre FROM cat_patron ORDER BY PATRON;
END$$

-- Every pattern with its status (the grid of FrmStatusPatrones: id first, the check column last).
CREATE OR REPLACE PROCEDURE ReporteInusualHistoricoTODOS()
BEGIN
  SELECT IDPATRON AS IdPatron, PATRON AS Patron, ACTIVO AS Activo FROM cat_patron ORDER BY IDPATRON;
END$$

CREATE OR REPLACE PROCEDURE SP_Actualiza_Status_Patron(IN pActivo INT, IN pIdPatron INT)
BEGIN
  UPDATE cat_patron SET ACTIVO = pActivo WHERE IDPATRON = pIdPatron;
END$$

DELIMITER ;

-- Threshold parameters of the alarm patterns (no screen creates them).
INSERT INTO PARAMETROPATRON (IdParametro, Parametro, IdPatron) VALUES
(1, 'MONTO MINIMO POR OPERACION', 2), (2, 'NUMERO DE OPERACIONES FRACCIONADAS', 3), (3, 'MONTO ACUMULADO FRACCIONADAS', 3),
(4, 'NUMERO DE TRANSACCIONES', 5);
