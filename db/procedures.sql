-- CLIENTE database: stored procedures the program calls by name. Written for MariaDB in sql_mode=MSSQL (the engine
-- behind stubs/SqlServer, which turns "proc a,b" into CALL proc(a,b) and passes NULL for missing trailing arguments).
-- Bodies use single-quoted strings and CONCAT only (in MSSQL mode "x" is an identifier and || concatenates).
-- Each returns at most one result set. Load with: mariadb CLIENTE < procedures.sql
SET SESSION sql_mode = 'MSSQL';
SET NAMES utf8mb4;
DELIMITER $$

-- ===== Auditoria (ClassMyUtils.RT_Auditoria, FRAuditoria) =====
CREATE OR REPLACE PROCEDURE spGrabaAuditoria(IN pIdSuceso INT, IN pIdUsuario INT, IN pIdTipoSuceso INT,
  IN pTexto VARCHAR(8000), IN pPrograma VARCHAR(300), IN pMaquina VARCHAR(100), IN pFecha VARCHAR(8))
BEGIN
  INSERT INTO AUDITORIA (IdUsuario, IdSuceso, IdTipoSuceso, FechAudi, CTxtAud, PCname, AudPrgId, AudUsrId, AudMaquina, AudFecHra)
  VALUES (pIdUsuario, pIdSuceso, pIdTipoSuceso, IFNULL(STR_TO_DATE(pFecha, '%Y%m%d'), CURDATE()), pTexto, pMaquina,
          SUBSTRING_INDEX(pPrograma, '/', 1), SUBSTRING(pPrograma, LENGTH(SUBSTRING_INDEX(pPrograma, '/', 1)) + 2), pMaquina, NOW());
END$$

CREATE OR REPLACE PROCEDURE sp_CosultarAuditoria(IN pInicio DATE, IN pFin DATE, IN pIdUsuario INT, IN pIdSuceso INT)
BEGIN
  SELECT a.IdAuditoria, u.Usuario, a.IdSuceso AS Suceso, a.IdTipoSuceso AS TipoSuceso, a.AudFecHra AS Fecha,
         a.CTxtAud AS Descripcion, a.AudUsrId AS UsuarioRed, a.AudMaquina AS Maquina
  FROM AUDITORIA a LEFT JOIN USUARIO u ON u.idUSUARIO = a.IdUsuario
  WHERE a.FechAudi >= pInicio AND a.FechAudi < pFin + INTERVAL 1 DAY
    AND (pIdUsuario IS NULL OR a.IdUsuario = pIdUsuario) AND (pIdSuceso IS NULL OR a.IdSuceso = pIdSuceso)
  ORDER BY a.AudFecHra, a.IdAuditoria;
END$$

CREATE OR REPLACE PROCEDURE sp_CosultarTodoAuditoria()
BEGIN
  SELECT a.IdAuditoria, u.Usuario, a.IdSuceso AS Suceso, a.IdTipoSuceso AS TipoSuceso, a.AudFecHra AS Fecha,
         a.CTxtAud AS Descripcion, a.AudUsrId AS UsuarioRed, a.AudMaquina AS Maquina
  FROM AUDITORIA a LEFT JOIN USUARIO u ON u.idUSUARIO = a.IdUsuario
  ORDER BY a.AudFecHra, a.IdAuditoria;
END$$

-- Events recorded for a user (no event catalogue exists: the id is the name).
CREATE OR REPLACE PROCEDURE sp_ConsultarSuceso(IN pIdUsuario INT)
BEGIN
  SELECT DISTINCT IdSuceso AS clave, CAST(IdSuceso AS CHAR) AS nombre FROM AUDITORIA WHERE IdUsuario = pIdUsuario ORDER BY IdSuceso;
END$$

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

-- ===== Usuarios (UsuarioM, BarraInformacion, FRAuditoria, ClassMyUtils) =====
CREATE OR REPLACE PROCEDURE sp_ConsultarUsuarios()
BEGIN
  SELECT u.idUSUARIO AS clave, TRIM(CONCAT_WS(' ', u.Nombre, u.ApellidoPaterno, u.ApellidoMaterno)) AS nombre,
         u.Usuario, p.PERFIL AS Perfil, u.ACTIVO AS Activo
  FROM USUARIO u LEFT JOIN cat_perfil p ON p.IDPERFIL = u.IdPerfil
  ORDER BY u.idUSUARIO;
END$$

-- Password: the program sends it as typed (UsuarioM always sends ''); an empty one keeps the stored password.
CREATE OR REPLACE PROCEDURE spGrabaUsuario(IN pNombre VARCHAR(100), IN pAPaterno VARCHAR(100), IN pAMaterno VARCHAR(100),
  IN pUsuario VARCHAR(50), IN pPassword VARCHAR(100), IN pIdPerfil INT, IN pActivo INT, IN pIdUsuario INT,
  IN pFecUltModPassword VARCHAR(8), IN pFecCaduPassword VARCHAR(8), IN pFecUltConexion VARCHAR(8), IN pAccion VARCHAR(1))
BEGIN
  IF EXISTS (SELECT 1 FROM USUARIO WHERE idUSUARIO = pIdUsuario) THEN
    UPDATE USUARIO SET Nombre = pNombre, ApellidoPaterno = pAPaterno, ApellidoMaterno = pAMaterno, Usuario = pUsuario,
           Password = IF(IFNULL(pPassword, '') = '', Password, pPassword), IdPerfil = pIdPerfil, ACTIVO = pActivo,
           FecUltModPassword = STR_TO_DATE(pFecUltModPassword, '%Y%m%d'), FecCaduPassword = STR_TO_DATE(pFecCaduPassword, '%Y%m%d'),
           FecUltConexion = STR_TO_DATE(pFecUltConexion, '%Y%m%d')
    WHERE idUSUARIO = pIdUsuario;
  ELSE
    INSERT INTO USUARIO (Nombre, ApellidoPaterno, ApellidoMaterno, Usuario, Password, IdPerfil, ACTIVO,
                         FecUltModPassword, FecCaduPassword, FecUltConexion)
    VALUES (pNombre, pAPaterno, pAMaterno, pUsuario, IFNULL(pPassword, ''), pIdPerfil, pActivo, STR_TO_DATE(pFecUltModPassword, '%Y%m%d'),
            STR_TO_DATE(pFecCaduPassword, '%Y%m%d'), STR_TO_DATE(pFecUltConexion, '%Y%m%d'));
  END IF;
END$$

-- Status bar: the user by login, with or without a DOMAIN\ prefix.
CREATE OR REPLACE PROCEDURE spcbDatosUsuario(IN pUsuario VARCHAR(100))
BEGIN
  SELECT TRIM(CONCAT_WS(' ', u.Nombre, u.ApellidoPaterno, u.ApellidoMaterno)) AS Nombre, p.PERFIL AS NombrePerfil,
         u.idUSUARIO, u.IdPerfil, u.Usuario
  FROM USUARIO u LEFT JOIN cat_perfil p ON p.IDPERFIL = u.IdPerfil
  WHERE u.Usuario = pUsuario OR u.Usuario = SUBSTRING_INDEX(pUsuario, CHAR(92 USING utf8mb4), -1);
END$$

-- Access control per user and system: 1 = log in, 2 = read, 3 = log out (ClassMyUtils.DesactivarControlAcceso).
CREATE OR REPLACE PROCEDURE spCRU_AccesoControl(IN pIdUsuario INT, IN pIdSistema INT, IN pOpcion INT)
BEGIN
  IF pOpcion = 1 THEN
    INSERT INTO ACCESOCONTROL (IdUsuario, IdSistema, Activo, FechaEntrada) VALUES (pIdUsuario, pIdSistema, 1, NOW())
    ON DUPLICATE KEY UPDATE Activo = 1, FechaEntrada = NOW(), FechaSalida = NULL;
  ELSEIF pOpcion = 3 THEN
    UPDATE ACCESOCONTROL SET Activo = 0, FechaSalida = NOW() WHERE IdUsuario = pIdUsuario AND IdSistema = pIdSistema;
  ELSE
    SELECT IdUsuario, IdSistema, Activo, FechaEntrada, FechaSalida FROM ACCESOCONTROL
    WHERE IdUsuario = pIdUsuario AND IdSistema = pIdSistema;
  END IF;
END$$

-- Search criteria of MyAsignaGrupo (compared by text there).
CREATE OR REPLACE PROCEDURE spConTipoCon()
BEGIN
  SELECT IdTipoConsulta AS clave, TipoConsulta AS nombre FROM CAT_TIPOCONSULTA ORDER BY IdTipoConsulta;
END$$

CREATE OR REPLACE PROCEDURE spLlenaCombo()
BEGIN
  SELECT IDPERFIL AS clave, PERFIL AS nombre FROM cat_perfil ORDER BY PERFIL;
END$$

-- ===== Perfiles y permisos (Perfil, Permiso) =====
-- 1 profiles, 2 profile count, 3 module-2 (Server) check boxes by Name, 4 every check box by Name,
-- 6 create (id 0) or rename a profile and return its id as Perfil, 7 module-1 check boxes by Text, 8 module-3 (KYC) by Name.
CREATE OR REPLACE PROCEDURE spConPerfil(IN pOpcion INT, IN pIdPerfil INT, IN pNombre VARCHAR(100))
BEGIN
  CASE pOpcion
    WHEN 1 THEN SELECT IDPERFIL AS idperfil, PERFIL AS perfil FROM cat_perfil ORDER BY IDPERFIL;
    WHEN 2 THEN SELECT COUNT(*) AS Total FROM cat_perfil;
    WHEN 6 THEN
      IF IFNULL(pIdPerfil, 0) = 0 THEN
        INSERT INTO cat_perfil (PERFIL) VALUES (pNombre);
        SELECT LAST_INSERT_ID() AS Perfil;
      ELSE
        UPDATE cat_perfil SET PERFIL = pNombre WHERE IDPERFIL = pIdPerfil;
        SELECT pIdPerfil AS Perfil;
      END IF;
    WHEN 7 THEN
      SELECT c.Etiqueta AS etiqueta, pp.Activo AS activo FROM PERFILPERMISO pp JOIN CAT_PERMISO c ON c.IdPermiso = pp.IdPermiso
      WHERE pp.IdPerfil = pIdPerfil AND pp.Modulo = 1 ORDER BY pp.IdPermiso;
    ELSE
      SELECT c.Control AS control, pp.Activo AS activo FROM PERFILPERMISO pp JOIN CAT_PERMISO c ON c.IdPermiso = pp.IdPermiso
      WHERE pp.IdPerfil = pIdPerfil AND (pOpcion = 4 OR (pOpcion = 3 AND pp.Modulo = 2) OR (pOpcion = 8 AND pp.Modulo = 3))
      ORDER BY pp.Modulo, pp.IdPermiso;
  END CASE;
END$$

CREATE OR REPLACE PROCEDURE spGrabaPermiso(IN pIdPerfil INT, IN pModulo INT, IN pIdPermiso INT, IN pActivo INT)
BEGIN
  INSERT INTO PERFILPERMISO (IdPerfil, Modulo, IdPermiso, Activo) VALUES (pIdPerfil, pModulo, pIdPermiso, pActivo)
  ON DUPLICATE KEY UPDATE Activo = pActivo;
END$$

CREATE OR REPLACE PROCEDURE SpConPermisosCad(IN pIdPerfil INT)
BEGIN
  SELECT IFNULL(GROUP_CONCAT(CONCAT(IFNULL(c.Etiqueta, pp.IdPermiso), ' = ', pp.Activo) ORDER BY pp.Modulo, pp.IdPermiso SEPARATOR ', '), '') AS Notas
  FROM PERFILPERMISO pp LEFT JOIN CAT_PERMISO c ON c.IdPermiso = pp.IdPermiso
  WHERE pp.IdPerfil = pIdPerfil;
END$$

-- Buttons of the SIARA (oficios) module the profile may use.
CREATE OR REPLACE PROCEDURE spPerfilPermisoOficio(IN pOpcion INT, IN pIdPerfil INT)
BEGIN
  SELECT c.Boton AS Control, pp.Activo AS Expr1 FROM PERFILPERMISO pp JOIN CAT_PERMISO c ON c.IdPermiso = pp.IdPermiso
  WHERE pp.IdPerfil = pIdPerfil AND c.Boton IS NOT NULL;
END$$

CREATE OR REPLACE PROCEDURE spS_PerfilPermisos(IN pIdPerfil INT)
BEGIN
  SELECT pp.Modulo, pp.IdPermiso, c.Etiqueta AS Permiso, c.Control, pp.Activo
  FROM PERFILPERMISO pp LEFT JOIN CAT_PERMISO c ON c.IdPermiso = pp.IdPermiso
  WHERE pp.IdPerfil = pIdPerfil ORDER BY pp.Modulo, pp.IdPermiso;
END$$

CREATE OR REPLACE PROCEDURE spS_PERFIL_KYCEstatus_Permitidos(IN pIdPerfil INT)
BEGIN
  SELECT DISTINCT k.IDKYCESTATUS, k.KYCESTATUS FROM PERFIL_KYCEstatus_Permitidos x JOIN CAT_KYCESTATUS k ON k.IDKYCESTATUS = x.IdKYCEstatus
  WHERE x.IdPerfil = pIdPerfil ORDER BY k.IDKYCESTATUS;
END$$

CREATE OR REPLACE PROCEDURE spS_tblPermiso_KYCEstatus_Perfil(IN pIdPerfil INT)
BEGIN
  SELECT DISTINCT k.IDKYCESTATUS, k.KYCESTATUS FROM tblPermiso_KYCEstatus_Perfil x JOIN CAT_KYCESTATUS k ON k.IDKYCESTATUS = x.IdKYCEstatus
  WHERE x.IdPerfil = pIdPerfil ORDER BY k.IDKYCESTATUS;
END$$

CREATE OR REPLACE PROCEDURE spD_KYCEstatus_Perfil(IN pIdPerfil INT)
BEGIN
  DELETE FROM PERFIL_KYCEstatus_Permitidos WHERE IdPerfil = pIdPerfil;
  DELETE FROM tblPermiso_KYCEstatus_Perfil WHERE IdPerfil = pIdPerfil;
END$$

CREATE OR REPLACE PROCEDURE spIU_PERFIL_KYC_EDITAR_REGISTRO(IN pIdPerfil INT, IN pPuedeEditar INT)
BEGIN
  INSERT INTO PERFIL_KYC_EDITAR_REGISTRO (IdPerfil, PuedeEditar) VALUES (pIdPerfil, pPuedeEditar)
  ON DUPLICATE KEY UPDATE PuedeEditar = pPuedeEditar;
END$$

-- ===== Combos shared by many screens (clave / nombre) =====
-- The argument (the user's profile flag) does not narrow the list.
CREATE OR REPLACE PROCEDURE spLlenaComboCliente(IN pPerfil INT)
BEGIN
  SELECT idcliente AS clave, TRIM(CONCAT_WS(' ', CLIENTENOM, APATERNO, AMATERNO)) AS nombre FROM CLIENTE ORDER BY nombre;
END$$

-- Accounts of a client (0 = every client); the value is the account number. The second argument does not narrow the list.
CREATE OR REPLACE PROCEDURE spLlenaComboCuenta(IN pIdCliente INT, IN pArea INT)
BEGIN
  SELECT no_cuenta AS Clave, no_cuenta AS Nombre FROM CUENTA
  WHERE IFNULL(pIdCliente, 0) = 0 OR idcliente = pIdCliente ORDER BY no_cuenta;
END$$

CREATE OR REPLACE PROCEDURE spLlenaComboEstatusTransacciones()
BEGIN
  SELECT IDESTATUSALARMA AS clave, ESTATUSALARMA AS nombre FROM CAT_ESTATUSALARMA ORDER BY IDESTATUSALARMA;
END$$

-- Patterns for the alarm filters; the optional area argument does not narrow the list.
CREATE OR REPLACE PROCEDURE spLlenaComboPatron(IN pArea INT)
BEGIN
  SELECT IDPATRON AS clave, PATRON AS nombre FROM cat_patron WHERE ACTIVO = 1 ORDER BY PATRON;
END$$

CREATE OR REPLACE PROCEDURE spConProducto()
BEGIN
  SELECT idproducto AS clave, producto AS nombre FROM cat_producto WHERE activo = 1 ORDER BY idproducto;
END$$

-- Products: first argument an id (0/NULL = all), second the activo flag (NULL = any).
CREATE OR REPLACE PROCEDURE sp_ConsultarProducto(IN pIdProducto INT, IN pActivo INT)
BEGIN
  SELECT idproducto AS clave, producto AS nombre FROM cat_producto
  WHERE (IFNULL(pIdProducto, 0) = 0 OR idproducto = pIdProducto) AND (pActivo IS NULL OR activo = pActivo)
  ORDER BY idproducto;
END$$

CREATE OR REPLACE PROCEDURE spListaPais()
BEGIN
  SELECT IDPAIS AS clave, PAIS AS nombre FROM CAT_PAIS WHERE ACTIVO = 1 ORDER BY PAIS;
END$$

-- Countries for combos (clave, nombre) and for the FrmMasterCatalogo grid (14 columns, the 14th hidden).
CREATE OR REPLACE PROCEDURE sp_ConsultarPais()
BEGIN
  SELECT IDPAIS AS CLAVE, PAIS AS Nombre, PaisUs AS PAISUS, ISO, ACTIVO, Riesgo AS RIESGO, Coorporativo AS COORPORATIVO,
         LegislacionPLD AS LEGISLACIONPLD, nocooperante AS NOCOOPERANTE, restringido AS RESTRINGIDO, paraisofiscal AS PARAISOFISCAL,
         pasonarcoticos AS PASONARCOTICOS, fabricantenarcoticos AS FABRICANTENARCOTICOS, IDPAIS
  FROM CAT_PAIS ORDER BY PAIS;
END$$

-- States for combos (clave, nombre) and for the FRMyEstado grid; argument a country id (0/NULL = all).
CREATE OR REPLACE PROCEDURE sp_ConsultarEstado(IN pIdPais INT)
BEGIN
  SELECT IdEstado AS CLAVE, Estado AS Nombre, IdPais AS IDpais, Activo AS ACTIVO, CalRiesgo AS CALRIESGO, Fronterizo AS FRONTERIZO
  FROM Cat_Estado WHERE IFNULL(pIdPais, 0) = 0 OR IdPais = pIdPais ORDER BY Estado;
END$$

DELIMITER ;

-- CAT
DELIMITER $$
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
-- The key comes as a 32-bit INT, the type of the Integer id the screen selects it by (CAST AS SIGNED of an INT column
-- gives BIGINT, and Mono's combo matches a value of another type with no item).
CREATE OR REPLACE PROCEDURE spcbDatosCombo(IN pNombre VARCHAR(100))
BEGIN
  DECLARE t, ci, cn, ca, ce VARCHAR(64);
  CALL cat_Mapa(cat_IdPorNombre(pNombre), t, ci, cn, ca, ce);
  CALL cat_Ejecuta(CONCAT('SELECT CAST(CAST(', ci, ' AS CHAR(9)) AS SIGNED) AS clave, ', cn, ' AS nombre FROM ', t, ' ORDER BY ', cn));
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
    -- FrmAgentes never fills its hidden agency, office and application boxes: an empty value keeps the stored one.
    UPDATE AGENTE SET agencia = COALESCE(NULLIF(pAgencia, ''), agencia), oficina = COALESCE(NULLIF(pOficina, ''), oficina),
      lineadenegocio = pLinea, aplicativo = COALESCE(NULLIF(pAplicativo, ''), aplicativo), descripcion = pDescripcion WHERE id = pId;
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

-- INU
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

-- Legacy fractioned grid (RepFraccionadas): fractioned alarms of any product in the period (dates as the client's short date, dd/MM/yyyy).
CREATE OR REPLACE PROCEDURE spGridFraccionadas(IN pIni VARCHAR(40), IN pFin VARCHAR(40), IN pCliente INT, IN pCuenta VARCHAR(30), IN pProducto INT)
BEGIN
  SELECT a.IdTransaccion, a.producto AS PRODUCTO, a.NombreCliente AS CLIENTE, a.no_cuenta AS CUENTA, a.Fecha AS FECHA,
         a.Monto AS MONTO, a.ESTATUSALARMA AS ESTATUS
  FROM inu_alarma a
  WHERE a.IdPatron = 104 AND DATE(a.FechaAlarma) BETWEEN STR_TO_DATE(LEFT(pIni, 10), '%d/%m/%Y') AND STR_TO_DATE(LEFT(pFin, 10), '%d/%m/%Y')
    AND (pCliente IS NULL OR a.idcliente = pCliente)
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

-- KYC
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

-- MGT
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

-- PRE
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

-- REG
DELIMITER $$
-- Alarms of one type (1 relevante, 2 inusual, 3 preocupante) not yet sent (status 5), in the CNBV file layout:
-- each operation followed by its related persons (B_ESPERSONAREL 'True'), then the alarms without transaction.
-- tipopersona follows the file's code (2 = persona fisica, 1 = moral).
CREATE OR REPLACE PROCEDURE reg_ReporteCNBV(IN pIni DATE, IN pFin DATE, IN pTipo INT, IN p24 INT)
BEGIN
  SELECT * FROM (
    SELECT 'False' AS B_ESPERSONAREL, '' AS NOCUENTAREL, '' AS CLAVECNBVREL, '' AS NOMBREREL, '' AS PATERNOREL,
           '' AS MATERNOREL, IFNULL(s.IDPLAZA, 0) AS plaza, IFNULL(cp.alias, '') AS ALIAS, o.IdTipoOperacion AS IDTIPOOPERACION,
           o.IdInstrumentoMonetario AS instrumento, IFNULL(ct.no_cuenta, '') AS NOCUENTA, tr.IdPatron AS idpatron,
           IFNULL(o.MontoMB, o.Monto) AS montopesosF, o.Monto AS monto, IFNULL(m.ALIASID, '') AS idmoneda, o.Fecha AS fecha,
           tr.FechaDeteccion AS fechadeteccion, IFNULL(pa.ISO, '') AS nacionalidad,
           CASE WHEN cl.TipoPersona = 1 THEN 2 ELSE 1 END AS tipopersona, IFNULL(cl.CLIENTENOM, '') AS NOMBREORAZONS,
           cl.APATERNO AS APaterno, cl.AMATERNO AS AMaterno, IFNULL(cl.RFC, '') AS rfc, cl.CURP AS curp,
           cl.fnacimiento, IFNULL(cl.domicilio, '') AS CALLE, '' AS NUMEROEXT, '' AS NUMEROINT, '' AS CP,
           IFNULL(cl.colonia, '') AS colonia, IFNULL(cl.id_plaza, 0) AS PLAZACLI, IFNULL(cl.telefono, '') AS telefono,
           IFNULL(cl.id_actividad, '') AS IDACTIVIDADECONOMICA, IFNULL(tr.Nota, '') AS nota, tr.Razon AS razon,
           tr.IdTransaccion AS idtransaccion, tr.IdTipoAlarma AS IDTIPOALARMA, tr.IdProducto AS idproducto, 0 AS orden
    FROM TransaccionReporte tr
    JOIN reg_operacion o ON o.IdProducto = tr.IdProducto AND o.IdTransaccion = tr.IdTransaccion
    LEFT JOIN CUENTA ct ON ct.IdCuenta = o.IdCuenta
    LEFT JOIN CLIENTE cl ON cl.idcliente = ct.idcliente
    LEFT JOIN CAT_PAIS pa ON pa.IDPAIS = cl.idpaisnacionalidad
    LEFT JOIN cat_producto cp ON cp.idproducto = tr.IdProducto
    LEFT JOIN CAT_MONEDA m ON m.IDMONEDA = o.IdMoneda
    LEFT JOIN CAT_SUCURSAL s ON s.IDSUCURSAL = o.IdSucursal
    WHERE tr.IdTipoAlarma = pTipo AND IFNULL(tr.IdEstatusAlarma, 0) <> 5 AND DATE(tr.Fecha) BETWEEN pIni AND pFin
      AND (p24 IS NULL OR tr.b24H = p24)
    UNION ALL
    SELECT 'True', IFNULL(pr.NoCuenta, ''), IFNULL(pr.ClaveCNBVInstitucion, ''), IFNULL(pr.Nombre, ''),
           IFNULL(pr.APaterno, ''), IFNULL(pr.AMaterno, ''), 0, '', 0, 0, '', tr.IdPatron, 0, 0, '', tr.Fecha,
           tr.FechaDeteccion, '', 0, '', '', '', '', '', NULL, '', '', '', '', '', 0, '', '', '', '',
           tr.IdTransaccion, tr.IdTipoAlarma, tr.IdProducto, 1
    FROM TransaccionReporte tr
    JOIN PersonasRelacionadas pr ON pr.IdTransaccion = tr.IdTransaccion AND pr.IdProducto = tr.IdProducto
     AND pr.IdPatron = tr.IdPatron AND pr.IdTipoAlarma = tr.IdTipoAlarma
    WHERE tr.IdTipoAlarma = pTipo AND IFNULL(tr.IdEstatusAlarma, 0) <> 5 AND DATE(tr.Fecha) BETWEEN pIni AND pFin
      AND (p24 IS NULL OR tr.b24H = p24)
    UNION ALL
    SELECT 'False', '', '', '', '', '', IFNULL(os.CIUDAD, 0), IFNULL(cp.alias, ''), 0, 0, '', os.IDPATRON, 0, 0, '',
           IFNULL(os.FECHAOPERACION, os.FECHADETECCION), os.FECHADETECCION, IFNULL(os.PAISNACIONALIDAD, ''), 2,
           IFNULL(os.NOMBRE, ''), os.ApePaterno, os.ApeMaterno, IFNULL(os.RFC, ''), os.CURP, os.FECHANACIMIENTO,
           IFNULL(os.DOMICILIO, ''), '', '', '', IFNULL(os.COLONIA, ''), IFNULL(os.CIUDAD, 0), IFNULL(os.TELEFONO, ''),
           IFNULL(os.ActividadEcon, ''), IFNULL(os.NOTA, ''), os.RAZON, os.idSinTransaccion, os.IDALARMA, os.IDPRODUCTO, 0
    FROM OperacionesSinTran os
    LEFT JOIN cat_producto cp ON cp.idproducto = os.IDPRODUCTO
    WHERE os.IDALARMA = pTipo AND IFNULL(os.IDESTATUSTRANSACCION, 0) <> 5
      AND DATE(os.FECHADETECCION) BETWEEN pIni AND pFin AND IFNULL(p24, 0) = 0
  ) r ORDER BY idproducto, idtransaccion, idpatron, orden;
END$$

CREATE OR REPLACE PROCEDURE sp_ReportesCNBV_INUSUALES(IN pIni DATE, IN pFin DATE, IN p24 INT)
BEGIN
  CALL reg_ReporteCNBV(pIni, pFin, 2, IFNULL(p24, 0));
END$$

CREATE OR REPLACE PROCEDURE sp_ReportesCNBV_Relevantes(IN pIni DATE, IN pFin DATE)
BEGIN
  CALL reg_ReporteCNBV(pIni, pFin, 1, NULL);
END$$

CREATE OR REPLACE PROCEDURE sp_ReportesCNBV_PREOCUPANTES(IN pIni DATE, IN pFin DATE)
BEGIN
  CALL reg_ReporteCNBV(pIni, pFin, 3, NULL);
END$$

-- Reporte SEIVE: unusual alarms of one product in the period (dates arrive as the client's short date text).
CREATE OR REPLACE PROCEDURE SPReporteInusualesSITI(IN pProducto VARCHAR(100), IN pIni VARCHAR(50), IN pFin VARCHAR(50))
BEGIN
  DECLARE dIni, dFin DATE;
  SET dIni = COALESCE(STR_TO_DATE(pIni, '%d/%m/%Y'), STR_TO_DATE(pIni, '%m/%d/%Y'), STR_TO_DATE(pIni, '%Y-%m-%d'));
  SET dFin = COALESCE(STR_TO_DATE(pFin, '%d/%m/%Y'), STR_TO_DATE(pFin, '%m/%d/%Y'), STR_TO_DATE(pFin, '%Y-%m-%d'));
  DELETE FROM ReporteInusualesPaso WHERE producto = pProducto;
  INSERT INTO ReporteInusualesPaso (idtransaccion, producto, nocuenta, cliente, monto, fecha, patron, nota, razon)
  SELECT tr.IdTransaccion, cp.producto, ct.no_cuenta, TRIM(CONCAT_WS(' ', cl.CLIENTENOM, cl.APATERNO, cl.AMATERNO)),
         o.Monto, tr.Fecha, pt.PATRON, tr.Nota, tr.Razon
  FROM TransaccionReporte tr
  JOIN cat_producto cp ON cp.idproducto = tr.IdProducto
  LEFT JOIN reg_operacion o ON o.IdProducto = tr.IdProducto AND o.IdTransaccion = tr.IdTransaccion
  LEFT JOIN CUENTA ct ON ct.IdCuenta = o.IdCuenta
  LEFT JOIN CLIENTE cl ON cl.idcliente = ct.idcliente
  LEFT JOIN cat_patron pt ON pt.IDPATRON = tr.IdPatron
  WHERE cp.producto = pProducto AND tr.IdTipoAlarma = 2 AND DATE(tr.Fecha) BETWEEN dIni AND dFin;
END$$

-- Reporte SEIVE, Relevantes: the relevant alarms of the period pending report.
CREATE OR REPLACE PROCEDURE prueba2(IN pIni DATE, IN pFin DATE)
BEGIN
  SELECT tr.IdTransaccion, cp.producto, tr.Fecha, e.ESTATUSALARMA AS Estatus, tr.Nota
  FROM TransaccionReporte tr
  JOIN cat_producto cp ON cp.idproducto = tr.IdProducto
  LEFT JOIN CAT_ESTATUSALARMA e ON e.IDESTATUSALARMA = tr.IdEstatusAlarma
  WHERE tr.IdTipoAlarma = 1 AND IFNULL(tr.IdEstatusAlarma, 0) <> 5 AND DATE(tr.Fecha) BETWEEN pIni AND pFin;
END$$

-- FTI records of a month ('yyyy-MM'; records saved as 'yyyy-M' match too).
CREATE OR REPLACE PROCEDURE sp_ConsultaFTI(IN pMes VARCHAR(7))
BEGIN
  SELECT * FROM FTI WHERE mes_reportado IN (pMes, CONCAT(LEFT(pMes, 5), CAST(SUBSTRING(pMes, 6) AS UNSIGNED)));
END$$

-- One FTI record: the columns in the INSERT order of frmDetalleFTI (read by position).
CREATE OR REPLACE PROCEDURE SPS_FTIid(IN pId INT)
BEGIN
  SELECT * FROM FTI WHERE IdFTI = pId;
END$$

-- FCC records of a quarter ('yyyy-q'), or one record by id.
CREATE OR REPLACE PROCEDURE sp_ConsultaFCC(IN pTrim VARCHAR(7), IN pId INT)
BEGIN
  SELECT * FROM FCC WHERE (pId IS NULL AND trimestre_reportado = pTrim) OR IdFCC = pId;
END$$

-- FDE records of a quarter ('yyyy-q'), or one record by id.
CREATE OR REPLACE PROCEDURE sp_ConsultaFDE(IN pTrim VARCHAR(7), IN pId INT)
BEGIN
  SELECT * FROM FDE WHERE (pId IS NULL AND trimestre_reportado = pTrim) OR IdFDE = pId;
END$$

CREATE OR REPLACE PROCEDURE sp_ConsultaFDEIdFDE(IN pId INT)
BEGIN
  SELECT * FROM FDE WHERE IdFDE = pId;
END$$

CREATE OR REPLACE PROCEDURE sp_TransferenciaInternacional(IN pMes INT, IN pAnio INT)
BEGIN
  SELECT IdTransferencia AS IDTRANSFERENCIA, Fecha AS FECHA, Campo1 AS CAMPO1, Campo2 AS CAMPO2, Campo3 AS CAMPO3
  FROM TransferenciaInternacional
  WHERE (pMes IS NULL OR MONTH(Fecha) = pMes) AND (pAnio IS NULL OR YEAR(Fecha) = pAnio);
END$$

CREATE OR REPLACE PROCEDURE sp_CargarTransfeInternacional(IN pId INT, IN pC1 VARCHAR(200), IN pC2 VARCHAR(200), IN pC3 VARCHAR(200))
BEGIN
  UPDATE TransferenciaInternacional SET Campo1 = pC1, Campo2 = pC2, Campo3 = pC3 WHERE IdTransferencia = pId;
END$$

CREATE OR REPLACE PROCEDURE sp_U_ReporteAnomimo(IN pId INT, IN pComentarios LONGTEXT, IN pEstatus INT)
BEGIN
  UPDATE ReporteAnonimo SET ComentariosOC = pComentarios, IdEstatus = pEstatus, FechaUltMod = NOW() WHERE IdReporte = pId;
  SELECT 'OK';
END$$

-- A corrective FCC record of the current quarter: the amended record's folio becomes folio_previo.
CREATE OR REPLACE PROCEDURE sp_InsertaFCC(
  IN pTrim INT, IN pAnio INT, IN pPeriodo VARCHAR(7), IN p1 VARCHAR(500), IN p2 VARCHAR(500), IN p3 VARCHAR(500),
  IN p4 VARCHAR(500), IN p5 VARCHAR(500), IN p6 VARCHAR(500), IN p7 VARCHAR(500), IN p8 VARCHAR(500),
  IN p9 VARCHAR(500), IN p10 VARCHAR(500), IN p11 VARCHAR(500), IN p12 VARCHAR(500), IN p13 VARCHAR(500),
  IN p14 VARCHAR(500), IN p15 VARCHAR(500), IN p16 VARCHAR(500), IN p17 VARCHAR(500), IN p18 VARCHAR(500),
  IN p19 VARCHAR(500), IN p20 VARCHAR(500), IN p21 VARCHAR(500), IN p22 VARCHAR(500), IN p23 VARCHAR(500),
  IN p24 VARCHAR(500), IN p25 VARCHAR(500), IN p26 VARCHAR(500), IN p27 VARCHAR(500), IN p28 VARCHAR(500),
  IN p29 VARCHAR(500), IN p30 VARCHAR(500), IN p31 VARCHAR(500), IN p32 VARCHAR(500), IN p33 VARCHAR(500),
  IN p34 VARCHAR(500), IN p35 VARCHAR(500), IN p36 VARCHAR(500), IN p37 VARCHAR(500), IN p38 VARCHAR(500),
  IN p39 VARCHAR(500), IN p40 VARCHAR(500), IN p41 VARCHAR(500), IN p42 VARCHAR(500), IN p43 VARCHAR(500),
  IN p44 VARCHAR(500), IN p45 VARCHAR(500), IN p46 VARCHAR(500), IN p47 VARCHAR(500), IN p48 VARCHAR(500),
  IN p49 VARCHAR(500), IN p50 VARCHAR(500), IN p51 VARCHAR(500), IN p52 VARCHAR(500), IN p53 VARCHAR(500),
  IN p54 VARCHAR(500), IN p55 VARCHAR(500), IN p56 VARCHAR(500), IN p57 VARCHAR(500), IN p58 VARCHAR(500),
  IN p59 VARCHAR(500), IN p60 VARCHAR(500), IN pIdTransaccion INT)
BEGIN
  INSERT INTO FCC (
    trimestre, anio, trimestre_reportado, folio_previo, clave_organo_regulador, clave_entidad, fecha,
    clave_sucursal, numero_cheque, moneda_cheque, monto_cheque, nombre_beneficiario, medio_liquidacion_expedicion,
    numero_cuenta_cargo_expedicion, moneda_liquidacion_expedicion, monto_liquidacion_expedicion,
    institucion_emisora, medio_liquidacion_cobro, numero_cuenta_abono_cobro, moneda_liquidacion_cobro,
    monto_liquidacion_cobro, nombre_usuario_pf, apellido_paterno_usuario_pf, apellido_materno_usuario_pf,
    fecha_nacimiento_usuario_pf, curp_usuario_pf, rfc_usuario_pf, pais_nacionalidad_usuario_pf,
    correo_electronico_usuario_pf, denominacion_razon_usuario_pm, fecha_constitucion_usuario_pm, rfc_usuario_pm,
    pais_nacionalidad_usuario_pm, correo_electronico_usuario_pm, nombre_cliente_pf, apellido_paterno_cliente_pf,
    apellido_materno_cliente_pf, fecha_nacimiento_cliente_pf, curp_cliente_pf, rfc_cliente_pf,
    pais_nacimiento_cliente_pf, pais_nacionalidad_cliente_pf, actividad_economica_cliente_pf,
    correo_electronico_cliente_pf, denominacion_razon_cliente_pm, fecha_constitucion_cliente_pm, rfc_cliente_pm,
    pais_nacionalidad_cliente_pm, giro_mercantil_cliente_pm, correo_electronico_cliente_pm,
    apoderado_legal_cliente_pm, domicilio_nacional_unificado, ciudad_poblacion_nacional_unificado,
    colonia_nacional_unificado, codigo_postal_nacional_unificado, pais_extranjero, domicilio_extranjero_unificado,
    ciudad_poblacion_extranjero_unificado, colonia_extranjero_unificado, codigo_postal_extranjero_unificado,
    clave_pais_telefono, numero_telefono, extension_telefono, IdTransaccion)
  VALUES (
    pTrim, pAnio, pPeriodo, p3, p1, p2, p4, p5, p6, p7, p8, p9, p10, p11, p12, p13, p14, p15, p16, p17, p18, p19,
    p20, p21, p22, p23, p24, p25, p26, p27, p28, p29, p30, p31, p32, p33, p34, p35, p36, p37, p38, p39, p40, p41,
    p42, p43, p44, p45, p46, p47, p48, p49, p50, p51, p52, p53, p54, p55, p56, p57, p58, p59, p60, pIdTransaccion);
  UPDATE FCC SET folio_consecutivo = IdFCC WHERE IdFCC = LAST_INSERT_ID();
END$$

-- A corrective FDE record for the next quarter: new folio, the amended one as folio_previo, its date three months on.
CREATE OR REPLACE PROCEDURE sp_InsertaFDE(
  IN pTrim VARCHAR(7), IN pOrg VARCHAR(500), IN pEnt VARCHAR(500), IN pIdFDE INT, IN pFecha VARCHAR(100),
  IN p1 VARCHAR(500), IN p2 VARCHAR(500), IN p3 VARCHAR(500), IN p4 VARCHAR(500), IN p5 VARCHAR(500),
  IN p6 VARCHAR(500), IN p7 VARCHAR(500), IN p8 VARCHAR(500), IN p9 VARCHAR(500), IN p10 VARCHAR(500),
  IN p11 VARCHAR(500), IN p12 VARCHAR(500), IN p13 VARCHAR(500), IN p14 VARCHAR(500), IN p15 VARCHAR(500),
  IN p16 VARCHAR(500), IN p17 VARCHAR(500), IN p18 VARCHAR(500), IN p19 VARCHAR(500), IN p20 VARCHAR(500),
  IN p21 VARCHAR(500), IN p22 VARCHAR(500), IN p23 VARCHAR(500), IN p24 VARCHAR(500), IN p25 VARCHAR(500),
  IN p26 VARCHAR(500), IN p27 VARCHAR(500), IN p28 VARCHAR(500), IN p29 VARCHAR(500), IN p30 VARCHAR(500),
  IN p31 VARCHAR(500), IN p32 VARCHAR(500), IN p33 VARCHAR(500), IN p34 VARCHAR(500), IN p35 VARCHAR(500),
  IN p36 VARCHAR(500), IN p37 VARCHAR(500), IN p38 VARCHAR(500), IN p39 VARCHAR(500), IN p40 VARCHAR(500),
  IN p41 VARCHAR(500), IN p42 VARCHAR(500), IN p43 VARCHAR(500), IN p44 VARCHAR(500), IN p45 VARCHAR(500),
  IN p46 VARCHAR(500), IN p47 VARCHAR(500), IN p48 VARCHAR(500), IN p49 VARCHAR(500), IN p50 VARCHAR(500),
  IN p51 VARCHAR(500), IN p52 VARCHAR(500), IN p53 VARCHAR(500), IN p54 VARCHAR(500), IN p55 VARCHAR(500),
  IN p56 VARCHAR(500), IN p57 VARCHAR(500), IN p58 VARCHAR(500), IN p59 VARCHAR(500), IN p60 VARCHAR(500),
  IN p61 VARCHAR(500), IN p62 VARCHAR(500), IN p63 VARCHAR(500), IN p64 VARCHAR(500), IN p65 VARCHAR(500),
  IN p66 VARCHAR(500), IN p67 VARCHAR(500), IN p68 VARCHAR(500), IN p69 VARCHAR(500), IN p70 VARCHAR(500),
  IN p71 VARCHAR(500), IN p72 VARCHAR(500), IN p73 VARCHAR(500), IN p74 VARCHAR(500), IN p75 VARCHAR(500),
  IN p76 VARCHAR(500), IN p77 VARCHAR(500), IN p78 VARCHAR(500), IN p79 VARCHAR(500), IN p80 VARCHAR(500),
  IN p81 VARCHAR(500), IN p82 VARCHAR(500), IN p83 VARCHAR(500), IN p84 VARCHAR(500), IN p85 VARCHAR(500),
  IN p86 VARCHAR(500), IN p87 VARCHAR(500), IN p88 VARCHAR(500), IN p89 VARCHAR(500), IN p90 VARCHAR(500),
  IN p91 VARCHAR(500), IN p92 VARCHAR(500), IN p93 VARCHAR(500), IN p94 VARCHAR(500), IN p95 VARCHAR(500),
  IN p96 VARCHAR(500), IN p97 VARCHAR(500), IN p98 VARCHAR(500), IN p99 VARCHAR(500), IN p100 VARCHAR(500),
  IN p101 VARCHAR(500), IN p102 VARCHAR(500), IN p103 VARCHAR(500), IN p104 VARCHAR(500), IN p105 VARCHAR(500),
  IN p106 VARCHAR(500), IN p107 VARCHAR(500), IN p108 VARCHAR(500), IN p109 VARCHAR(500), IN p110 VARCHAR(500),
  IN p111 VARCHAR(500), IN p112 VARCHAR(500), IN p113 VARCHAR(500), IN p114 VARCHAR(500), IN p115 VARCHAR(500),
  IN p116 VARCHAR(500), IN p117 VARCHAR(500), IN p118 VARCHAR(500))
BEGIN
  INSERT INTO FDE (trimestre_reportado, clave_organo_regulador, clave_entidad, folio_previo, fecha_hora,
    tipo_operacion, cuenta_contrato, monto_operacion, moneda, instrumento_monetario, cuenta_contrato_liquidacion,
    monto_operacion_liquidacion, moneda_liquidacion, instrumento_monetario_liquidacion, clave_sucursal,
    nombre_comisionista, domicilio_comisionista, nombre_usuario, apellido_paterno_usuario, apellido_materno_usuario,
    fecha_nacimiento_usuario, curp_usuario, rfc_usuario, pais_nacimiento_usuario, pais_nacionalidad_usuario,
    domicilio_usuario_nacional_unificado, ciudad_poblacion_usuario_nacional_unificado,
    colonia_usuario_nacional_unificado, entidad_federativa_usuario_nacional_separado,
    codigo_postal_usuario_nacional_separado, ciudad_poblacion_usuario_nacional_separado,
    delegacion_municipio_usuario_nacional_separado, colonia_usuario_nacional_separado,
    calle_usuario_nacional_separado, numero_exterior_usuario_extranjero_separado,
    numero_interior_usuario_extranjero_separado, pais_usuario_extranjero, domicilio_usuario_extranjero_unificado,
    ciudad_poblacion_usuario_extranjero_unificado, colonia_usuario_extranjero_unificado,
    estado_provincia_usuario_extranjero_separado, codigo_postal_usuario_extranjero_separado,
    ciudad_poblacion_usuario_extranjero_separado, colonia_usuario_extranjero_separado,
    calle_usuario_extranjero_separado, tipo_identificacion_usuario, numero_identificacion_usuario,
    clave_pais_telefono_usuario, numero_telefono_usuario, extension_telefono_usuario, correo_electronico_usuario,
    fiel_usuario, nombre_pf_cliente, apellido_paterno_pf_cliente, apellido_materno_pf_cliente,
    fecha_nacimiento_pf_cliente, curp_pf_cliente, rfc_pf_cliente, pais_nacimiento_pf_cliente,
    pais_nacionalidad_pf_cliente, actividad_economica_pf_cliente, domicilio_nacional_unificado_pf_cliente,
    ciudad_poblacion_nacional_unificado_pf_cliente, colonia_nacional_unificado_pf_cliente,
    entidad_federativa_nacional_separado_pf_cliente, codigo_postal_nacional_separado_pf_cliente,
    ciudad_poblacion_nacional_separado_pf_cliente, delegacion_municipio_nacional_separado_pf_cliente,
    colonia_nacional_separado_pf_cliente, calle_nacional_separado_pf_cliente,
    numero_exterior_nacional_separado_pf_cliente, numero_interior_nacional_separado_pf_cliente,
    pais_extranjero_pf_cliente, domicilio_extranjero_unificado_pf_cliente,
    ciudad_poblacion_extranjero_unificado_pf_cliente, colonia_extranjero_unificado_pf_cliente,
    estado_provincia_extranjero_separado_pf_cliente, codigo_postal_extranjero_separado_pf_cliente,
    ciudad_poblacion_extranjero_separado_pf_cliente, colonia_extranjero_separado_pf_cliente,
    calle_extranjero_separado_pf_cliente, numero_exterior_extranjero_separado_pf_cliente,
    numero_interior_extranjero_separado_pf_cliente, clave_pais_telefono_pf_cliente, numero_telefono_pf_cliente,
    extension_telefono_pf_cliente, correo_electronico_pf_cliente, fiel_pf_cliente, denominacion_razon_pm_cliente,
    fecha_constitucion_pm_cliente, rfc_pm_cliente, pais_nacionalidad_pm_cliente, giro_mercantil_pm_cliente,
    domicilio_nacional_unificado_pm_cliente, ciudad_poblacion_nacional_unificado_pm_cliente,
    colonia_nacional_unificado_pm_cliente, entidad_federativa_nacional_separado_pm_cliente,
    codigo_postal_nacional_separado_pm_cliente, ciudad_poblacion_nacional_separado_pm_cliente,
    delegacion_municipio_nacional_separado_pm_cliente, colonia_nacional_separado_pm_cliente,
    calle_nacional_separado_pm_cliente, numero_exterior_nacional_separado_pm_cliente,
    numero_interior_nacional_separado_pm_cliente, pais_extranjero_pm_cliente,
    domicilio_extranjero_unificado_pm_cliente, ciudad_poblacion_extranjero_unificado_pm_cliente,
    colonia_extranjero_unificado_pm_cliente, estado_provincia_extranjero_separado_pm_cliente,
    codigo_postal_extranjero_separado_pm_cliente, ciudad_poblacion_extranjero_separado_pm_cliente,
    colonia_extranjero_separado_pm_cliente, calle_extranjero_separado_pm_cliente,
    numero_exterior_extranjero_separado_pm_cliente, numero_interior_extranjero_separado_pm_cliente,
    clave_pais_telefono_pm_cliente, numero_telefono_pm_cliente, extension_telefono_pm_cliente,
    correo_electronico_pm_cliente, fiel_pm_cliente, apoderado_legal_pm_cliente)
  SELECT pTrim, pOrg, pEnt, folio_consecutivo,
    CONCAT(DATE_FORMAT(STR_TO_DATE(LEFT(fecha_hora, 8), '%Y%m%d') + INTERVAL 3 MONTH, '%Y%m%d'), SUBSTRING(fecha_hora, 9)),
    p1, p2, p3, p4, p5, p6, p7, p8, p9, p10, p11, p12, p13, p14, p15, p16, p17, p18, p19, p20, p21, p22, p23, p24,
    p25, p26, p27, p28, p29, p41, p42, p32, p33, p34, p35, p36, p37, p38, p39, p40, p43, p44, p45, p46, p47, p48,
    p49, p50, p51, p52, p53, p54, p55, p56, p57, p58, p59, p60, p61, p62, p63, p64, p65, p66, p67, p68, p69, p70,
    p71, p72, p73, p74, p75, p76, p77, p78, p79, p80, p81, p82, p83, p84, p85, p86, p87, p88, p89, p90, p91, p92,
    p93, p94, p95, p96, p97, p98, p99, p100, p101, p102, p103, p104, p105, p106, p107, p108, p109, p110, p111, p112,
    p113, p114, p115, p116, p117, p118
  FROM FDE WHERE IdFDE = pIdFDE;
  UPDATE FDE SET folio_consecutivo = IdFDE WHERE IdFDE = LAST_INSERT_ID();
END$$

DELIMITER ;

-- SEC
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
