-- MariaDB, sql_mode=MSSQL. LR and KYC additions (restricted lists, HIT review, KYC checklist and alerts).
SET SESSION sql_mode = 'MSSQL';
SET NAMES utf8mb4;

-- International organisms that publish restricted lists and classify countries (also read by CatPais).
CREATE TABLE IF NOT EXISTS CAT_ORGANISMOINTERNACIONAL (
  IdOrganismo INT AUTO_INCREMENT PRIMARY KEY,
  Organismo VARCHAR(200) NOT NULL,
  Activo TINYINT(1) NOT NULL DEFAULT 1
);
CREATE TABLE IF NOT EXISTS CAT_CLASIFICACIONPAIS (IdClasificacion INT AUTO_INCREMENT PRIMARY KEY, Clasificacion VARCHAR(100) NOT NULL);
CREATE TABLE IF NOT EXISTS PAISCLASIFICACION (
  IdPais INT NOT NULL,
  IdOrganismo INT NOT NULL,
  IdClasificacion INT NOT NULL,
  PRIMARY KEY (IdPais, IdOrganismo, IdClasificacion)
);
ALTER TABLE ListaRestringida ADD COLUMN alias VARCHAR(300), ADD COLUMN direccion VARCHAR(500),
  ADD COLUMN observaciones TEXT, ADD COLUMN id_pais INT, ADD COLUMN FechaAlta DATETIME;
ALTER TABLE ListaRestringida ADD FULLTEXT INDEX ftLRNombre (nombre), ADD FULLTEXT INDEX ftLRObservaciones (observaciones);
-- One row per client matched against a list entry by the list process; the percentages are the process's.
ALTER TABLE listacliente ADD COLUMN PorcentajeNombre DECIMAL(5,2), ADD COLUMN PorcentajeObs DECIMAL(5,2),
  ADD COLUMN TipoFigura VARCHAR(50);
CREATE TABLE ListaRestringidaSPID (
  ID INT AUTO_INCREMENT PRIMARY KEY,
  CLAVE VARCHAR(50),
  NOMBRE VARCHAR(300) NOT NULL,
  RAZON VARCHAR(1000),
  BLOQUEADO TINYINT(1) NOT NULL DEFAULT 0,
  FECHAMODIFICACION DATETIME
);
-- Screening HITs of payment messages (OT): two reviewers and the compliance officer qualify each one.
CREATE TABLE procesoHIT (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  IdOT VARCHAR(50) NOT NULL,
  CadenaOT LONGTEXT,
  Estado VARCHAR(20) NOT NULL DEFAULT 'PENDIENTE',
  Fecha DATETIME NOT NULL,
  Detalles LONGTEXT,
  IdUsuario1 INT, calif1 TINYINT(1), FechaCalif1 DATETIME,
  IdUsuario2 INT, calif2 TINYINT(1), FechaCalif2 DATETIME,
  IdUsuarioOC INT, califOC TINYINT(1), FechaCalifOC DATETIME,
  RespuestaIntegrador VARCHAR(1000), FechaRespuesta DATETIME,
  KEY (Fecha)
);
-- Transactional profile declared by the client in its KYC (monthly amount and number of operations).
CREATE TABLE KYC_PERFILTRANSACCIONAL (
  idcliente INT PRIMARY KEY,
  MontoDeclarado DECIMAL(18,2) NOT NULL DEFAULT 0,
  NumOperacionesDeclarado INT NOT NULL DEFAULT 0
);

-- Restricted-list rows with their organism and country, for the searches below.
CREATE OR REPLACE VIEW vLRBusqueda AS
  SELECT l.id_listarestringida, l.nombre AS Nombre, o.Organismo, p.PAIS AS Pais, l.alias AS Alias,
         l.direccion AS Direccion, l.observaciones AS Observaciones,
         CASE WHEN l.estatus <> 0 THEN 'Activo' ELSE 'Inactivo' END AS Estatus,
         l.estatus AS idEstatus, l.id_organismo, l.id_pais
  FROM ListaRestringida l
  LEFT JOIN CAT_ORGANISMOINTERNACIONAL o ON o.IdOrganismo = l.id_organismo
  LEFT JOIN CAT_PAIS p ON p.IDPAIS = l.id_pais;

DELIMITER $$

-- Organisms for the combos (three names in the callers).
CREATE PROCEDURE sp_ConsultarOrgInternacionales()
BEGIN
  SELECT IdOrganismo AS clave, Organismo AS nombre FROM CAT_ORGANISMOINTERNACIONAL WHERE Activo = 1 ORDER BY Organismo;
END$$

CREATE PROCEDURE sp_ConsultarOrganismosInter()
BEGIN
  CALL sp_ConsultarOrgInternacionales();
END$$

CREATE PROCEDURE spLlenaComboOrgInt()
BEGIN
  CALL sp_ConsultarOrgInternacionales();
END$$

CREATE PROCEDURE spLlenaTipoPais()
BEGIN
  SELECT IdClasificacion AS clave, Clasificacion AS nombre FROM CAT_CLASIFICACIONPAIS ORDER BY Clasificacion;
END$$

CREATE PROCEDURE sp_ConsultarListaStatusClt(IN pTodos INT)
BEGIN
  SELECT Id_status AS clave, descStatus AS nombre FROM status ORDER BY Id_status;
END$$

-- SQL condition over one column for the words of a text: 'AND' = every word, '+' = number of words found.
CREATE FUNCTION fnLRPalabras(pTexto VARCHAR(500), pColumna VARCHAR(64), pModo VARCHAR(3)) RETURNS TEXT
BEGIN
  DECLARE t VARCHAR(500) DEFAULT REGEXP_REPLACE(TRIM(pTexto), ' +', ' ');
  DECLARE w VARCHAR(500);
  DECLARE e TEXT DEFAULT '';
  WHILE t <> '' DO
    SET w = SUBSTRING_INDEX(t, ' ', 1);
    SET t = TRIM(SUBSTRING(t, CHAR_LENGTH(w) + 1));
    SET e = CONCAT(e, IF(e = '', '', IF(pModo = 'AND', ' AND ', ' + ')),
                   '(IFNULL(', pColumna, ','''') LIKE ', QUOTE(CONCAT('%', w, '%')), ')');
  END WHILE;
  RETURN IF(e = '', '0', CONCAT('(', e, ')'));
END$$

-- Exact search: every word of the text in the name and/or the observations.
CREATE PROCEDURE sp_ConsultarLRBuscarExacta(IN pOrganismo INT, IN pIdPais INT, IN pPais VARCHAR(100),
  IN pTexto VARCHAR(500), IN pNombre INT, IN pObservaciones INT, IN pEstatus INT)
BEGIN
  SET @sql = CONCAT('SELECT id_listarestringida, Nombre, Organismo, Pais, Observaciones, Estatus FROM vLRBusqueda WHERE (',
    IF(pNombre <> 0, fnLRPalabras(pTexto, 'Nombre', 'AND'), '0'), ' OR ',
    IF(pObservaciones <> 0, fnLRPalabras(pTexto, 'Observaciones', 'AND'), '0'), ')',
    ' AND (? IS NULL OR id_organismo = ?) AND (? IS NULL OR id_pais = ?)',
    ' AND (IFNULL(?, '''') = '''' OR Pais LIKE CONCAT(''%'', ?, ''%'')) AND (? IS NULL OR idEstatus = ?) ORDER BY Nombre');
  PREPARE q FROM @sql;
  EXECUTE q USING pOrganismo, pOrganismo, pIdPais, pIdPais, pPais, pPais, pEstatus, pEstatus;
  DEALLOCATE PREPARE q;
END$$

-- Approximate search: full-text match of any word (natural language), best matches first.
CREATE PROCEDURE sp_ConsultarLRBuscarAproximada(IN pOrganismo INT, IN pIdPais INT, IN pPais VARCHAR(100),
  IN pTexto VARCHAR(500), IN pNombre INT, IN pObservaciones INT, IN pEstatus INT)
BEGIN
  SELECT v.id_listarestringida, v.Nombre, v.Organismo, v.Pais, v.Observaciones, v.Estatus,
         ROUND(IF(pNombre <> 0, MATCH(l.nombre) AGAINST (pTexto), 0) + IF(pObservaciones <> 0, MATCH(l.observaciones) AGAINST (pTexto), 0), 2) AS Relevancia
  FROM ListaRestringida l JOIN vLRBusqueda v ON v.id_listarestringida = l.id_listarestringida
  WHERE ((pNombre <> 0 AND MATCH(l.nombre) AGAINST (pTexto)) OR (pObservaciones <> 0 AND MATCH(l.observaciones) AGAINST (pTexto)))
    AND (pOrganismo IS NULL OR v.id_organismo = pOrganismo) AND (pIdPais IS NULL OR v.id_pais = pIdPais)
    AND (IFNULL(pPais, '') = '' OR v.Pais LIKE CONCAT('%', pPais, '%')) AND (pEstatus IS NULL OR v.idEstatus = pEstatus)
  ORDER BY Relevancia DESC, v.Nombre;
END$$

-- Percentage search: share of the text's words found in the chosen fields, 60 % or more.
CREATE PROCEDURE spListaRPorcentaje60(IN pTexto VARCHAR(500), IN pOrganismo INT, IN pIdPais INT, IN pEstatus INT,
  IN pCampos VARCHAR(100))
BEGIN
  DECLARE t VARCHAR(500) DEFAULT REGEXP_REPLACE(TRIM(pTexto), ' +', ' ');
  DECLARE n INT DEFAULT IF(t = '', 1, CHAR_LENGTH(t) - CHAR_LENGTH(REPLACE(t, ' ', '')) + 1);
  SET @sql = CONCAT('SELECT * FROM (SELECT id_listarestringida, Nombre, Organismo, Pais, Observaciones, Estatus, ',
    'ROUND(100 * ', fnLRPalabras(t, 'Nombre', '+'), ' / ', n, ', 2) AS "% Nombre", ',
    'ROUND(100 * ', fnLRPalabras(t, 'Observaciones', '+'), ' / ', n, ', 2) AS "% Observaciones" ',
    'FROM vLRBusqueda WHERE (? IS NULL OR id_organismo = ?) AND (? IS NULL OR id_pais = ?) AND (? IS NULL OR idEstatus = ?)) x ',
    'WHERE (', IF(LOCATE('Nombre', IFNULL(pCampos, '')) > 0, '"% Nombre" >= 60', '0'), ' OR ',
    IF(LOCATE('Observaciones', IFNULL(pCampos, '')) > 0, '"% Observaciones" >= 60', '0'), ') ORDER BY "% Nombre" DESC, Nombre');
  PREPARE q FROM @sql;
  EXECUTE q USING pOrganismo, pOrganismo, pIdPais, pIdPais, pEstatus, pEstatus;
  DEALLOCATE PREPARE q;
END$$

-- Clients matched against the lists: 22 columns, the last five (ids) hidden by ClientesBol.
CREATE PROCEDURE sp_ConsultarLRClt(IN pOrganismo INT, IN pPorcentaje VARCHAR(10), IN pStatus INT, IN pCliente VARCHAR(300))
BEGIN
  SELECT lc.ID_ListaRestringida, l.nombre AS CLIENTE, lc.PorcentajeNombre AS "% Nombre", lc.PorcentajeObs AS "% Observaciones",
         o.Organismo, p.PAIS AS Pais, c.NIC,
         TRIM(CONCAT(IFNULL(c.CLIENTENOM, ''), ' ', IFNULL(c.APATERNO, ''), ' ', IFNULL(c.AMATERNO, ''))) AS "Nombre Figura",
         lc.TipoFigura AS "Tipo Figura", IFNULL(s.descStatus, lc.status) AS Estatus, lc.dFechaRegistro AS "Fec. Coincidencia",
         lc.Comentario, lc.fechaCambio AS "Fecha Cambio", l.observaciones AS Observaciones, l.alias AS Alias,
         l.direccion AS Direccion, CASE WHEN l.estatus <> 0 THEN 'Activo' ELSE 'Inactivo' END AS "Estatus Lista",
         lc.id_figura AS Id_Figura, lc.id_Status AS id_status, l.id_organismo, l.id_pais, l.estatus AS id_estatuslista
  FROM listacliente lc
  JOIN ListaRestringida l ON l.id_listarestringida = lc.ID_ListaRestringida
  LEFT JOIN CAT_ORGANISMOINTERNACIONAL o ON o.IdOrganismo = l.id_organismo
  LEFT JOIN CAT_PAIS p ON p.IDPAIS = l.id_pais
  LEFT JOIN CLIENTE c ON c.idcliente = lc.id_figura
  LEFT JOIN status s ON s.Id_status = lc.id_Status
  WHERE (pOrganismo IS NULL OR l.id_organismo = pOrganismo)
    AND (IFNULL(pPorcentaje, '') = '' OR lc.PorcentajeNombre >= CAST(pPorcentaje AS DECIMAL(5,2)))
    AND (pStatus IS NULL OR lc.id_Status = pStatus)
    AND (IFNULL(pCliente, '') = '' OR CONCAT(IFNULL(c.CLIENTENOM, ''), ' ', IFNULL(c.APATERNO, ''), ' ', IFNULL(c.AMATERNO, '')) LIKE CONCAT('%', pCliente, '%'))
  ORDER BY lc.dFechaRegistro DESC, l.nombre;
END$$

-- Listed persons by organism, country and name pattern; the first argument (which filters are set) is implied by the others.
CREATE PROCEDURE spBuscaPerBol(IN pOpcion INT, IN pOrganismo VARCHAR(20), IN pPais VARCHAR(20), IN pPersona VARCHAR(300))
BEGIN
  SELECT Nombre, Alias, Organismo, Pais, Direccion, Observaciones, Estatus FROM vLRBusqueda
  WHERE (pOrganismo IS NULL OR id_organismo = pOrganismo) AND (pPais IS NULL OR id_pais = pPais)
    AND (pPersona IS NULL OR Nombre LIKE pPersona)
  ORDER BY Nombre;
END$$

-- Countries classified by the organisms; the first argument (which filters are set) is implied by the others.
CREATE PROCEDURE spBuscaPaisBol(IN pCombinacion INT, IN pOrganismo INT, IN pPais INT, IN pTipo INT)
BEGIN
  SELECT p.PAIS AS Pais, p.ISO, o.Organismo, c.Clasificacion AS "Tipo de Pais"
  FROM PAISCLASIFICACION pc
  JOIN CAT_PAIS p ON p.IDPAIS = pc.IdPais
  JOIN CAT_ORGANISMOINTERNACIONAL o ON o.IdOrganismo = pc.IdOrganismo
  JOIN CAT_CLASIFICACIONPAIS c ON c.IdClasificacion = pc.IdClasificacion
  WHERE (pOrganismo IS NULL OR pc.IdOrganismo = pOrganismo) AND (pPais IS NULL OR pc.IdPais = pPais)
    AND (pTipo IS NULL OR pc.IdClasificacion = pTipo)
  ORDER BY p.PAIS, o.Organismo;
END$$

-- SPID restricted list: 2 lists it (column 1 hidden), 3 sets the blocked flag and the reason.
CREATE PROCEDURE spCRU_ListaRestringidaSPID(IN pOpcion INT, IN pId INT, IN pBloqueado INT, IN pRazon VARCHAR(1000))
BEGIN
  IF pOpcion = 2 THEN
    SELECT ID, CLAVE, NOMBRE, RAZON, BLOQUEADO, FECHAMODIFICACION AS "FECHA MODIFICACION" FROM ListaRestringidaSPID ORDER BY NOMBRE;
  ELSEIF pOpcion = 3 THEN
    UPDATE ListaRestringidaSPID SET BLOQUEADO = pBloqueado, RAZON = pRazon, FECHAMODIFICACION = NOW() WHERE ID = pId;
  END IF;
END$$

-- HITs of one day. The date comes as the program's short date text, day first; month first when that fails.
CREATE PROCEDURE spS_procesoHIT(IN pFecha VARCHAR(30))
BEGIN
  DECLARE d DATE DEFAULT IFNULL(STR_TO_DATE(SUBSTRING_INDEX(pFecha, ' ', 1), '%d/%m/%Y'), STR_TO_DATE(SUBSTRING_INDEX(pFecha, ' ', 1), '%m/%d/%Y'));
  SELECT h.Id, h.IdOT, h.CadenaOT, h.Estado, h.Fecha, h.Detalles,
         h.IdUsuario1, u1.Usuario AS Revisor1, h.calif1 AS "Hit Revisor1", h.FechaCalif1 AS "Fecha Revisor1",
         h.IdUsuario2, u2.Usuario AS Revisor2, h.calif2 AS "Hit Revisor2", h.FechaCalif2 AS "Fecha Revisor2",
         h.IdUsuarioOC, uo.Usuario AS "Oficial Cumplimiento", h.califOC AS "Hit OC", h.FechaCalifOC AS "Fecha OC",
         h.RespuestaIntegrador AS "Respuesta Integrador"
  FROM procesoHIT h
  LEFT JOIN USUARIO u1 ON u1.idUSUARIO = h.IdUsuario1
  LEFT JOIN USUARIO u2 ON u2.idUSUARIO = h.IdUsuario2
  LEFT JOIN USUARIO uo ON uo.idUSUARIO = h.IdUsuarioOC
  WHERE h.Fecha >= d AND h.Fecha < d + INTERVAL 1 DAY
  ORDER BY h.Fecha, h.Id;
END$$

-- A qualification (-1 hit, 0 no hit) as step 0 reviewer 1, 1 reviewer 2, 2 compliance. Steps 1 and 2 return the
-- decision to send to the integrator: NO HIT when both reviewers said no hit, the officer's word after him, '' otherwise.
CREATE PROCEDURE spI_procesoHITCalificar(IN pId INT, IN pCalif INT, IN pIdUsuario INT, IN pPaso INT)
BEGIN
  IF pPaso = 0 THEN
    UPDATE procesoHIT SET IdUsuario1 = pIdUsuario, calif1 = (pCalif <> 0), FechaCalif1 = NOW() WHERE Id = pId;
  ELSEIF pPaso = 1 THEN
    UPDATE procesoHIT SET IdUsuario2 = pIdUsuario, calif2 = (pCalif <> 0), FechaCalif2 = NOW() WHERE Id = pId;
    SELECT CASE WHEN calif1 = 0 AND calif2 = 0 THEN 'NO HIT' ELSE '' END AS Respuesta FROM procesoHIT WHERE Id = pId;
  ELSEIF pPaso = 2 THEN
    UPDATE procesoHIT SET IdUsuarioOC = pIdUsuario, califOC = (pCalif <> 0), FechaCalifOC = NOW() WHERE Id = pId;
    SELECT CASE WHEN califOC <> 0 THEN 'HIT' ELSE 'NO HIT' END AS Respuesta FROM procesoHIT WHERE Id = pId;
  END IF;
END$$

-- The integrator's answer; OK closes the HIT.
CREATE PROCEDURE spU_procesoHITCalificarIntegrador(IN pId INT, IN pRespuesta VARCHAR(1000))
BEGIN
  UPDATE procesoHIT SET RespuestaIntegrador = pRespuesta, FechaRespuesta = NOW(),
         Estado = CASE WHEN pRespuesta = 'OK' THEN 'OK' ELSE Estado END
  WHERE Id = pId;
END$$

-- Undoes the qualification of one step when the integrator did not take it.
CREATE PROCEDURE spU_procesoHITCalificarReverso(IN pId INT, IN pPaso INT)
BEGIN
  UPDATE procesoHIT SET
    IdUsuario1 = IF(pPaso = 0, NULL, IdUsuario1), calif1 = IF(pPaso = 0, NULL, calif1), FechaCalif1 = IF(pPaso = 0, NULL, FechaCalif1),
    IdUsuario2 = IF(pPaso = 1, NULL, IdUsuario2), calif2 = IF(pPaso = 1, NULL, calif2), FechaCalif2 = IF(pPaso = 1, NULL, FechaCalif2),
    IdUsuarioOC = IF(pPaso = 2, NULL, IdUsuarioOC), califOC = IF(pPaso = 2, NULL, califOC), FechaCalifOC = IF(pPaso = 2, NULL, FechaCalifOC)
  WHERE Id = pId;
END$$

-- Clients whose operations of a month (all products, base-currency amount) exceeded the declared profile.
CREATE PROCEDURE sp_ConsultarAlarmasPerfilT(IN pTipo VARCHAR(100), IN pAnio INT, IN pMes INT)
BEGIN
  SELECT * FROM (
    SELECT c.NIC, TRIM(CONCAT(IFNULL(c.CLIENTENOM, ''), ' ', IFNULL(c.APATERNO, ''), ' ', IFNULL(c.AMATERNO, ''))) AS Cliente,
           a.Alarma, pAnio AS "Año", pMes AS Mes,
           CASE WHEN a.Alarma = 'REBASO EL MONTO DECLARADO' THEN pt.MontoDeclarado ELSE pt.NumOperacionesDeclarado END AS Declarado,
           CASE WHEN a.Alarma = 'REBASO EL MONTO DECLARADO' THEN o.Monto ELSE o.Operaciones END AS Operado
    FROM KYC_PERFILTRANSACCIONAL pt
    JOIN CLIENTE c ON c.idcliente = pt.idcliente
    JOIN (SELECT cu.idcliente, SUM(IFNULL(t.MontoMB, t.Monto)) AS Monto, COUNT(*) AS Operaciones
          FROM (SELECT IdCuenta, Monto, MontoMB, Fecha FROM BANCATRADICIONAL UNION ALL SELECT IdCuenta, Monto, MontoMB, Fecha FROM BANCAINTERNACIONAL
                UNION ALL SELECT IdCuenta, Monto, MontoMB, Fecha FROM CREDITO UNION ALL SELECT IdCuenta, Monto, MontoMB, Fecha FROM DIVISAS
                UNION ALL SELECT IdCuenta, Monto, MontoMB, Fecha FROM MERCADODECAPITALES UNION ALL SELECT IdCuenta, Monto, MontoMB, Fecha FROM SOCIEDADESDEINVERSION
                UNION ALL SELECT IdCuenta, Monto, MontoMB, Fecha FROM TESORERIA UNION ALL SELECT IdCuenta, Monto, MontoMB, Fecha FROM DERIVADOS) t
          JOIN CUENTA cu ON cu.IdCuenta = t.IdCuenta
          WHERE YEAR(t.Fecha) = pAnio AND MONTH(t.Fecha) = pMes
          GROUP BY cu.idcliente) o ON o.idcliente = pt.idcliente
    CROSS JOIN (SELECT 'REBASO EL MONTO DECLARADO' AS Alarma UNION ALL SELECT 'REBASO EL NUMERO DE OPERACIONES DECLARADO') a
    WHERE pTipo IS NULL OR a.Alarma = pTipo) x
  WHERE Operado > Declarado
  ORDER BY Alarma, Cliente;
END$$

DELIMITER ;

-- Statuses of a client-list match (FrmCalStatus), KYC statuses the letters screen lists by value (6, 7),
-- and the 16 documents of FrmDocChk (Id = row of the screen; TipoPersona 1 fisica, 2 moral, 0 both).
INSERT INTO status (Id_status, descStatus) VALUES (1, 'PENDIENTE'), (2, 'FALSO POSITIVO'), (3, 'COINCIDENCIA CONFIRMADA');
INSERT INTO CAT_KYCESTATUS (IDKYCESTATUS, KYCESTATUS) VALUES (6, 'AUTORIZADO'), (7, 'BAJA');
INSERT INTO DoctosCheckList (ID_DoctoCheckList, Nombre, TipoPersona, obligatorio) VALUES
  (1, 'Acta Constitutiva', 2, 1), (2, 'Poderes', 2, 1), (3, 'RFC', 2, 1), (4, 'Identificaciones de los Apoderados', 2, 1),
  (5, 'Identificaciones de los Personas Autorizadas a celebrar Operaciones', 2, 0),
  (6, 'Identificaciones de los Personas Autorizadas a cofirmar Operaciones', 2, 0), (7, 'Comprobante de Domicilio', 2, 1),
  (8, 'Carta con instrucciones de liquidacion estandard', 2, 0), (9, 'Contrato Marco para Celebrar Operaciones de Mercado de Dinero', 2, 0),
  (10, 'Contrato Marco para Celebrar Operaciones de Derivadas', 2, 0), (11, 'Estados Financieros', 2, 1), (12, 'Estructura Accionaria', 2, 1),
  (13, 'Constancia del Resultado de la Entrevista Personal', 0, 0), (14, 'Constancia del Resultado de la Visita para Corroborar los Datos', 0, 0),
  (15, 'Identificacion', 1, 1), (16, 'Clave Unica de Registro de Poblacion', 1, 1);
-- FrmAlarmas reads mesesverificacion as the warning window before a file's review date (12/18/36 months after
-- FECHA_PRORROGA, as PopUp counts it); the review periods themselves here showed every reviewed client as overdue.
UPDATE verifriesgo SET mesesverificacion = 1;
