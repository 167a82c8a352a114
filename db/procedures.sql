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

-- Current values of a record as one text (audit "previous values"); always one row, '' when there is no record.
CREATE OR REPLACE PROCEDURE SpConValoresAnteriores(IN pTabla INT, IN pId INT)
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
