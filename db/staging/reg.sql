-- MariaDB, sql_mode=MSSQL. REG additions.

-- Stored report lines (prototype screens: transferencia de informacion, acuerdos, reporte 6 and their edit dialogs).
CREATE TABLE TransferenciaInternacional (
  IdTransferencia INT AUTO_INCREMENT PRIMARY KEY, Fecha DATETIME NULL,
  Campo1 VARCHAR(200), Campo2 VARCHAR(200), Campo3 VARCHAR(200)
);
-- Cheques de caja (FCC): the columns in the order sp_ConsultaFCC returns them; all text as the UIF file takes it.
CREATE TABLE FCC (
  IdFCC INT AUTO_INCREMENT PRIMARY KEY, trimestre_reportado VARCHAR(7),
  clave_organo_regulador VARCHAR(200) NOT NULL DEFAULT '', clave_entidad VARCHAR(200) NOT NULL DEFAULT '',
  folio_consecutivo VARCHAR(200) NOT NULL DEFAULT '', folio_previo VARCHAR(200) NOT NULL DEFAULT '',
  fecha VARCHAR(200) NOT NULL DEFAULT '', clave_sucursal VARCHAR(200) NOT NULL DEFAULT '',
  numero_cheque VARCHAR(200) NOT NULL DEFAULT '', moneda_cheque VARCHAR(200) NOT NULL DEFAULT '',
  monto_cheque VARCHAR(200) NOT NULL DEFAULT '', nombre_beneficiario VARCHAR(200) NOT NULL DEFAULT '',
  medio_liquidacion_expedicion VARCHAR(200) NOT NULL DEFAULT '',
  numero_cuenta_cargo_expedicion VARCHAR(200) NOT NULL DEFAULT '',
  moneda_liquidacion_expedicion VARCHAR(200) NOT NULL DEFAULT '',
  monto_liquidacion_expedicion VARCHAR(200) NOT NULL DEFAULT '',
  institucion_emisora VARCHAR(200) NOT NULL DEFAULT '', medio_liquidacion_cobro VARCHAR(200) NOT NULL DEFAULT '',
  numero_cuenta_abono_cobro VARCHAR(200) NOT NULL DEFAULT '',
  moneda_liquidacion_cobro VARCHAR(200) NOT NULL DEFAULT '',
  monto_liquidacion_cobro VARCHAR(200) NOT NULL DEFAULT '', nombre_usuario_pf VARCHAR(200) NOT NULL DEFAULT '',
  apellido_paterno_usuario_pf VARCHAR(200) NOT NULL DEFAULT '',
  apellido_materno_usuario_pf VARCHAR(200) NOT NULL DEFAULT '',
  fecha_nacimiento_usuario_pf VARCHAR(200) NOT NULL DEFAULT '', curp_usuario_pf VARCHAR(200) NOT NULL DEFAULT '',
  rfc_usuario_pf VARCHAR(200) NOT NULL DEFAULT '', pais_nacionalidad_usuario_pf VARCHAR(200) NOT NULL DEFAULT '',
  correo_electronico_usuario_pf VARCHAR(200) NOT NULL DEFAULT '',
  denominacion_razon_usuario_pm VARCHAR(200) NOT NULL DEFAULT '',
  fecha_constitucion_usuario_pm VARCHAR(200) NOT NULL DEFAULT '', rfc_usuario_pm VARCHAR(200) NOT NULL DEFAULT '',
  pais_nacionalidad_usuario_pm VARCHAR(200) NOT NULL DEFAULT '',
  correo_electronico_usuario_pm VARCHAR(200) NOT NULL DEFAULT '',
  nombre_cliente_pf VARCHAR(200) NOT NULL DEFAULT '', apellido_paterno_cliente_pf VARCHAR(200) NOT NULL DEFAULT '',
  apellido_materno_cliente_pf VARCHAR(200) NOT NULL DEFAULT '',
  fecha_nacimiento_cliente_pf VARCHAR(200) NOT NULL DEFAULT '', curp_cliente_pf VARCHAR(200) NOT NULL DEFAULT '',
  rfc_cliente_pf VARCHAR(200) NOT NULL DEFAULT '', pais_nacimiento_cliente_pf VARCHAR(200) NOT NULL DEFAULT '',
  pais_nacionalidad_cliente_pf VARCHAR(200) NOT NULL DEFAULT '',
  actividad_economica_cliente_pf VARCHAR(200) NOT NULL DEFAULT '',
  correo_electronico_cliente_pf VARCHAR(200) NOT NULL DEFAULT '',
  denominacion_razon_cliente_pm VARCHAR(200) NOT NULL DEFAULT '',
  fecha_constitucion_cliente_pm VARCHAR(200) NOT NULL DEFAULT '', rfc_cliente_pm VARCHAR(200) NOT NULL DEFAULT '',
  pais_nacionalidad_cliente_pm VARCHAR(200) NOT NULL DEFAULT '',
  giro_mercantil_cliente_pm VARCHAR(200) NOT NULL DEFAULT '',
  correo_electronico_cliente_pm VARCHAR(200) NOT NULL DEFAULT '',
  apoderado_legal_cliente_pm VARCHAR(200) NOT NULL DEFAULT '',
  domicilio_nacional_unificado VARCHAR(200) NOT NULL DEFAULT '',
  ciudad_poblacion_nacional_unificado VARCHAR(200) NOT NULL DEFAULT '',
  colonia_nacional_unificado VARCHAR(200) NOT NULL DEFAULT '',
  codigo_postal_nacional_unificado VARCHAR(200) NOT NULL DEFAULT '',
  pais_extranjero VARCHAR(200) NOT NULL DEFAULT '', domicilio_extranjero_unificado VARCHAR(200) NOT NULL DEFAULT '',
  ciudad_poblacion_extranjero_unificado VARCHAR(200) NOT NULL DEFAULT '',
  colonia_extranjero_unificado VARCHAR(200) NOT NULL DEFAULT '',
  codigo_postal_extranjero_unificado VARCHAR(200) NOT NULL DEFAULT '',
  clave_pais_telefono VARCHAR(200) NOT NULL DEFAULT '', numero_telefono VARCHAR(200) NOT NULL DEFAULT '',
  extension_telefono VARCHAR(200) NOT NULL DEFAULT '',
  IdTransaccion INT, trimestre INT, anio INT
);
-- Dolares en efectivo (FDE): FrmDetalle reads every column by name.
CREATE TABLE FDE (
  IdFDE INT AUTO_INCREMENT PRIMARY KEY, trimestre_reportado VARCHAR(7),
  clave_organo_regulador VARCHAR(120) NOT NULL DEFAULT '', clave_entidad VARCHAR(120) NOT NULL DEFAULT '',
  folio_consecutivo VARCHAR(120) NOT NULL DEFAULT '', folio_previo VARCHAR(120) NOT NULL DEFAULT '',
  fecha_hora VARCHAR(120) NOT NULL DEFAULT '', tipo_operacion VARCHAR(120) NOT NULL DEFAULT '',
  cuenta_contrato VARCHAR(120) NOT NULL DEFAULT '', monto_operacion VARCHAR(120) NOT NULL DEFAULT '',
  moneda VARCHAR(120) NOT NULL DEFAULT '', instrumento_monetario VARCHAR(120) NOT NULL DEFAULT '',
  cuenta_contrato_liquidacion VARCHAR(120) NOT NULL DEFAULT '',
  monto_operacion_liquidacion VARCHAR(120) NOT NULL DEFAULT '', moneda_liquidacion VARCHAR(120) NOT NULL DEFAULT '',
  instrumento_monetario_liquidacion VARCHAR(120) NOT NULL DEFAULT '',
  clave_sucursal VARCHAR(120) NOT NULL DEFAULT '', nombre_comisionista VARCHAR(120) NOT NULL DEFAULT '',
  domicilio_comisionista VARCHAR(120) NOT NULL DEFAULT '', nombre_usuario VARCHAR(120) NOT NULL DEFAULT '',
  apellido_paterno_usuario VARCHAR(120) NOT NULL DEFAULT '',
  apellido_materno_usuario VARCHAR(120) NOT NULL DEFAULT '',
  fecha_nacimiento_usuario VARCHAR(120) NOT NULL DEFAULT '', curp_usuario VARCHAR(120) NOT NULL DEFAULT '',
  rfc_usuario VARCHAR(120) NOT NULL DEFAULT '', pais_nacimiento_usuario VARCHAR(120) NOT NULL DEFAULT '',
  pais_nacionalidad_usuario VARCHAR(120) NOT NULL DEFAULT '',
  domicilio_usuario_nacional_unificado VARCHAR(120) NOT NULL DEFAULT '',
  ciudad_poblacion_usuario_nacional_unificado VARCHAR(120) NOT NULL DEFAULT '',
  colonia_usuario_nacional_unificado VARCHAR(120) NOT NULL DEFAULT '',
  entidad_federativa_usuario_nacional_separado VARCHAR(120) NOT NULL DEFAULT '',
  codigo_postal_usuario_nacional_separado VARCHAR(120) NOT NULL DEFAULT '',
  ciudad_poblacion_usuario_nacional_separado VARCHAR(120) NOT NULL DEFAULT '',
  delegacion_municipio_usuario_nacional_separado VARCHAR(120) NOT NULL DEFAULT '',
  colonia_usuario_nacional_separado VARCHAR(120) NOT NULL DEFAULT '',
  calle_usuario_nacional_separado VARCHAR(120) NOT NULL DEFAULT '',
  numero_exterior_usuario_extranjero_separado VARCHAR(120) NOT NULL DEFAULT '',
  numero_interior_usuario_extranjero_separado VARCHAR(120) NOT NULL DEFAULT '',
  pais_usuario_extranjero VARCHAR(120) NOT NULL DEFAULT '',
  domicilio_usuario_extranjero_unificado VARCHAR(120) NOT NULL DEFAULT '',
  ciudad_poblacion_usuario_extranjero_unificado VARCHAR(120) NOT NULL DEFAULT '',
  colonia_usuario_extranjero_unificado VARCHAR(120) NOT NULL DEFAULT '',
  estado_provincia_usuario_extranjero_separado VARCHAR(120) NOT NULL DEFAULT '',
  codigo_postal_usuario_extranjero_separado VARCHAR(120) NOT NULL DEFAULT '',
  ciudad_poblacion_usuario_extranjero_separado VARCHAR(120) NOT NULL DEFAULT '',
  colonia_usuario_extranjero_separado VARCHAR(120) NOT NULL DEFAULT '',
  calle_usuario_extranjero_separado VARCHAR(120) NOT NULL DEFAULT '',
  tipo_identificacion_usuario VARCHAR(120) NOT NULL DEFAULT '',
  numero_identificacion_usuario VARCHAR(120) NOT NULL DEFAULT '',
  clave_pais_telefono_usuario VARCHAR(120) NOT NULL DEFAULT '',
  numero_telefono_usuario VARCHAR(120) NOT NULL DEFAULT '',
  extension_telefono_usuario VARCHAR(120) NOT NULL DEFAULT '',
  correo_electronico_usuario VARCHAR(120) NOT NULL DEFAULT '', fiel_usuario VARCHAR(120) NOT NULL DEFAULT '',
  nombre_pf_cliente VARCHAR(120) NOT NULL DEFAULT '', apellido_paterno_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  apellido_materno_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  fecha_nacimiento_pf_cliente VARCHAR(120) NOT NULL DEFAULT '', curp_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  rfc_pf_cliente VARCHAR(120) NOT NULL DEFAULT '', pais_nacimiento_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  pais_nacionalidad_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  actividad_economica_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  domicilio_nacional_unificado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  ciudad_poblacion_nacional_unificado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  colonia_nacional_unificado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  entidad_federativa_nacional_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  codigo_postal_nacional_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  ciudad_poblacion_nacional_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  delegacion_municipio_nacional_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  colonia_nacional_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  calle_nacional_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  numero_exterior_nacional_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  numero_interior_nacional_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  pais_extranjero_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  domicilio_extranjero_unificado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  ciudad_poblacion_extranjero_unificado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  colonia_extranjero_unificado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  estado_provincia_extranjero_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  codigo_postal_extranjero_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  ciudad_poblacion_extranjero_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  colonia_extranjero_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  calle_extranjero_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  numero_exterior_extranjero_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  numero_interior_extranjero_separado_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  clave_pais_telefono_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  numero_telefono_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  extension_telefono_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  correo_electronico_pf_cliente VARCHAR(120) NOT NULL DEFAULT '', fiel_pf_cliente VARCHAR(120) NOT NULL DEFAULT '',
  denominacion_razon_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  fecha_constitucion_pm_cliente VARCHAR(120) NOT NULL DEFAULT '', rfc_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  pais_nacionalidad_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  giro_mercantil_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  domicilio_nacional_unificado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  ciudad_poblacion_nacional_unificado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  colonia_nacional_unificado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  entidad_federativa_nacional_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  codigo_postal_nacional_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  ciudad_poblacion_nacional_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  delegacion_municipio_nacional_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  colonia_nacional_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  calle_nacional_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  numero_exterior_nacional_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  numero_interior_nacional_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  pais_extranjero_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  domicilio_extranjero_unificado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  ciudad_poblacion_extranjero_unificado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  colonia_extranjero_unificado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  estado_provincia_extranjero_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  codigo_postal_extranjero_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  ciudad_poblacion_extranjero_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  colonia_extranjero_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  calle_extranjero_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  numero_exterior_extranjero_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  numero_interior_extranjero_separado_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  clave_pais_telefono_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  numero_telefono_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  extension_telefono_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  correo_electronico_pm_cliente VARCHAR(120) NOT NULL DEFAULT '', fiel_pm_cliente VARCHAR(120) NOT NULL DEFAULT '',
  apoderado_legal_pm_cliente VARCHAR(120) NOT NULL DEFAULT ''
);

-- Every product table with its product id, for the CNBV files.
CREATE OR REPLACE VIEW reg_operacion AS
  SELECT 1 AS IdProducto, t.* FROM BANCATRADICIONAL t UNION ALL SELECT 2, t.* FROM MERCADODECAPITALES t UNION ALL
  SELECT 3, t.* FROM MERCADODECAPITALES t UNION ALL SELECT 4, t.* FROM SOCIEDADESDEINVERSION t UNION ALL
  SELECT 5, t.* FROM TESORERIA t UNION ALL SELECT 6, t.* FROM DERIVADOS t UNION ALL
  SELECT 7, t.* FROM BANCAINTERNACIONAL t UNION ALL SELECT 8, t.* FROM CREDITO t UNION ALL SELECT 11, t.* FROM DIVISAS t;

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

-- Reporte SEIVE, Relevantes: the relevant alarms pending report.
CREATE OR REPLACE PROCEDURE prueba2()
BEGIN
  SELECT tr.IdTransaccion, cp.producto, tr.Fecha, e.ESTATUSALARMA AS Estatus, tr.Nota
  FROM TransaccionReporte tr
  JOIN cat_producto cp ON cp.idproducto = tr.IdProducto
  LEFT JOIN CAT_ESTATUSALARMA e ON e.IDESTATUSALARMA = tr.IdEstatusAlarma
  WHERE tr.IdTipoAlarma = 1 AND IFNULL(tr.IdEstatusAlarma, 0) <> 5;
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

-- Regulators listed by the notice, report and request screens (no screen maintains them; each selects item 0 on load).
INSERT INTO IEF_CATORGANISMOS (Clave, Nombre) VALUES ('1002', 'COMISION NACIONAL BANCARIA Y DE VALORES');
