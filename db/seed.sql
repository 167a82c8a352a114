-- CLIENTE database: rows the program needs to start and refers to by value. Written for MariaDB in sql_mode=MSSQL
-- (the engine behind stubs/SqlServer). Load after schema.sql: mariadb CLIENTE < seed.sql
SET SESSION sql_mode = 'MSSQL';
SET NAMES utf8mb4;

-- Check boxes of the Permiso screen (Permiso*.Designer.vb): Tag, the module Permiso.GuardarYCasillas.vb saves it under, Name, Text;
-- Boton is the SIARA button each oficio permission enables (Permiso.vb, spPerfilPermisoOficio).
INSERT INTO CAT_PERMISO (IdPermiso, Modulo, Control, Etiqueta, Boton) VALUES
(1,1,'chkInusuales','Inusuales',NULL),
(6,1,'chkOperInusuales','Operaciones Inusuales',NULL),
(8,1,'chkDormant','Cuentas Dormidas',NULL),
(9,1,'chkFormatoCNBV','CNBV',NULL),
(22,1,'chkActual','Actualizadores',NULL),
(23,1,'ParametrosDeGrupoMenu','Parámetros de Grupo',NULL),
(25,1,'chkTipoCambio','Tipo de Cambio',NULL),
(27,1,'chkAsigGrpo','Asignacion de Grupos',NULL),
(29,1,'chkSeguridad','Seguridad',NULL),
(30,1,'chkUsuario','Usuarios',NULL),
(31,1,'chkPerfil','Perfiles',NULL),
(32,1,'chkAuditoria','Auditoría',NULL),
(33,1,'chkCatalogos','Catalogos',NULL),
(34,1,'chkOficiales','Oficiales',NULL),
(35,1,'chkPais','País',NULL),
(36,1,'chkTipOp','Tipo Operación',NULL),
(37,1,'chkInstrumMon','Instrumento Monetario',NULL),
(38,1,'chkOrgInter','Organismos Internacionales',NULL),
(40,1,'chkEstado','Estado',NULL),
(41,1,'chkActEco','Actividad Económica',NULL),
(42,1,'ChkInsFin','Institución Financiera',NULL),
(44,1,'chkConf','Configuración',NULL),
(45,1,'chkProductos','Productos',NULL),
(46,1,'chkSubproductos','SubProductos',NULL),
(47,1,'chkMoneda','Moneda',NULL),
(48,1,'chkIntitucional','Institucionales',NULL),
(55,1,'chkListasrest','Listas Restringidas',NULL),
(56,1,'ChkPersonas','Personas',NULL),
(57,1,'chkClientes','Clientes',NULL),
(60,1,'chkNueva','Nueva Inusual',NULL),
(61,1,'chkTransacciones','Transacciones',NULL),
(63,1,'chkOperInusualesF','Inusuales Fraccionadas',NULL),
(64,1,'chkOperPreocupantes','Preocupantes',NULL),
(68,1,'chkTodosProductos','Todos los Productos',NULL),
(69,1,'chkRelevantes','Relevantes',NULL),
(71,1,'chkPerfTran','Perfíl Transaccional',NULL),
(73,1,'chkConfigClaves','Configuración Claves',NULL),
(74,1,'ChkModuloClientes','Módulo Clientes',NULL),
(75,1,'chkReportes','Reportes',NULL),
(80,1,'ChkMant','Mantenimiento',NULL),
(81,1,'chkIngrDep','Ingresos/Depósitos',NULL),
(82,1,'chkFuncionarios2','Funcionarios',NULL),
(83,1,'chkCanales','Canales',NULL),
(84,2,'chkserver','Zenlerio Server',NULL),
(85,2,'chkTCambio','Tipos de Cambio',NULL),
(86,2,'chktran','Transacciones Diarias',NULL),
(88,2,'ChkInuS','Operaciones Inusuales',NULL),
(89,2,'chkReproceso','Proceso por Ciclo',NULL),
(90,2,'ChkListasS','Verificación Clientes vs Listas',NULL),
(92,2,'ChkRiesgo','Calificación de Riesgo General',NULL),
(93,2,'chkLogs','Logs',NULL),
(94,2,'chkAuditS','Auditoría',NULL),
(95,2,'ChkrelevantesS','Operaciones Relevantes',NULL),
(96,2,'ChkFraccS','Inusuales Fraccionadas',NULL),
(99,2,'ChkModuloServer','Módulo Server',NULL),
(100,2,'chkListas','Listas Restringidas',NULL),
(101,2,'chkConfigCarga','Configuración Proceso Automático de  Carga',NULL),
(103,2,'chkPerfilTranServer','Perfíl Transaccional',NULL),
(108,3,'ChkModuloKYC','Módulo KYC',NULL),
(109,3,'chkKYCEstatus','KYC Estatus',NULL),
(114,1,'chkTIF','Transferencia Internacional de Fondos',NULL),
(115,1,'chkreportdlls','Dólares en Efectivo',NULL),
(118,1,'chkCheques','Cheques de Caja',NULL),
(121,1,'chkAcumuladoMen','Acumulado Mensual',NULL),
(122,1,'chkRepAnom','Reportes Anónimos',NULL),
(125,1,'chkProcesoHIT','ProcesoHIT',NULL),
(126,1,'chkPatronesCat','Patrones',NULL),
(127,1,'chkActVul','Actividad Vulnerable',NULL),
(128,1,'chkConcepto','Concepto',NULL),
(129,1,'chkDesRec','Destino Recurso',NULL),
(130,1,'chkID','Identificación',NULL),
(131,1,'chkInstrument','Instrumento',NULL),
(132,1,'chkTransfer','Tipo Transferencia',NULL),
(133,1,'chkParents','Parentesco',NULL),
(134,1,'chkProcRec','Procedencia Recurso',NULL),
(135,1,'chkTipoCuenta','Tipo Cuenta',NULL),
(136,1,'chkTipoDom','Tipo Domicilio',NULL),
(137,1,'chkEstrucCorp','Estructura Corp',NULL),
(138,1,'chkTipoPer','Tipo Persona',NULL),
(139,1,'chkFigLegal','Figura Legal',NULL),
(140,1,'chkSucs','Sucursales',NULL),
(141,1,'chkFuentIng','Fuente Ingreso',NULL),
(142,5,'chkImportarXML','Importar XML','btnImportarXML'),
(144,5,'chkLogCarga','Log de Carga','btnLog'),
(145,5,'chkCapturaManual','Captura Manual','btnCapturaManual'),
(146,5,'chkbusquedaconclt',' Búsqueda de Coincidencias en Clientes','btnBuscarCoincidencias'),
(147,5,'chkLogOperResp','Log de Operación Respuesta','btnLogOperacionRespuesta'),
(149,5,'chkGenResp','Generar Respuesta','btnRespuesta'),
(150,2,'chkPatDormeria','Patrones Dormeria',NULL),
(151,2,'chkAcumuladoMenS','Acumulado Mensual',NULL),
(152,2,'chkTransFondos','Transferencia Internacional de Fondos',NULL),
(153,2,'chkDllsEfec','Dólares en Efectivo',NULL),
(156,1,'chkGrupoRiesgo','Grupo Riesgo',NULL),
(157,1,'chkAvisos','Avisos',NULL),
(159,1,'chkInterInfo','Intercambio de información',NULL),
(160,2,'chkChequesServer','Cheques de Caja',NULL),
(161,1,'chkReviewer','Reviewer',NULL),
(162,1,'chkComp','Compliance',NULL),
(163,3,'chkKYCNuevoCliente','Permite Nuevo Cliente',NULL),
(164,3,'chkCalificacionOC','Calificación Riesgo O.C',NULL),
(165,1,'chkCASFIM','CASFIM',NULL),
(166,1,'chkLocalidad','Localidad',NULL),
(167,1,'chkSectorEco','Sectores Económicos',NULL),
(178,1,'chkInuSnT','Nueva Inusual sin Transacción',NULL),
(179,1,'chkPreoSnT','Preocupantes Sin Transacción',NULL),
(180,1,'chkPreoCnT','Preocupantes Con Transacción',NULL),
(181,3,'chkCalifRiesgoABC','Evaluación de Riesgo',NULL),
(182,1,'chkControlAcceso','Control de Accesos',NULL),
(183,1,'chkCuentasUSD','Cuentas USD',NULL),
(184,1,'chkPropositoCuenta','Propósito Cuenta',NULL),
(185,1,'chkRelacion','Relación Cuenta',NULL),
(186,1,'chkRazonUSD','Razones Cuenta USD',NULL),
(187,1,'chkRazonMX','Razones Uso USD México',NULL),
(188,1,'chkListaSPID','SPID',NULL);

-- Administrator profile with every permission, and its user (login admin, password admin, stored as typed).
INSERT INTO cat_perfil (IDPERFIL, PERFIL) VALUES (1, 'ADMINISTRADOR');
INSERT INTO PERFILPERMISO (IdPerfil, Modulo, IdPermiso, Activo) SELECT 1, Modulo, IdPermiso, 1 FROM CAT_PERMISO;
INSERT INTO PERFIL_KYC_EDITAR_REGISTRO (IdPerfil, PuedeEditar) VALUES (1, 1);
INSERT INTO USUARIO (idUSUARIO, Nombre, ApellidoPaterno, ApellidoMaterno, Usuario, Password, IdPerfil, ACTIVO,
                     FecUltModPassword, FecCaduPassword, FecUltConexion)
VALUES (1, 'Administrador', '', '', 'admin', 'admin', 1, 1, CURDATE(), CURDATE() + INTERVAL 90 DAY, CURDATE());

-- Settings read as single rows.
INSERT INTO ConfigPassw (DiasCambiaContrasena, DiasPrevioExpira, DiasBloqueaUsuario) VALUES (90, 10, 30);
INSERT INTO ParamRep (idinstitucionFinanciera, idorganismointernacional, rutarelevantes, rutainusuales, rutapreocupantes)
VALUES ('0', '0', '', '', '');
INSERT INTO ParametrosGenerales (idParametro, ValorNumerico, Descripcion, idEstatus) VALUES (250, 12, 'Meses de historico en el detalle de alarmas', 1);
INSERT INTO condorparametros (idcondorparametros, valor) VALUES (1, '');

-- Products (the product name without spaces is its transaction table; MERCADO DE DINERO uses MERCADODECAPITALES).
-- NoCamposLayout is the number of fields of the product's layout, its transaction table (12, alike for every product);
-- Catálogos > Productos shows it and takes only a number for it.
INSERT INTO cat_producto (idproducto, producto, alias, activo, NoCamposLayout) VALUES
(1, 'BANCA TRADICIONAL', 'OPERACIONES COMERCIALES', 1, 12), (2, 'MERCADO DE DINERO', 'MERCADO DE DINERO', 1, 12),
(3, 'MERCADO DE CAPITALES', 'MERCADO DE CAPITALES', 0, 12), (4, 'SOCIEDADES DE INVERSION', 'SOCIEDADES DE INVERSION', 1, 12),
(5, 'TESORERIA', 'TESORERIA', 1, 12), (6, 'DERIVADOS', 'DERIVADOS', 1, 12), (7, 'BANCA INTERNACIONAL', 'BANCA INTERNACIONAL', 1, 12),
(8, 'CREDITO', 'CREDITO', 1, 12), (11, 'DIVISAS', 'DIVISAS', 1, 12);

-- Patterns: ids tested in code (1 internal worrying, 3/104 fractioned, 4 new unusual, 5 transactions) and the texts
-- the alarm screens switch on.
INSERT INTO cat_patron (IDPATRON, PATRON) VALUES
(1, 'PATRON INTERNA PREOCUPANTE'), (2, 'PATRON MONTO'), (3, 'PATRON FRACCIONADA'), (4, 'PATRON NUEVA INUSUAL'),
(5, 'PATRON TRANSACCIONES'), (6, 'PATRON FECHA'), (7, 'PATRON HORA'), (8, 'PATRON GEOGRAFIA'), (9, 'PATRON FUNCIONARIO'),
(10, 'PATRON MONTO HISTORICO'), (11, 'PATRON MONTO KYC'), (12, 'PATRON DIVISA'), (13, 'PATRON TIPOCAMBIO'),
(14, 'PATRON POSICIONESCONTRARIAS'), (15, 'PATRON PAGO ANTICIPADO'), (16, 'PATRON LIQUIDACION CREDITO'),
(17, 'PATRON REVOLVENCIA'), (18, 'PATRON TASA'), (19, 'PATRON BANCO'), (20, 'PATRON DEPOSITANTE'), (21, 'PATRON ORDENANTE'),
(22, 'PATRON DISPERSION'), (23, 'PATRON DISPOSICION INMEDIATA'), (24, 'PATRON ZERO BALANCE ACCOUNT'),
(25, 'PATRON EXCEDENTE'), (26, 'PATRON TRANSACCIONES X DIA'), (27, 'PATRON NUEVAS INUSUALES'), (104, 'PATRON FRACCIONADAS');
-- Chart parameters looked up by product and pattern 1 (divisa) / 5 (transacciones).
INSERT INTO productopatron (idproducto, id_patron) SELECT p.idproducto, t.IDPATRON FROM cat_producto p, cat_patron t WHERE t.IDPATRON IN (1, 5);

-- Alarm types and statuses tested by id or text (2 INUSUAL, 3 PREOCUPANTE; 3 Cerrado, 4/5 closed, 5 Enviado).
INSERT INTO CAT_TIPO_ALARMA (IDTIPOALARMA, ALARMA) VALUES (1, 'RELEVANTE'), (2, 'INUSUAL'), (3, 'PREOCUPANTE');
INSERT INTO CAT_ESTATUSALARMA (IDESTATUSALARMA, ESTATUSALARMA) VALUES
(1, 'Pendiente'), (2, 'En revision'), (3, 'Cerrado'), (4, 'Reportado'), (5, 'Enviado');

-- Other rows referred to by value.
INSERT INTO CAT_MONEDA (IDMONEDA, Moneda, ALIASID) VALUES (1, 'PESO MEXICANO', 'MXN'), (2, 'DOLAR AMERICANO', 'USD');
INSERT INTO CAT_TIPOCONSULTA (IdTipoConsulta, TipoConsulta) VALUES (1, 'Nombre'), (2, 'NIC Cliente'), (3, 'Numero de Cuenta');
-- FrmAlarmas reads mesesverificacion as the warning window before a file's review date (12/18/36 months after
-- FECHA_PRORROGA, as PopUp counts it): one month, as PopUp warns.
INSERT INTO verifriesgo (Riesgo, mesesverificacion) VALUES ('BAJO', 1), ('MEDIO', 1), ('ALTO', 1);
INSERT INTO IEF_TIPOVIGENCIA (clave, nombre) VALUES ('01', 'INDEFINIDA'), ('02', 'DEFINIDA');

-- CAT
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

-- KYC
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

-- REG
-- Regulators listed by the notice, report and request screens (no screen maintains them; each selects item 0 on load).
INSERT INTO IEF_CATORGANISMOS (Clave, Nombre) VALUES ('1002', 'COMISION NACIONAL BANCARIA Y DE VALORES');

-- SEC
-- Threshold parameters of the alarm patterns (no screen creates them).
INSERT INTO PARAMETROPATRON (IdParametro, Parametro, IdPatron) VALUES
(1, 'MONTO MINIMO POR OPERACION', 2), (2, 'NUMERO DE OPERACIONES FRACCIONADAS', 3), (3, 'MONTO ACUMULADO FRACCIONADAS', 3),
(4, 'NUMERO DE TRANSACCIONES', 5);
