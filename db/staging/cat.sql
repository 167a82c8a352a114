-- MariaDB, sql_mode=MSSQL. CAT additions (catalogue screens).
SET SESSION sql_mode = 'MSSQL';
SET NAMES utf8mb4;

-- The unit catalogues kept by frmCatalogos and frmCatalogosBinarios: the table each lives in and its columns.
-- A catalogue added through the screens gets the conventional column names.
CREATE TABLE CATALOGOS (
  IdCatalogo INT PRIMARY KEY,
  Catalogo VARCHAR(100) NOT NULL,
  Tabla VARCHAR(64) NOT NULL DEFAULT '',
  CampoId VARCHAR(64) NOT NULL DEFAULT 'Id',
  CampoNombre VARCHAR(64) NOT NULL DEFAULT 'Nombre',
  CampoActivo VARCHAR(64) NOT NULL DEFAULT 'Activo',
  CampoExtra VARCHAR(64),
  Activo TINYINT(1) NOT NULL DEFAULT 1
);
CREATE TABLE CATALOGOALIAS (
  IdCatalogo INT NOT NULL, IdRegistro INT NOT NULL, IdAlias INT NOT NULL, Alias VARCHAR(100),
  PRIMARY KEY (IdCatalogo, IdRegistro, IdAlias)
);
CREATE TABLE CAT_OFICIAL (IdOficial INT PRIMARY KEY, Oficial VARCHAR(100), Activo TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_INSTITUCIONAL (IdInstitucional INT PRIMARY KEY, Institucional VARCHAR(100), Activo TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_NACIONALIDAD (IdNacionalidad INT PRIMARY KEY, Nacionalidad VARCHAR(100), Activo TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_MUNICIPIO (IdMunicipio INT PRIMARY KEY, Municipio VARCHAR(100), IdEstado INT, Activo TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_GENERO (IdSexo INT PRIMARY KEY, Sexo VARCHAR(20), Activo TINYINT(1) NOT NULL DEFAULT 1);
-- The applications an agent, office or agency address belongs to (FrmAgentes, FrmOficinas, FrmDirAgencia).
CREATE TABLE CAT_APLICATIVO (IdAplicativo INT PRIMARY KEY, Aplicativo VARCHAR(100), Activo TINYINT(1) NOT NULL DEFAULT 1);
-- Organisms and country classifications as db/staging/kyc.sql defines them (classifications also get Activo here).
CREATE TABLE IF NOT EXISTS CAT_ORGANISMOINTERNACIONAL (
  IdOrganismo INT AUTO_INCREMENT PRIMARY KEY,
  Organismo VARCHAR(200) NOT NULL,
  Activo TINYINT(1) NOT NULL DEFAULT 1
);
CREATE TABLE IF NOT EXISTS CAT_CLASIFICACIONPAIS (IdClasificacion INT AUTO_INCREMENT PRIMARY KEY, Clasificacion VARCHAR(100) NOT NULL,
  Activo TINYINT(1) NOT NULL DEFAULT 1);
ALTER TABLE cat_tipooperacion ADD COLUMN Activo TINYINT(1) NOT NULL DEFAULT 1;
ALTER TABLE CAT_ACTIVIDADECONOMICA ADD COLUMN Activo TINYINT(1) NOT NULL DEFAULT 1;
ALTER TABLE IEF_CATENTFIN ADD COLUMN Activo TINYINT(1) NOT NULL DEFAULT 1;
ALTER TABLE cat_producto ADD COLUMN NoCamposLayout INT;
ALTER TABLE CAT_PAIS ADD COLUMN IdOrganismo INT;
-- Officers (same definition as db/staging/pre.sql, which reads them).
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

DELIMITER $$

-- Base procedure with table 18 (OFICINA) added for FrmOficinas.
DROP PROCEDURE IF EXISTS SpConValoresAnteriores$$
CREATE PROCEDURE SpConValoresAnteriores(IN pTabla INT, IN pId INT)
BEGIN
  DECLARE v LONGTEXT;
  CASE pTabla
    WHEN 5 THEN SET v = (SELECT CONCAT('Razon = ', Razon, ' Activo = ', ACTIVO) FROM RAZON WHERE id = pId);
    WHEN 6 THEN SET v = (SELECT CONCAT('Valores Anteriores: Usuario = ', u.Usuario, ' Nombre  = ',
                           TRIM(CONCAT_WS(' ', u.Nombre, u.ApellidoPaterno, u.ApellidoMaterno)), ' Activo = ', u.ACTIVO,
                           ', Perfil. ', IFNULL(p.PERFIL, ''))
                         FROM USUARIO u LEFT JOIN cat_perfil p ON p.IDPERFIL = u.IdPerfil WHERE u.idUSUARIO = pId);
    WHEN 16 THEN SET v = (SELECT CONCAT_WS(' ', 'Agente =', descripcion, 'Agencia =', agencia, 'Oficina =', oficina,
                            'Linea =', lineadenegocio, 'Aplicativo =', aplicativo) FROM AGENTE WHERE id = pId);
    WHEN 17 THEN SET v = (SELECT CONCAT_WS(' ', 'Nombre =', nombre, 'Linea =', lineadenegocio, 'Aplicativo =', IdAplicativoGNP)
                          FROM DIRAGENCIA WHERE iddiragencia = pId);
    WHEN 18 THEN SET v = (SELECT CONCAT_WS(' ', 'Nombre =', nombre, 'Linea =', lineadenegocio, 'Aplicativo =', IdAplicativoVELDAZO)
                          FROM OFICINA WHERE Idoficina = pId);
    ELSE SET v = '';
  END CASE;
  SELECT IFNULL(v, '') AS Notas;
END$$

-- ===== Unit catalogues (frmCatalogosBinarios by name, frmCatalogos by id) =====
CREATE OR REPLACE PROCEDURE cat_Mapa(IN pId INT, OUT t VARCHAR(64), OUT ci VARCHAR(64), OUT cn VARCHAR(64), OUT ca VARCHAR(64),
  OUT ce VARCHAR(64))
BEGIN
  SELECT Tabla, CampoId, CampoNombre, CampoActivo, CampoExtra INTO t, ci, cn, ca, ce FROM CATALOGOS WHERE IdCatalogo = pId;
END$$

CREATE OR REPLACE PROCEDURE cat_Ejecuta(IN pSql TEXT)
BEGIN
  SET @catSql = pSql;
  PREPARE st FROM @catSql;
  EXECUTE st;
  DEALLOCATE PREPARE st;
END$$

CREATE OR REPLACE FUNCTION cat_IdPorNombre(pNombre VARCHAR(100)) RETURNS INT
  RETURN (SELECT IdCatalogo FROM CATALOGOS WHERE Catalogo = TRIM(pNombre) LIMIT 1)$$

-- 'Catalogos' lists the catalogues themselves (row 0 maps CATALOGOS), any other name that catalogue's entries.
CREATE OR REPLACE PROCEDURE spcbDatosCombo(IN pNombre VARCHAR(100))
BEGIN
  DECLARE t, ci, cn, ca, ce VARCHAR(64);
  CALL cat_Mapa(cat_IdPorNombre(pNombre), t, ci, cn, ca, ce);
  CALL cat_Ejecuta(CONCAT('SELECT CAST(', ci, ' AS SIGNED) AS clave, ', cn, ' AS nombre FROM ', t, ' ORDER BY ', cn));
END$$

CREATE OR REPLACE PROCEDURE spcbDatosGridCatalogos(IN pIdCatalogo INT)
BEGIN
  DECLARE t, ci, cn, ca, ce VARCHAR(64);
  CALL cat_Mapa(pIdCatalogo, t, ci, cn, ca, ce);
  CALL cat_Ejecuta(CONCAT('SELECT CAST(', ci, ' AS SIGNED) AS Id, ', IFNULL(pIdCatalogo, 0), ' AS IdCatalogo, ', cn, ' AS Nombre, CAST(',
    ca, ' AS SIGNED) AS Activo, ', IFNULL(ce, ''''''), ' AS Extra FROM ', t, ' ORDER BY CAST(', ci, ' AS SIGNED)'));
END$$

CREATE OR REPLACE PROCEDURE spcbConsecutivoCatalogo(IN pNombre VARCHAR(100))
BEGIN
  DECLARE t, ci, cn, ca, ce VARCHAR(64);
  CALL cat_Mapa(cat_IdPorNombre(pNombre), t, ci, cn, ca, ce);
  CALL cat_Ejecuta(CONCAT('SELECT IFNULL(MAX(CAST(', ci, ' AS SIGNED)), 0) + 1 AS Maximo FROM ', t));
END$$

-- Operation 1 adds, 2 updates name, flag and extra field, 3 switches the active flag.
CREATE OR REPLACE PROCEDURE spcbActualizaCatalogosUnuarios(IN pNombre VARCHAR(100), IN pId INT, IN pIdCatalogo INT,
  IN pValor VARCHAR(200), IN pActivo INT, IN pExtra VARCHAR(100), IN pOp INT)
BEGIN
  DECLARE t, ci, cn, ca, ce VARCHAR(64);
  CALL cat_Mapa(IFNULL(cat_IdPorNombre(pNombre), pIdCatalogo), t, ci, cn, ca, ce);
  SET @catId = pId, @catValor = TRIM(pValor), @catActivo = pActivo, @catExtra = NULLIF(TRIM(pExtra), '');
  IF pOp = 1 THEN
    SET @catSql = CONCAT('INSERT INTO ', t, ' (', ci, ', ', cn, ', ', ca, IF(ce IS NULL, '', CONCAT(', ', ce)), ') VALUES (?, ?, ?',
      IF(ce IS NULL, '', ', ?'), ')');
  ELSEIF pOp = 2 THEN
    SET @catSql = CONCAT('UPDATE ', t, ' SET ', cn, ' = ?, ', ca, ' = ?', IF(ce IS NULL, '', CONCAT(', ', ce, ' = ?')), ' WHERE ', ci, ' = ?');
  ELSE
    SET @catSql = CONCAT('UPDATE ', t, ' SET ', ca, ' = 1 - ', ca, ' WHERE ', ci, ' = ?');
  END IF;
  PREPARE st FROM @catSql;
  IF pOp = 1 AND ce IS NULL THEN EXECUTE st USING @catId, @catValor, @catActivo;
  ELSEIF pOp = 1 THEN EXECUTE st USING @catId, @catValor, @catActivo, @catExtra;
  ELSEIF pOp = 2 AND ce IS NULL THEN EXECUTE st USING @catValor, @catActivo, @catId;
  ELSEIF pOp = 2 THEN EXECUTE st USING @catValor, @catActivo, @catExtra, @catId;
  ELSE EXECUTE st USING @catId;
  END IF;
  DEALLOCATE PREPARE st;
END$$

CREATE OR REPLACE PROCEDURE spcbDatosGridAliasCat(IN pIdCatalogo INT, IN pId INT)
BEGIN
  SELECT IdCatalogo, IdRegistro, IdAlias, Alias FROM CATALOGOALIAS WHERE IdCatalogo = pIdCatalogo AND IdRegistro = pId ORDER BY IdAlias;
END$$

CREATE OR REPLACE PROCEDURE spcbConsecutivoAliasCatalogo(IN pIdCatalogo INT, IN pId INT)
BEGIN
  SELECT IFNULL(MAX(IdAlias), 0) + 1 AS Maximo FROM CATALOGOALIAS WHERE IdCatalogo = pIdCatalogo AND IdRegistro = pId;
END$$

-- Operation 1 adds the alias, 2 renames it, 3 deletes it.
CREATE OR REPLACE PROCEDURE spcbActAliasCatUnuarios(IN pIdCatalogo INT, IN pId INT, IN pIdAlias INT, IN pAlias VARCHAR(100), IN pOp INT)
BEGIN
  IF pOp = 1 THEN
    INSERT INTO CATALOGOALIAS (IdCatalogo, IdRegistro, IdAlias, Alias) VALUES (pIdCatalogo, pId, pIdAlias, TRIM(pAlias));
  ELSEIF pOp = 2 THEN
    UPDATE CATALOGOALIAS SET Alias = TRIM(pAlias) WHERE IdCatalogo = pIdCatalogo AND IdRegistro = pId AND IdAlias = pIdAlias;
  ELSE
    DELETE FROM CATALOGOALIAS WHERE IdCatalogo = pIdCatalogo AND IdRegistro = pId AND IdAlias = pIdAlias;
  END IF;
END$$

CREATE OR REPLACE PROCEDURE spCargaCatalogo()
BEGIN
  SELECT IdCatalogo AS clave, Catalogo AS nombre FROM CATALOGOS ORDER BY Catalogo;
END$$

CREATE OR REPLACE PROCEDURE spConcatalogo(IN pIdCatalogo INT)
BEGIN
  DECLARE t, ci, cn, ca, ce VARCHAR(64);
  CALL cat_Mapa(pIdCatalogo, t, ci, cn, ca, ce);
  CALL cat_Ejecuta(CONCAT('SELECT CAST(', ci, ' AS SIGNED) AS id, ', cn, ' AS descripcion, ', ca, ' AS Estatus FROM ', t,
    ' ORDER BY CAST(', ci, ' AS SIGNED)'));
END$$

CREATE OR REPLACE PROCEDURE spConcatalogoOpcion(IN pIdCatalogo INT, IN pId INT)
BEGIN
  DECLARE t, ci, cn, ca, ce VARCHAR(64);
  CALL cat_Mapa(pIdCatalogo, t, ci, cn, ca, ce);
  SET @catId = pId;
  SET @catSql = CONCAT('SELECT CAST(', ci, ' AS SIGNED) AS id, ', cn, ' AS descripcion, ', ca, ' AS Estatus FROM ', t, ' WHERE ', ci, ' = ?');
  PREPARE st FROM @catSql;
  EXECUTE st USING @catId;
  DEALLOCATE PREPARE st;
END$$

-- 'A' updates the entry with that id or adds it (999999: the next free id); 'E' deletes it. Audited.
CREATE OR REPLACE PROCEDURE spGrabaCatalogos(IN pOp VARCHAR(1), IN pIdCatalogo INT, IN pId INT, IN pValor VARCHAR(200),
  IN pActivo VARCHAR(10), IN pUsuario INT, IN pPrograma VARCHAR(300), IN pMaquina VARCHAR(100), IN pFecha VARCHAR(8))
BEGIN
  DECLARE t, ci, cn, ca, ce VARCHAR(64);
  DECLARE suceso INT;
  CALL cat_Mapa(pIdCatalogo, t, ci, cn, ca, ce);
  SET @catId = pId, @catValor = TRIM(pValor), @catActivo = IF(pActivo IN ('1', '-1', 'True'), 1, 0), @catN = 0;
  SET @catSql = CONCAT('SELECT COUNT(*) INTO @catN FROM ', t, ' WHERE ', ci, ' = ?');
  PREPARE st FROM @catSql;
  EXECUTE st USING @catId;
  DEALLOCATE PREPARE st;
  IF pOp = 'E' THEN
    SET suceso = 3, @catSql = CONCAT('DELETE FROM ', t, ' WHERE ', ci, ' = ?');
    PREPARE st FROM @catSql;
    EXECUTE st USING @catId;
  ELSEIF @catN > 0 THEN
    SET suceso = 4, @catSql = CONCAT('UPDATE ', t, ' SET ', cn, ' = ?, ', ca, ' = ? WHERE ', ci, ' = ?');
    PREPARE st FROM @catSql;
    EXECUTE st USING @catValor, @catActivo, @catId;
  ELSE
    IF pId = 999999 THEN
      CALL cat_Ejecuta(CONCAT('SELECT IFNULL(MAX(CAST(', ci, ' AS SIGNED)), 0) + 1 INTO @catId FROM ', t));
    END IF;
    SET suceso = 2, @catSql = CONCAT('INSERT INTO ', t, ' (', ci, ', ', cn, ', ', ca, ') VALUES (?, ?, ?)');
    PREPARE st FROM @catSql;
    EXECUTE st USING @catId, @catValor, @catActivo;
  END IF;
  DEALLOCATE PREPARE st;
  CALL spGrabaAuditoria(suceso, pUsuario, 1, CONCAT((SELECT Catalogo FROM CATALOGOS WHERE IdCatalogo = pIdCatalogo), ': ', @catId, ' ',
    @catValor), pPrograma, pMaquina, pFecha);
END$$

-- ===== Agentes, direcciones de agencia, oficinas (id 9999999 or unknown: a new row) =====
CREATE OR REPLACE PROCEDURE spConAplicativo()
BEGIN
  SELECT IdAplicativo AS clave, Aplicativo AS nombre FROM CAT_APLICATIVO WHERE Activo = 1 ORDER BY Aplicativo;
END$$

CREATE OR REPLACE PROCEDURE spConAgente(IN pOp INT, IN pId INT)
BEGIN
  SELECT a.id, a.descripcion, a.agencia, a.oficina, a.lineadenegocio, a.id AS IdFuncionario, p.Aplicativo
  FROM AGENTE a LEFT JOIN CAT_APLICATIVO p ON p.IdAplicativo = a.aplicativo
  WHERE pOp <> 3 OR a.id = pId ORDER BY a.descripcion;
END$$

CREATE OR REPLACE PROCEDURE spGrabaAgentes(IN pOp VARCHAR(1), IN pId INT, IN pAgencia VARCHAR(100), IN pOficina VARCHAR(100),
  IN pLinea VARCHAR(100), IN pAplicativo VARCHAR(10), IN pDescripcion VARCHAR(200))
BEGIN
  IF pOp = 'E' THEN
    DELETE FROM AGENTE WHERE id = pId;
  ELSEIF EXISTS (SELECT 1 FROM AGENTE WHERE id = pId) THEN
    UPDATE AGENTE SET agencia = pAgencia, oficina = pOficina, lineadenegocio = pLinea, aplicativo = NULLIF(pAplicativo, ''),
      descripcion = pDescripcion WHERE id = pId;
  ELSE
    INSERT INTO AGENTE (descripcion, agencia, oficina, lineadenegocio, aplicativo)
    VALUES (pDescripcion, pAgencia, pOficina, pLinea, NULLIF(pAplicativo, ''));
  END IF;
END$$

CREATE OR REPLACE PROCEDURE spConDirAgencias(IN pOp INT, IN pId INT)
BEGIN
  SELECT d.iddiragencia AS id, d.iddiragencia, d.nombre, d.lineadenegocio, d.IdAplicativoGNP, p.Aplicativo
  FROM DIRAGENCIA d LEFT JOIN CAT_APLICATIVO p ON p.IdAplicativo = d.IdAplicativoGNP
  WHERE pOp <> 3 OR d.iddiragencia = pId ORDER BY d.nombre;
END$$

CREATE OR REPLACE PROCEDURE spGrabaDirAgencias(IN pOp VARCHAR(1), IN pId INT, IN pNombre VARCHAR(200), IN pLinea VARCHAR(100),
  IN pAplicativo INT)
BEGIN
  IF pOp = 'E' THEN
    DELETE FROM DIRAGENCIA WHERE iddiragencia = pId;
  ELSEIF EXISTS (SELECT 1 FROM DIRAGENCIA WHERE iddiragencia = pId) THEN
    UPDATE DIRAGENCIA SET nombre = pNombre, lineadenegocio = pLinea, IdAplicativoGNP = pAplicativo WHERE iddiragencia = pId;
  ELSE
    INSERT INTO DIRAGENCIA (nombre, lineadenegocio, IdAplicativoGNP) VALUES (pNombre, pLinea, pAplicativo);
  END IF;
END$$

CREATE OR REPLACE PROCEDURE spConOficinas(IN pOp INT, IN pId INT)
BEGIN
  SELECT o.Idoficina AS id, o.Idoficina, o.nombre, o.lineadenegocio, o.IdAplicativoVELDAZO, p.Aplicativo
  FROM OFICINA o LEFT JOIN CAT_APLICATIVO p ON p.IdAplicativo = o.IdAplicativoVELDAZO
  WHERE pOp <> 3 OR o.Idoficina = pId ORDER BY o.nombre;
END$$

CREATE OR REPLACE PROCEDURE spGrabaoficinas(IN pOp VARCHAR(1), IN pId INT, IN pNombre VARCHAR(200), IN pLinea VARCHAR(100),
  IN pAplicativo INT)
BEGIN
  IF pOp = 'E' THEN
    DELETE FROM OFICINA WHERE Idoficina = pId;
  ELSEIF EXISTS (SELECT 1 FROM OFICINA WHERE Idoficina = pId) THEN
    UPDATE OFICINA SET nombre = pNombre, lineadenegocio = pLinea, IdAplicativoVELDAZO = pAplicativo WHERE Idoficina = pId;
  ELSE
    INSERT INTO OFICINA (nombre, lineadenegocio, IdAplicativoVELDAZO) VALUES (pNombre, pLinea, pAplicativo);
  END IF;
END$$

-- ===== Razones (RazonAct) =====
CREATE OR REPLACE PROCEDURE spConRazon(IN pOp INT, IN pId INT)
BEGIN
  SELECT id, Razon, ACTIVO AS Activo FROM RAZON WHERE IFNULL(pOp, 0) <> 3 OR id = pId ORDER BY Razon;
END$$

CREATE OR REPLACE PROCEDURE spGrabaRazon(IN pOp VARCHAR(1), IN pId INT, IN pRazon VARCHAR(500), IN pActivo INT)
BEGIN
  IF pOp = 'E' THEN
    DELETE FROM RAZON WHERE id = pId;
  ELSEIF EXISTS (SELECT 1 FROM RAZON WHERE id = pId) THEN
    UPDATE RAZON SET Razon = pRazon, ACTIVO = pActivo WHERE id = pId;
  ELSE
    INSERT INTO RAZON (Razon, ACTIVO) VALUES (pRazon, pActivo);
  END IF;
END$$

-- ===== Canales, países, estados =====
CREATE OR REPLACE PROCEDURE sp_ConsultarCanal(IN pOp INT)
BEGIN
  SELECT IdCanal AS CLAVE, Canal AS Nombre, Activo AS ACTIVO FROM Cat_Canal ORDER BY Canal;
END$$

CREATE OR REPLACE PROCEDURE sp_CargarCanal(IN pId INT, IN pCanal VARCHAR(100), IN pActivo INT)
BEGIN
  IF pId IS NULL THEN
    INSERT INTO Cat_Canal (Canal, Activo) VALUES (pCanal, pActivo);
  ELSE
    UPDATE Cat_Canal SET Canal = pCanal, Activo = pActivo WHERE IdCanal = pId;
  END IF;
END$$

CREATE OR REPLACE PROCEDURE sp_CargarPais(IN pId INT, IN pIso VARCHAR(3), IN pPais VARCHAR(100), IN pPaisUs VARCHAR(100), IN pActivo INT,
  IN pNoCoop INT, IN pRestringido INT, IN pParaiso INT, IN pPaso INT, IN pFabricante INT, IN pLegislacion INT, IN pCorporativo INT,
  IN pRiesgo INT, IN pOrganismo VARCHAR(10))
BEGIN
  IF pId IS NULL THEN
    INSERT INTO CAT_PAIS (ISO, PAIS, PaisUs, ACTIVO, nocooperante, restringido, paraisofiscal, pasonarcoticos, fabricantenarcoticos,
      LegislacionPLD, Coorporativo, Riesgo)
    VALUES (pIso, pPais, pPaisUs, pActivo, pNoCoop, pRestringido, pParaiso, pPaso, pFabricante, pLegislacion, pCorporativo, pRiesgo);
  ELSE
    UPDATE CAT_PAIS SET ISO = pIso, PAIS = pPais, PaisUs = pPaisUs, ACTIVO = pActivo, nocooperante = pNoCoop, restringido = pRestringido,
      paraisofiscal = pParaiso, pasonarcoticos = pPaso, fabricantenarcoticos = pFabricante, LegislacionPLD = pLegislacion,
      Coorporativo = pCorporativo, Riesgo = pRiesgo
    WHERE IDPAIS = pId;
  END IF;
END$$

CREATE OR REPLACE PROCEDURE sp_CargarEstado(IN pId INT, IN pIdPais INT, IN pEstado VARCHAR(100), IN pCalRiesgo DECIMAL(10,2),
  IN pFronterizo INT, IN pActivo INT)
BEGIN
  IF pId IS NULL THEN
    INSERT INTO Cat_Estado (Estado, IdPais, CalRiesgo, Fronterizo, Activo) VALUES (pEstado, pIdPais, pCalRiesgo, pFronterizo, pActivo);
  ELSE
    UPDATE Cat_Estado SET Estado = pEstado, IdPais = pIdPais, CalRiesgo = pCalRiesgo, Fronterizo = pFronterizo, Activo = pActivo
    WHERE IdEstado = pId;
  END IF;
END$$

-- ===== CatPais: countries by classification (PAISCLASIFICACION) =====
CREATE OR REPLACE PROCEDURE spListaClasPais()
BEGIN
  SELECT IdClasificacion AS clave, Clasificacion AS nombre FROM CAT_CLASIFICACIONPAIS ORDER BY Clasificacion;
END$$

CREATE OR REPLACE PROCEDURE spListaOrganismos()
BEGIN
  SELECT IdOrganismo AS clave, Organismo AS nombre FROM CAT_ORGANISMOINTERNACIONAL WHERE Activo = 1 ORDER BY Organismo;
END$$

-- Countries of a classification (0: all): key, ISO, name, English name, status text.
CREATE OR REPLACE PROCEDURE spGridPais(IN pIdClasificacion INT)
BEGIN
  SELECT p.IDPAIS AS Clave, p.ISO, p.PAIS AS Pais, p.PaisUs AS "Pais Ingles", IF(p.ACTIVO = 1, 'Activo', 'Inactivo') AS Estatus
  FROM CAT_PAIS p
  WHERE IFNULL(pIdClasificacion, 0) = 0
     OR EXISTS (SELECT 1 FROM PAISCLASIFICACION c WHERE c.IdPais = p.IDPAIS AND c.IdClasificacion = pIdClasificacion)
  ORDER BY p.PAIS;
END$$

-- Classifications of a country (0: every classification): country, classification id, name.
CREATE OR REPLACE PROCEDURE spGridPaisClasificacion(IN pIdPais INT)
BEGIN
  SELECT IFNULL(pIdPais, 0) AS Pais, k.IdClasificacion, k.Clasificacion
  FROM CAT_CLASIFICACIONPAIS k
  WHERE IFNULL(pIdPais, 0) = 0 OR EXISTS (SELECT 1 FROM PAISCLASIFICACION c WHERE c.IdPais = pIdPais AND c.IdClasificacion = k.IdClasificacion)
  ORDER BY k.Clasificacion;
END$$

-- Country -1: a new one. Its organism and classification are recorded in PAISCLASIFICACION.
CREATE OR REPLACE PROCEDURE spGrabaCatPais(IN pId INT, IN pIdOrganismo INT, IN pIdCatalogo INT, IN pIdClasificacion INT,
  IN pPais VARCHAR(100), IN pPaisUs VARCHAR(100), IN pActivo INT)
BEGIN
  DECLARE id INT DEFAULT pId;
  IF EXISTS (SELECT 1 FROM CAT_PAIS WHERE IDPAIS = pId) THEN
    UPDATE CAT_PAIS SET PAIS = pPais, PaisUs = pPaisUs, ACTIVO = pActivo, IdOrganismo = pIdOrganismo WHERE IDPAIS = pId;
  ELSE
    INSERT INTO CAT_PAIS (PAIS, PaisUs, ACTIVO, IdOrganismo) VALUES (pPais, pPaisUs, pActivo, pIdOrganismo);
    SET id = LAST_INSERT_ID();
  END IF;
  INSERT IGNORE INTO PAISCLASIFICACION (IdPais, IdOrganismo, IdClasificacion) VALUES (id, pIdOrganismo, pIdClasificacion);
END$$

-- ===== Funcionarios (combos: clave, nombre) =====
CREATE OR REPLACE PROCEDURE sp_ConsultarGenero(IN pId INT)
BEGIN
  SELECT IdSexo AS clave, Sexo AS nombre FROM CAT_GENERO WHERE Activo = 1 ORDER BY IdSexo;
END$$

CREATE OR REPLACE PROCEDURE sp_ConsultarNacionalidad(IN pId INT)
BEGIN
  SELECT IdNacionalidad AS clave, Nacionalidad AS nombre FROM CAT_NACIONALIDAD WHERE Activo = 1 ORDER BY Nacionalidad;
END$$

CREATE OR REPLACE PROCEDURE sp_ConsultarMunicipio(IN pIdEstado INT)
BEGIN
  SELECT IdMunicipio AS clave, Municipio AS nombre FROM CAT_MUNICIPIO
  WHERE Activo = 1 AND (IFNULL(pIdEstado, 0) = 0 OR IdEstado = pIdEstado) ORDER BY Municipio;
END$$

CREATE OR REPLACE PROCEDURE sp_ComboPlaza(IN pIdEstado INT)
BEGIN
  SELECT IDPLAZA AS clave, PLAZA AS nombre FROM CAT_PLAZA
  WHERE ACTIVO = 1 AND (IFNULL(pIdEstado, 0) = 0 OR IdEstado = pIdEstado) ORDER BY PLAZA;
END$$

CREATE OR REPLACE PROCEDURE sp_ConsultarSucursal(IN pId INT)
BEGIN
  SELECT IDSUCURSAL AS clave, NOMBRESUCURSAL AS nombre FROM CAT_SUCURSAL WHERE ACTIVO = 1 ORDER BY NOMBRESUCURSAL;
END$$

CREATE OR REPLACE PROCEDURE sp_ConsultarFuncionario(IN pId INT)
BEGIN
  SELECT IdFuncionario, NoEmpleado, Nombre AS Nombre1, ApellidoPaterno, ApellidoMaterno, FechaNacimiento AS FECHANACIMIENTO,
         IdSexo AS IDSEXO, IdPaisNacimiento AS IDPAISNACIMIENTO, IdEstadoNacimiento AS IDESTADONACIMIENTO, IdPais AS IDPAIS, IdEstado,
         IdMunicipio AS IDMUNICIPIO, IdPlaza, IdNacionalidad, IdSucursal, RFC, CURP, Calle, NumeroExt AS NUMEROEXT, NumeroInt AS NUMEROINT,
         Colonia, CP, Telefono, IFNULL(Email, '') AS EMAIL, Area, Departamento, Puesto, Estatus AS ESTATUS
  FROM FUNCIONARIO WHERE IFNULL(pId, 0) = 0 OR IdFuncionario = pId ORDER BY Nombre, ApellidoPaterno;
END$$

CREATE OR REPLACE PROCEDURE sp_CargarFuncionario(IN pId INT, IN pPaisNac INT, IN pEstadoNac INT, IN pPais INT, IN pEstado INT,
  IN pMunicipio INT, IN pPlaza INT, IN pNacionalidad INT, IN pSucursal INT, IN pSexo INT, IN pNoEmpleado VARCHAR(20),
  IN pNombre VARCHAR(100), IN pPaterno VARCHAR(100), IN pMaterno VARCHAR(100), IN pFechaNac DATE, IN pRFC VARCHAR(13),
  IN pCURP VARCHAR(18), IN pCalle VARCHAR(200), IN pNumExt VARCHAR(20), IN pNumInt VARCHAR(20), IN pColonia VARCHAR(100),
  IN pCP VARCHAR(5), IN pTelefono VARCHAR(20), IN pEmail VARCHAR(100), IN pArea VARCHAR(100), IN pDepartamento VARCHAR(100),
  IN pPuesto VARCHAR(100), IN pFechaAlta DATE, IN pFechaBaja DATE, IN pEstatus INT)
BEGIN
  IF pId IS NULL THEN
    INSERT INTO FUNCIONARIO (IdPaisNacimiento, IdEstadoNacimiento, IdPais, IdEstado, IdMunicipio, IdPlaza, IdNacionalidad, IdSucursal,
      IdSexo, NoEmpleado, Nombre, ApellidoPaterno, ApellidoMaterno, FechaNacimiento, RFC, CURP, Calle, NumeroExt, NumeroInt, Colonia, CP,
      Telefono, Email, Area, Departamento, Puesto, FechaAlta, FechaBaja, Estatus)
    VALUES (pPaisNac, pEstadoNac, pPais, pEstado, pMunicipio, pPlaza, pNacionalidad, pSucursal, pSexo, pNoEmpleado, pNombre, pPaterno,
      pMaterno, pFechaNac, pRFC, pCURP, pCalle, pNumExt, pNumInt, pColonia, pCP, pTelefono, pEmail, pArea, pDepartamento, pPuesto,
      pFechaAlta, pFechaBaja, pEstatus);
  ELSE
    UPDATE FUNCIONARIO SET IdPaisNacimiento = pPaisNac, IdEstadoNacimiento = pEstadoNac, IdPais = pPais, IdEstado = pEstado,
      IdMunicipio = pMunicipio, IdPlaza = pPlaza, IdNacionalidad = pNacionalidad, IdSucursal = pSucursal, IdSexo = pSexo,
      NoEmpleado = pNoEmpleado, Nombre = pNombre, ApellidoPaterno = pPaterno, ApellidoMaterno = pMaterno, FechaNacimiento = pFechaNac,
      RFC = pRFC, CURP = pCURP, Calle = pCalle, NumeroExt = pNumExt, NumeroInt = pNumInt, Colonia = pColonia, CP = pCP,
      Telefono = pTelefono, Email = pEmail, Area = pArea, Departamento = pDepartamento, Puesto = pPuesto, Estatus = pEstatus
    WHERE IdFuncionario = pId;
  END IF;
END$$

CREATE OR REPLACE PROCEDURE spS_FuncionariosExport()
BEGIN
  SELECT f.NoEmpleado AS "No. Empleado", f.Nombre, f.ApellidoPaterno AS "Apellido Paterno", f.ApellidoMaterno AS "Apellido Materno",
         f.RFC, f.CURP, g.Sexo AS Genero, n.Nacionalidad, s.NOMBRESUCURSAL AS Sucursal, e.Estado, f.Area, f.Departamento, f.Puesto,
         f.Telefono, f.Email, IF(f.Estatus = 1, 'Activo', 'Inactivo') AS Estatus
  FROM FUNCIONARIO f
  LEFT JOIN CAT_GENERO g ON g.IdSexo = f.IdSexo
  LEFT JOIN CAT_NACIONALIDAD n ON n.IdNacionalidad = f.IdNacionalidad
  LEFT JOIN CAT_SUCURSAL s ON s.IDSUCURSAL = f.IdSucursal
  LEFT JOIN Cat_Estado e ON e.IdEstado = f.IdEstado
  ORDER BY f.Nombre, f.ApellidoPaterno;
END$$

DELIMITER ;

-- Catalogue names as the screens compare them (frmCatalogosBinarios turns 'á' of its caption into 'a').
INSERT INTO CATALOGOS (IdCatalogo, Catalogo, Tabla, CampoId, CampoNombre, CampoActivo, CampoExtra) VALUES
  (0, 'Catalogos', 'CATALOGOS', 'IdCatalogo', 'Catalogo', 'Activo', 'Tabla'),
  (1, 'Tipo Operación', 'cat_tipooperacion', 'idtipooperacion', 'tipooperacion', 'Activo', NULL),
  (2, 'Moneda', 'CAT_MONEDA', 'IDMONEDA', 'Moneda', 'ACTIVO', NULL),
  (3, 'Productos', 'cat_producto', 'idproducto', 'producto', 'activo', 'NoCamposLayout'),
  (4, 'SubProductos', 'cat_subproducto', 'IdSubProducto', 'SubProducto', 'activo', NULL),
  (5, 'Instrumento Monetario', 'CAT_INSTRUMENTOMONETARIO', 'IdInstrumentoMonetario', 'Nombre', 'Activo', NULL),
  (6, 'Organismo Internacional', 'CAT_ORGANISMOINTERNACIONAL', 'IdOrganismo', 'Organismo', 'Activo', NULL),
  (7, 'Oficiales', 'CAT_OFICIAL', 'IdOficial', 'Oficial', 'Activo', NULL),
  (9, 'Institucionales', 'CAT_INSTITUCIONAL', 'IdInstitucional', 'Institucional', 'Activo', NULL),
  (10, 'Institución Financiera', 'IEF_CATENTFIN', 'clave', 'nombre', 'Activo', NULL),
  (11, 'Nacionalidad', 'CAT_NACIONALIDAD', 'IdNacionalidad', 'Nacionalidad', 'Activo', NULL),
  (12, 'Género', 'CAT_GENERO', 'IdSexo', 'Sexo', 'Activo', NULL),
  (13, 'Municipio', 'CAT_MUNICIPIO', 'IdMunicipio', 'Municipio', 'Activo', NULL),
  (14, 'Actividad Económica', 'CAT_ACTIVIDADECONOMICA', 'IdActividadEconomica', 'ActividadEconomica', 'Activo', NULL),
  (16, 'Clasificación País', 'CAT_CLASIFICACIONPAIS', 'IdClasificacion', 'Clasificacion', 'Activo', NULL),
  (17, 'Aplicativo', 'CAT_APLICATIVO', 'IdAplicativo', 'Aplicativo', 'Activo', NULL);
INSERT INTO CAT_APLICATIVO (IdAplicativo, Aplicativo) VALUES (1, 'VELDAZO'), (2, 'GNP');
