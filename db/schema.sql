-- CLIENTE database: tables and views. Written for MariaDB in sql_mode=MSSQL (the engine behind stubs/SqlServer),
-- server started with --lower-case-table-names=1. Load into an empty database: mariadb CLIENTE < schema.sql
-- SQL Server types: bit = TINYINT(1) (read back as Boolean), varchar(max) = LONGTEXT, varbinary(max) = LONGBLOB,
-- identity = AUTO_INCREMENT. Legacy spellings of a table or column are views or generated columns of one table.
SET SESSION sql_mode = 'MSSQL';
SET NAMES utf8mb4;
ALTER DATABASE CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;

-- Security: users, profiles, permissions, audit
CREATE TABLE cat_perfil (
  IDPERFIL INT AUTO_INCREMENT PRIMARY KEY,
  PERFIL VARCHAR(100) NOT NULL
);
CREATE TABLE USUARIO (
  idUSUARIO INT AUTO_INCREMENT PRIMARY KEY,
  Nombre VARCHAR(100),
  ApellidoPaterno VARCHAR(100),
  ApellidoMaterno VARCHAR(100),
  Usuario VARCHAR(50) NOT NULL UNIQUE,
  Password VARCHAR(100) NOT NULL DEFAULT '',
  IdPerfil INT,
  ACTIVO TINYINT(1) NOT NULL DEFAULT 1,
  FecUltModPassword DATETIME,
  FecCaduPassword DATETIME,
  FecUltConexion DATETIME
);
-- One check box of the Permiso screen: IdPermiso is its Tag, Control its Name, Etiqueta its Text,
-- Modulo the module Permiso.GuardarYCasillas.vb saves it under, Boton the button of the SIARA module it enables.
CREATE TABLE CAT_PERMISO (
  IdPermiso INT PRIMARY KEY,
  Modulo INT NOT NULL,
  Control VARCHAR(50) NOT NULL,
  Etiqueta VARCHAR(100) NOT NULL,
  Boton VARCHAR(50)
);
CREATE TABLE PERFILPERMISO (
  IdPerfil INT NOT NULL,
  Modulo INT NOT NULL,
  IdPermiso INT NOT NULL,
  Activo TINYINT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (IdPerfil, Modulo, IdPermiso)
);
CREATE TABLE CAT_KYCESTATUS (
  IDKYCESTATUS INT AUTO_INCREMENT PRIMARY KEY,
  KYCESTATUS VARCHAR(100) NOT NULL,
  ACTIVO TINYINT(1) NOT NULL DEFAULT 1
);
CREATE TABLE PERFIL_KYC_EDITAR_REGISTRO (IdPerfil INT PRIMARY KEY, PuedeEditar TINYINT(1) NOT NULL DEFAULT 0);
CREATE TABLE PERFIL_KYCEstatus_Permitidos (IdPerfil INT NOT NULL, IdKYCEstatus INT NOT NULL, KEY (IdPerfil));
CREATE TABLE tblPermiso_KYCEstatus_Perfil (IdPerfil INT NOT NULL, IdKYCEstatus INT NOT NULL, KEY (IdPerfil));
CREATE TABLE ConfigPassw (
  DiasCambiaContrasena INT NOT NULL,
  DiasPrevioExpira INT NOT NULL,
  DiasBloqueaUsuario INT NOT NULL
);
CREATE TABLE ACCESOCONTROL (
  IdUsuario INT NOT NULL,
  IdSistema INT NOT NULL,
  Activo TINYINT(1) NOT NULL DEFAULT 0,
  FechaEntrada DATETIME,
  FechaSalida DATETIME,
  PRIMARY KEY (IdUsuario, IdSistema)
);
CREATE TABLE AUDITORIA (
  IdAuditoria INT AUTO_INCREMENT PRIMARY KEY,
  IdUsuario INT,
  IdSuceso INT,
  IdTipoSuceso INT,
  FechAudi DATETIME,
  CTxtAud VARCHAR(8000),
  PCname VARCHAR(100),
  AudPrgId VARCHAR(100),
  AudUsrId VARCHAR(100),
  AudMaquina VARCHAR(100),
  AudFecHra DATETIME,
  KEY (FechAudi), KEY (IdUsuario)
);
CREATE TABLE CAT_TIPOCONSULTA (IdTipoConsulta INT PRIMARY KEY, TipoConsulta VARCHAR(50) NOT NULL);
CREATE TABLE ScreenLogger (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Usuario VARCHAR(100),
  FechaAcceso DATETIME,
  Formulario VARCHAR(100),
  Accion VARCHAR(100),
  Pantalla VARCHAR(100),
  Datos VARCHAR(4000)
);

-- Settings
CREATE TABLE ParamRep (
  idinstitucionFinanciera VARCHAR(10),
  idorganismointernacional VARCHAR(10),
  rutarelevantes VARCHAR(255),
  rutainusuales VARCHAR(255),
  rutapreocupantes VARCHAR(255),
  id_institucionfin VARCHAR(10) AS (idinstitucionFinanciera) VIRTUAL,
  id_organismo VARCHAR(10) AS (idorganismointernacional) VIRTUAL
);
-- FrmParamSITI edits the same row that the SITI file generator reads from ParamRep.
CREATE VIEW PARAMETROSSITI AS
  SELECT idorganismointernacional AS ClaveOrganismo, idinstitucionFinanciera AS Claveins,
         rutarelevantes, rutainusuales, rutapreocupantes
  FROM ParamRep;
CREATE TABLE ParametrosGenerales (
  idParametro INT PRIMARY KEY,
  ValorNumerico DECIMAL(18,4),
  Descripcion VARCHAR(200),
  idEstatus INT NOT NULL DEFAULT 1
);
CREATE TABLE condorparametros (idcondorparametros INT PRIMARY KEY, valor VARCHAR(500));
CREATE TABLE PROCESOHITLOG (STRFUNCION VARCHAR(100), STRLOG LONGTEXT, FECHA DATETIME);

-- Catalogs
CREATE TABLE CAT_PAIS (
  IDPAIS INT AUTO_INCREMENT PRIMARY KEY,
  ISO VARCHAR(3),
  PAIS VARCHAR(100),
  PaisUs VARCHAR(100),
  ACTIVO TINYINT(1) NOT NULL DEFAULT 1,
  nocooperante TINYINT(1) NOT NULL DEFAULT 0,
  restringido TINYINT(1) NOT NULL DEFAULT 0,
  paraisofiscal TINYINT(1) NOT NULL DEFAULT 0,
  pasonarcoticos TINYINT(1) NOT NULL DEFAULT 0,
  fabricantenarcoticos TINYINT(1) NOT NULL DEFAULT 0,
  LegislacionPLD TINYINT(1) NOT NULL DEFAULT 0,
  Coorporativo TINYINT(1) NOT NULL DEFAULT 0,
  Riesgo INT,
  id_pais INT AS (IDPAIS) VIRTUAL,
  Cat_p_ISO VARCHAR(3) AS (ISO) VIRTUAL
);
CREATE VIEW PAIS AS
  SELECT IDPAIS AS Id_Pais, 0 AS Id_Organismo, 15 AS Id_Catalogo, PAIS AS Nombre, PaisUs AS NombreUs, ACTIVO AS Activo,
         nocooperante, restringido, paraisofiscal, pasonarcoticos, fabricantenarcoticos
  FROM CAT_PAIS;
CREATE TABLE Cat_Estado (
  IdEstado INT AUTO_INCREMENT PRIMARY KEY,
  Estado VARCHAR(100) NOT NULL,
  IdPais INT,
  CalRiesgo DECIMAL(10,2),
  Fronterizo TINYINT(1) NOT NULL DEFAULT 0,
  Activo TINYINT(1) NOT NULL DEFAULT 1
);
CREATE VIEW estado AS
  SELECT IdEstado AS id_estado, Estado AS NombreEstado, IdPais AS id_pais, 8 AS Id_Catalogo, Activo FROM Cat_Estado;
CREATE TABLE CAT_PLAZA (
  IDPLAZA INT AUTO_INCREMENT PRIMARY KEY,
  PLAZA VARCHAR(100) NOT NULL,
  ALIASID VARCHAR(20),
  IdEstado INT,
  ACTIVO TINYINT(1) NOT NULL DEFAULT 1
);
CREATE VIEW plaza AS SELECT IDPLAZA AS id_plaza, PLAZA AS nombreplaza FROM CAT_PLAZA;
CREATE TABLE CAT_SUCURSAL (
  IDSUCURSAL INT AUTO_INCREMENT PRIMARY KEY,
  IDESTADO INT,
  IDCATALOGO INT,
  IDPLAZA VARCHAR(20),
  NOMBRESUCURSAL VARCHAR(100),
  ALIAS VARCHAR(20),
  ACTIVO TINYINT(1) NOT NULL DEFAULT 1,
  CODIGOPOSTAL VARCHAR(10),
  SUCURSAL VARCHAR(100) AS (NOMBRESUCURSAL) VIRTUAL
);
CREATE VIEW sucursal AS SELECT IDSUCURSAL AS id_sucursal, IDPLAZA AS id_plaza, NOMBRESUCURSAL AS nombresucursal FROM CAT_SUCURSAL;
CREATE TABLE CAT_MONEDA (
  IDMONEDA INT AUTO_INCREMENT PRIMARY KEY,
  Moneda VARCHAR(50),
  ALIASID VARCHAR(10),
  ACTIVO TINYINT(1) NOT NULL DEFAULT 1,
  NOMBRE VARCHAR(10) AS (ALIASID) VIRTUAL,
  TIF VARCHAR(10) AS (ALIASID) VIRTUAL
);
CREATE VIEW moneda AS SELECT IDMONEDA AS idmoneda, ALIASID AS nombre FROM CAT_MONEDA;
CREATE TABLE Cat_TipoDeCambio (
  IdMoneda INT NOT NULL,
  FechaCambio DATETIME NOT NULL,
  DivisaBX DECIMAL(18,6),
  PRIMARY KEY (IdMoneda, FechaCambio)
);
CREATE TABLE cat_producto (
  idproducto INT PRIMARY KEY,
  producto VARCHAR(100) NOT NULL,
  alias VARCHAR(50),
  activo TINYINT(1) NOT NULL DEFAULT 1,
  nombreproducto VARCHAR(100) AS (producto) VIRTUAL
);
CREATE VIEW PRODUCTO AS
  SELECT idproducto AS id_producto, idproducto, producto AS nombreproducto, activo AS ACTIVO FROM cat_producto;
CREATE TABLE cat_subproducto (
  IdSubProducto INT AUTO_INCREMENT PRIMARY KEY,
  SubProducto VARCHAR(100),
  idProducto INT,
  alias VARCHAR(20),
  activo TINYINT(1) NOT NULL DEFAULT 1
);
CREATE TABLE cat_patron (IDPATRON INT PRIMARY KEY, PATRON VARCHAR(100) NOT NULL, ACTIVO TINYINT(1) NOT NULL DEFAULT 1);
CREATE VIEW patron AS SELECT IDPATRON AS idpatron, PATRON AS Patron FROM cat_patron;
CREATE TABLE CAT_PATRONPRODUCTO (
  idPP INT AUTO_INCREMENT PRIMARY KEY,
  NombrePP VARCHAR(100),
  Activo TINYINT(1) NOT NULL DEFAULT 1,
  idPatron INT,
  idProducto INT
);
CREATE TABLE productopatron (
  id_parmedicion INT AUTO_INCREMENT PRIMARY KEY,
  idproducto INT NOT NULL,
  id_patron INT NOT NULL
);
CREATE TABLE CAT_TIPO_ALARMA (IDTIPOALARMA INT PRIMARY KEY, ALARMA VARCHAR(50) NOT NULL);
CREATE VIEW cat_Tipoalarma AS SELECT IDTIPOALARMA AS idTipoAlarma, ALARMA AS TipoAlarma FROM CAT_TIPO_ALARMA;
CREATE TABLE CAT_ESTATUSALARMA (IDESTATUSALARMA INT PRIMARY KEY, ESTATUSALARMA VARCHAR(50) NOT NULL);
CREATE VIEW Cat_EstatusTransaccion AS
  SELECT IDESTATUSALARMA AS idEstatusTransaccion, ESTATUSALARMA AS EstatusTransaccion FROM CAT_ESTATUSALARMA;
CREATE TABLE cat_tipooperacion (idtipooperacion INT PRIMARY KEY, tipooperacion VARCHAR(100));
CREATE TABLE CAT_INSTRUMENTOMONETARIO (IdInstrumentoMonetario INT PRIMARY KEY, Nombre VARCHAR(100), Activo TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE cat_MontosEfectivo (idMontosEfectivo INT PRIMARY KEY, descripcion VARCHAR(100), activo TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_ACTIVIDADECONOMICA (IdActividadEconomica VARCHAR(10) PRIMARY KEY, ActividadEconomica VARCHAR(200));
CREATE TABLE CAT_ACTIVIDADVULNERABLE (IDACTIVIDAD INT AUTO_INCREMENT PRIMARY KEY, ACTIVIDAD VARCHAR(200), ESTATUS TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE Cat_Canal (IdCanal INT AUTO_INCREMENT PRIMARY KEY, Canal VARCHAR(100), AliasId VARCHAR(20), Activo TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE cat_CASFIM_ext (Clave VARCHAR(10) PRIMARY KEY, RazonSocial VARCHAR(200), Siglas VARCHAR(50), Activo TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_CONCEPTO (IDCONCEPTO INT AUTO_INCREMENT PRIMARY KEY, DESCRIPCION VARCHAR(200));
CREATE TABLE CAT_DESTINORECURSO (IDDESTINORECURSO INT AUTO_INCREMENT PRIMARY KEY, DESTINORECURSO VARCHAR(200), ACTIVO TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_FUENTEINGRESO (IdFuentesIngreso INT AUTO_INCREMENT PRIMARY KEY, FuenteIngreso VARCHAR(200), Activo TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_IDENTIFICACION (IdIdentificacion INT AUTO_INCREMENT PRIMARY KEY, Identificacion VARCHAR(100), Activo TINYINT(1) NOT NULL DEFAULT 1);
CREATE VIEW identificacion AS SELECT IdIdentificacion AS id_identificacion, Identificacion AS identificacion FROM CAT_IDENTIFICACION;
CREATE TABLE CAT_INSTRUMENTO (IDINSTRUMENTO INT AUTO_INCREMENT PRIMARY KEY, INSTRUMENTO VARCHAR(100), Activo TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_PARENTESCO (IDPARENTESCO INT AUTO_INCREMENT PRIMARY KEY, DESCRIPCION VARCHAR(100), ACTIVO TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_PROCEDENCIARECURSO (IDPROCEDENCIARECURSO INT AUTO_INCREMENT PRIMARY KEY, PROCEDENCIARECURSO VARCHAR(200), ACTIVO TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_PROPOSITOCUENTA (IDPROPOSITOCUENTA INT AUTO_INCREMENT PRIMARY KEY, PROPOSITOCUENTA VARCHAR(200), ACTIVO TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_RAZONCUENTAMXN (IDRAZONCUENTAMXN INT AUTO_INCREMENT PRIMARY KEY, RAZONCUENTAMXN VARCHAR(200), ACTIVO TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_RAZONCUENTAUSD (IDRAZONCUENTAUSD INT AUTO_INCREMENT PRIMARY KEY, RAZONCUENTAUSD VARCHAR(200), ACTIVO TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_RELACION (IDRELACION INT AUTO_INCREMENT PRIMARY KEY, RELACION VARCHAR(100), ACTIVO TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_SECTORECONOMICO (IDSECTORECONOMICO INT PRIMARY KEY, SECTORECONOMICO VARCHAR(200), ACTIVO TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_TIPOCUENTA (IDTIPOCUENTA INT AUTO_INCREMENT PRIMARY KEY, TIPOCUENTA VARCHAR(100), ACTIVO TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_TIPOCUENTAUSD (IDTIPOCUENTAUSD INT AUTO_INCREMENT PRIMARY KEY, TIPOCUENTAUSD VARCHAR(100), ACTIVO TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CAT_TIPODOMICILIO (IDTIPODOMICILIO INT AUTO_INCREMENT PRIMARY KEY, DESCRIPCION VARCHAR(100));
CREATE TABLE CAT_TIPOESTRUCTURACORP (IDTIPOESTCORP INT AUTO_INCREMENT PRIMARY KEY, DESCRIPCION VARCHAR(100));
CREATE TABLE CAT_TIPOFIGURALEGAL (IDTIPOFIGURALEGAL INT AUTO_INCREMENT PRIMARY KEY, TIPOFIGURALEGAL VARCHAR(100), TRANSLATION VARCHAR(100));
CREATE TABLE CAT_TIPOPERSONA (
  IDTIPOPERSONA INT AUTO_INCREMENT PRIMARY KEY,
  TIPOPERSONA VARCHAR(100),
  ALIAS VARCHAR(20),
  CALRIESGO INT,
  MORAL TINYINT(1) NOT NULL DEFAULT 0
);
CREATE TABLE CAT_TIPOTRANSFERENCIA (IDTIPOTRANSFERENCIA INT AUTO_INCREMENT PRIMARY KEY, DESCRIPCION VARCHAR(100));
CREATE TABLE EMailReporteAnonimo (Id INT AUTO_INCREMENT PRIMARY KEY, EMail_RA VARCHAR(200), Estatus TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE status (Id_status INT PRIMARY KEY, descStatus VARCHAR(50));
CREATE TABLE verifriesgo (Riesgo VARCHAR(10) PRIMARY KEY, mesesverificacion INT);
CREATE TABLE IEF_TIPOVIGENCIA (clave CHAR(2) PRIMARY KEY, nombre VARCHAR(50));
CREATE TABLE IEF_CATENTFIN (clave VARCHAR(10) PRIMARY KEY, nombre VARCHAR(200));
CREATE TABLE IEF_CATORGANISMOS (Clave VARCHAR(10) PRIMARY KEY, Nombre VARCHAR(200));
CREATE TABLE RAZON (id INT AUTO_INCREMENT PRIMARY KEY, Razon VARCHAR(500) NOT NULL, ACTIVO TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE AGENTE (
  id INT AUTO_INCREMENT PRIMARY KEY,
  descripcion VARCHAR(200),
  agencia VARCHAR(100),
  oficina VARCHAR(100),
  lineadenegocio VARCHAR(100),
  IdFuncionario INT,
  aplicativo INT
);
CREATE TABLE DIRAGENCIA (iddiragencia INT AUTO_INCREMENT PRIMARY KEY, nombre VARCHAR(200), lineadenegocio VARCHAR(100), IdAplicativoGNP INT);
CREATE TABLE OFICINA (Idoficina INT AUTO_INCREMENT PRIMARY KEY, nombre VARCHAR(200), lineadenegocio VARCHAR(100), IdAplicativoVELDAZO INT);

-- Clients and accounts. CLIENTENOM is the name (persona fisica) or razon social (moral); TipoPersona 1 fisica, 2 moral,
-- 7 fideicomiso as FrmChekList/Popup/FrmRepInterExt.RenglonesYBusquedas read it (FrmRepInterExt.Rutinas reads the opposite, see notes).
CREATE TABLE CLIENTE (
  idcliente INT AUTO_INCREMENT PRIMARY KEY,
  NIC VARCHAR(20),
  CLIENTENOM VARCHAR(150),
  APATERNO VARCHAR(100),
  AMATERNO VARCHAR(100),
  TipoPersona INT,
  RFC VARCHAR(13),
  CURP VARCHAR(18),
  fnacimiento DATETIME,
  domicilio VARCHAR(200),
  colonia VARCHAR(100),
  id_plaza INT,
  telefono VARCHAR(20),
  id_actividad VARCHAR(10),
  idpaisnacionalidad INT,
  nacionalidad VARCHAR(50),
  BRANCH_ID INT,
  NOMBREORAZONS VARCHAR(150) AS (CLIENTENOM) VIRTUAL,
  Nombre VARCHAR(150) AS (CLIENTENOM) VIRTUAL,
  RAZONSOCIAL VARCHAR(150) AS (CLIENTENOM) VIRTUAL,
  ApellidoPaterno VARCHAR(100) AS (APATERNO) VIRTUAL,
  ApellidoMaterno VARCHAR(100) AS (AMATERNO) VIRTUAL,
  IDTIPOPERSONA INT AS (TipoPersona) VIRTUAL
);
CREATE TABLE CUENTA (
  IdCuenta INT AUTO_INCREMENT PRIMARY KEY,
  idcliente INT,
  no_cuenta VARCHAR(30),
  nic VARCHAR(20),
  IdProducto INT,
  numCuenta VARCHAR(30) AS (no_cuenta) VIRTUAL,
  NumeroCuenta VARCHAR(30) AS (no_cuenta) VIRTUAL,
  NOCUENTA VARCHAR(30) AS (no_cuenta) VIRTUAL,
  KEY (idcliente)
);
CREATE TABLE CuentaAsociadaGrupo (id INT AUTO_INCREMENT PRIMARY KEY, idGrupo VARCHAR(50), activo TINYINT(1) NOT NULL DEFAULT 1);
CREATE TABLE CuentaAsociada (idgrupo VARCHAR(50) NOT NULL, noCuenta VARCHAR(30) NOT NULL, idcliente INT, PRIMARY KEY (idgrupo, noCuenta));
-- Inserted without a column list (FrmCuentasRelacionadas.vb:197): keep this column order.
CREATE TABLE CuentasRel (
  id INT AUTO_INCREMENT PRIMARY KEY,
  idCuenta INT,
  Clave VARCHAR(30),
  Nombre VARCHAR(100),
  APaterno VARCHAR(100),
  AMaterno VARCHAR(100),
  IDTransaccion INT,
  IDProducto INT
);
CREATE TABLE DetLista (id_cliente INT NOT NULL, lista VARCHAR(50) NOT NULL, strmenu LONGTEXT, PRIMARY KEY (id_cliente, lista));

-- KYC
CREATE TABLE DoctosCheckList (
  ID_DoctoCheckList INT PRIMARY KEY,
  Nombre VARCHAR(200),
  TipoPersona INT NOT NULL DEFAULT 0,
  obligatorio TINYINT(1) NOT NULL DEFAULT 0
);
CREATE TABLE KYC_CHECKLIST (
  idcliente INT NOT NULL,
  Id_DoctoCheckList INT NOT NULL,
  FECHA_VIGENCIA DATETIME,
  CUMPLE INT,
  FECHA_PRORROGA DATETIME,
  vigente TINYINT(1),
  exento TINYINT(1),
  original TINYINT(1),
  copia TINYINT(1),
  AUDUSRID VARCHAR(100),
  AUDMAQUINA VARCHAR(100),
  AUDFECHRA DATETIME,
  PRIMARY KEY (idcliente, Id_DoctoCheckList)
);
CREATE TABLE KYC_APODERADO (
  IdApoderado INT AUTO_INCREMENT PRIMARY KEY,
  idcliente INT NOT NULL,
  nombre VARCHAR(100),
  apaterno VARCHAR(100),
  amaterno VARCHAR(100),
  poderesespeciales TINYINT(1) NOT NULL DEFAULT 0,
  poderesgenerales TINYINT(1) NOT NULL DEFAULT 0,
  FechaFormaMig DATETIME,
  FormaMigratoria VARCHAR(50),
  FechaId DATETIME,
  Id_Identificacion INT,
  KEY (idcliente)
);
CREATE TABLE kyc_datosgenerales (idcliente INT PRIMARY KEY, cp VARCHAR(5), id_estado INT, id_estatusKYC INT);
CREATE TABLE kyc_estructuraCorporativa (idcliente INT NOT NULL, KEY (idcliente));
CREATE TABLE KYC_MODELORIESGO (idcliente INT PRIMARY KEY, RIESGO VARCHAR(20));
CREATE TABLE kyc_usoproducto (idcliente INT PRIMARY KEY, producto4 TINYINT(1) NOT NULL DEFAULT 0, producto12 TINYINT(1) NOT NULL DEFAULT 0);
CREATE TABLE Kyc_PreguntaOpciones (Id_PreguntaOpcion INT PRIMARY KEY, orden INT, alias VARCHAR(50));
CREATE TABLE Kyc_Respuestaopciones (Id_PreguntaOpcion INT NOT NULL, id_cliente INT NOT NULL, PRIMARY KEY (Id_PreguntaOpcion, id_cliente));

-- Restricted lists
CREATE TABLE ListaRestringida (
  id_listarestringida INT AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(300),
  estatus INT NOT NULL DEFAULT 1,
  id_organismo INT
);
CREATE VIEW listasRestringidas AS SELECT * FROM ListaRestringida;
CREATE TABLE listacliente (
  ID_ListaRestringida INT NOT NULL,
  id_figura INT NOT NULL,
  Comentario VARCHAR(500),
  id_Status INT,
  status VARCHAR(50),
  fechaCambio VARCHAR(8),
  dFechaRegistro DATETIME,
  PRIMARY KEY (ID_ListaRestringida, id_figura)
);

-- Transactions: one table per product (name = cat_producto.producto without spaces), same shape.
CREATE TABLE BANCATRADICIONAL (
  IdTransaccion INT AUTO_INCREMENT PRIMARY KEY,
  IdCuenta INT,
  IdSubProducto INT,
  IdTipoOperacion INT,
  IdInstrumentoMonetario INT,
  IdMoneda INT,
  IdSucursal INT,
  Monto DECIMAL(18,2),
  MontoMB DECIMAL(18,2),
  Fecha DATETIME,
  Hora VARCHAR(8),
  NumeroReferencia VARCHAR(50),
  KEY (IdCuenta), KEY (Fecha)
);
CREATE TABLE BANCAINTERNACIONAL LIKE BANCATRADICIONAL;
CREATE TABLE CREDITO LIKE BANCATRADICIONAL;
CREATE TABLE DIVISAS LIKE BANCATRADICIONAL;
CREATE TABLE MERCADODECAPITALES LIKE BANCATRADICIONAL;
CREATE TABLE SOCIEDADESDEINVERSION LIKE BANCATRADICIONAL;
CREATE TABLE TESORERIA LIKE BANCATRADICIONAL;
CREATE TABLE DERIVADOS LIKE BANCATRADICIONAL;

-- Alarms
CREATE TABLE TransaccionReporte (
  IdTransaccion INT NOT NULL,
  IdProducto INT NOT NULL,
  IdSubProducto INT,
  IdPatron INT NOT NULL,
  IdTipoAlarma INT NOT NULL,
  IdEstatusAlarma INT,
  Fecha DATETIME,
  Nota LONGTEXT,
  Razon LONGTEXT,
  FechaDeteccion DATETIME,
  b24H TINYINT(1) NOT NULL DEFAULT 0,
  idFuncCierre INT,
  dtfcerrado DATETIME,
  idestatustransaccion INT AS (IdEstatusAlarma) VIRTUAL,
  IDalarma INT AS (IdTipoAlarma) VIRTUAL,
  PRIMARY KEY (IdTransaccion, IdProducto, IdPatron, IdTipoAlarma)
);
CREATE TABLE FraccionadasDET (ID_MaxTransaccion INT NOT NULL, id_transaccionPROD INT NOT NULL, PRIMARY KEY (ID_MaxTransaccion, id_transaccionPROD));
CREATE TABLE OperacionesSinTran (
  idSinTransaccion INT AUTO_INCREMENT PRIMARY KEY,
  IDPRODUCTO INT,
  IDPATRON INT,
  IDALARMA INT,
  IdTransaccion INT,
  NOMBRE VARCHAR(100),
  ApePaterno VARCHAR(100),
  ApeMaterno VARCHAR(100),
  RFC VARCHAR(13),
  CURP VARCHAR(18),
  FECHANACIMIENTO DATETIME,
  DOMICILIO VARCHAR(200),
  COLONIA VARCHAR(200),
  CIUDAD INT,
  TELEFONO VARCHAR(20),
  ActividadEcon VARCHAR(10),
  NOTA LONGTEXT,
  RAZON LONGTEXT,
  IDESTATUSTRANSACCION INT,
  FECHADETECCION DATETIME,
  bReporteAnonimo TINYINT(1) NOT NULL DEFAULT 0,
  FECHAOPERACION DATETIME,
  PAISNACIONALIDAD CHAR(2)
);
-- Inserted without a column list (PersonasRelacionadasDet.vb:74): keep this column order.
CREATE TABLE PersonasRelacionadas (
  IdElemento INT AUTO_INCREMENT PRIMARY KEY,
  IdTransaccion INT,
  IdProducto INT,
  IdPatron INT,
  IdTipoAlarma INT,
  NoCuenta VARCHAR(30),
  ClaveCNBVInstitucion VARCHAR(10),
  Nombre VARCHAR(100),
  APaterno VARCHAR(100),
  AMaterno VARCHAR(100)
);
CREATE TABLE tbl_Evidencias (
  IdArchivo INT AUTO_INCREMENT PRIMARY KEY,
  IdProducto INT,
  IdPatron INT,
  IdTransaccion INT,
  NombreArchivo VARCHAR(255),
  Bytes LONGBLOB
);
CREATE TABLE ReporteAnonimo (
  IdReporte INT AUTO_INCREMENT PRIMARY KEY,
  Reporte LONGTEXT,
  DatosPersona LONGTEXT,
  Fecha DATETIME,
  ComentariosOC LONGTEXT,
  IdEstatus INT NOT NULL DEFAULT 1,
  FechaUltMod DATETIME
);
CREATE TABLE ReporteInusualesPaso (
  idtransaccion INT,
  producto VARCHAR(100),
  nocuenta VARCHAR(30),
  cliente VARCHAR(300),
  monto DECIMAL(18,2),
  fecha DATETIME,
  patron VARCHAR(100),
  nota LONGTEXT,
  razon LONGTEXT
);
CREATE TABLE graficamonto (Fecha DATETIME, Monto DECIMAL(18,2));

-- Risk groups
CREATE TABLE GRUPOSRIESGO (IdGrupoRiesgo INT AUTO_INCREMENT PRIMARY KEY, Descripcion VARCHAR(100), EsDefault TINYINT(1) NOT NULL DEFAULT 0);
CREATE TABLE GRUPOPARAMETRO (IDGRUPORIESGO INT NOT NULL, IDPARAMETRO INT NOT NULL, VALOR DECIMAL(18,4), KEY (IDGRUPORIESGO, IDPARAMETRO));

-- Regulatory reports (IEF = intercambio de informacion con entidades extranjeras; FTI = transferencias internacionales)
CREATE TABLE IEF_AVISOS (
  IDAVISO INT PRIMARY KEY,
  ID_ORG_REGULADOR VARCHAR(10),
  CLAVE_INSTITUCION VARCHAR(10),
  FECHA_FIRMA DATETIME,
  TIPO_VIGENCIA INT,
  INICIO_VIGENCIA DATETIME,
  FIN_VIGENCIA DATETIME,
  OBJETO_CONVENIO VARCHAR(500),
  CLAVE_PAIS CHAR(2),
  UNIFICADO INT,
  DOMICILIO_UNIFICADO VARCHAR(200),
  CIUDAD_POBLACIONU VARCHAR(100),
  COLONIAU VARCHAR(100),
  CODIGO_POSTALU VARCHAR(10),
  ESTADO_PROVINCIAS VARCHAR(100),
  CODIGO_POSTALS VARCHAR(10),
  CIUDAD_POBLACIONS VARCHAR(100),
  COLONIAS VARCHAR(100),
  CALLES VARCHAR(200),
  NUM_EXTS VARCHAR(20),
  NUM_INTS VARCHAR(20),
  NOM_ENT_FIN_EXT VARCHAR(200),
  ESTATUS CHAR(1)
);
CREATE TABLE IEF_INFORMES LIKE IEF_AVISOS;
ALTER TABLE IEF_INFORMES CHANGE IDAVISO IDINFORME INT NOT NULL;
CREATE TABLE IEF_PERSONASAUT (
  IDAVISO INT NOT NULL,
  NOMBRE VARCHAR(100),
  AP_PAT VARCHAR(100),
  AP_MAT VARCHAR(100),
  RFC VARCHAR(13),
  CURP VARCHAR(18),
  CARGO VARCHAR(200),
  TIPO CHAR(1),
  KEY (IDAVISO)
);
CREATE TABLE IEF_CARGOSAUT (IDINFORME INT NOT NULL, CARGO VARCHAR(200), TIPO CHAR(1), KEY (IDINFORME));
CREATE TABLE IEF_REPORTE_ENT_EXT (
  ANIO INT NOT NULL,
  CONSECUTIVO INT NOT NULL,
  ID_ORG_REGULADOR VARCHAR(10),
  ID_ENTIDAD_EMISORA VARCHAR(10),
  FOLIO VARCHAR(20) UNIQUE,
  FECHA_RECEP_SOLIC DATETIME,
  ENTIDAD_EXTRAN_SOLIC VARCHAR(200),
  ID_PAIS_ENT_EXTRAN CHAR(2),
  CARGO_FUNC_ENT_EXT VARCHAR(200),
  CARGO_FUNC_RECEP VARCHAR(200),
  NOMBRE_ARCHIVO VARCHAR(200),
  STATUS VARCHAR(20),
  IDTIPOPERSONA INT,
  IDCLIENTE INT,
  PRIMARY KEY (ANIO, CONSECUTIVO)
);
CREATE TABLE IEF_REPORTE_OPERACIONES (
  ANIO INT NOT NULL,
  CONSECUTIVO INT NOT NULL,
  ID_TIPO_OPERACION INT,
  ID_INSTR_MONETARIO INT,
  NUM_CTA_CONTRATO VARCHAR(30),
  MONTO_OPERACIONES DECIMAL(18,2),
  ID_MONEDA_DIVISA VARCHAR(10),
  FECHA_HORA_OPERACIONES VARCHAR(14),
  NUMEROREFERENCIA VARCHAR(50),
  KEY (ANIO, CONSECUTIVO)
);
CREATE TABLE IEF_DATOS_PERSONA (
  ANIO INT NOT NULL,
  CONSECUTIVO INT NOT NULL,
  NOMBRE VARCHAR(100),
  APE_PATERNO VARCHAR(100),
  APE_MATERNO VARCHAR(100),
  FECHA_NAC VARCHAR(20),
  CURP VARCHAR(18),
  RFC_PF VARCHAR(13),
  RAZON_SOC_PM VARCHAR(200),
  RFC_PM VARCHAR(12),
  FECHA_CONSTITUCION DATETIME,
  RAZON_SOC_FI VARCHAR(200),
  NUM_REFERENCIA_FI VARCHAR(50),
  RFC_FI VARCHAR(13),
  PRIMARY KEY (ANIO, CONSECUTIVO)
);
CREATE TABLE FTI (
  IdFTI INT AUTO_INCREMENT PRIMARY KEY,
  mes_reportado VARCHAR(7), clave_organo_regulador VARCHAR(10), clave_entidad VARCHAR(10),
  folio_consecutivo VARCHAR(30), folio_previo VARCHAR(30), fecha VARCHAR(8), referencia VARCHAR(100),
  nombre_corresponsal_envio VARCHAR(200), nombre_entidad_destino_envio VARCHAR(200), bic_aba_envio VARCHAR(50),
  datos_destinatario_envio VARCHAR(500), operacion_origen_envio VARCHAR(50), operacion_destino_envio VARCHAR(50),
  instrumento_monetario_origen_envio VARCHAR(10), moneda_origen_envio VARCHAR(10), monto_instrumento_origen_envio VARCHAR(30),
  mensaje_envio VARCHAR(500), nombre_corresponsal_recepcion VARCHAR(200), nombre_entidad_origen_recepcion VARCHAR(200),
  bic_aba_recepcion VARCHAR(50), datos_ordenante_recepcion VARCHAR(500), operacion_origen_recepcion VARCHAR(50),
  operacion_destino_recepcion VARCHAR(50), instrumento_monetario_destino_recepcion VARCHAR(10),
  moneda_destino_recepcion VARCHAR(10), monto_instrumento_destino_recepcion VARCHAR(30), mensaje_recepcion VARCHAR(500),
  nombre_corresponsal_vostro VARCHAR(200), nombre_entidad_origen_vostro VARCHAR(200), bic_aba_vostro VARCHAR(50),
  datos_ordenante_vostro VARCHAR(500), operacion_origen_vostro VARCHAR(50), nombre_entidad_destino_vostro VARCHAR(200),
  datos_destinatario_vostro VARCHAR(500), operacion_destino_vostro VARCHAR(50), mensaje_vostro VARCHAR(500),
  nombre_pf VARCHAR(100), apellido_paterno_pf VARCHAR(100), apellido_materno_pf VARCHAR(100), fecha_nacimiento_pf VARCHAR(8),
  curp_pf VARCHAR(18), rfc_pf VARCHAR(13), pais_nacimiento_pf VARCHAR(2), pais_nacionalidad_pf VARCHAR(2),
  actividad_economica_pf VARCHAR(10), razon_social_pm VARCHAR(200), fecha_constitucion_pm VARCHAR(8), rfc_pm VARCHAR(12),
  pais_nacionalidad_pm VARCHAR(2), giro_mercantil_pm VARCHAR(10), apoderado_legal_pm VARCHAR(200),
  domicilio_nacional_unificado VARCHAR(300), ciudad_poblacion_nacional_unificado VARCHAR(100),
  codigo_postal_nacional_unificado VARCHAR(10), entidad_federativa_nacional_separado VARCHAR(100),
  codigo_postal_nacional_separado VARCHAR(10), ciudad_poblacion_nacional_separado VARCHAR(100),
  delegacion_municipio_nacional_separado VARCHAR(100), colonia_nacional_separado VARCHAR(100),
  calle_nacional_separado VARCHAR(200), numero_exterior_nacional_separado VARCHAR(20),
  numero_interior_nacional_separado VARCHAR(20), pais_extranjero VARCHAR(2), domicilio_extranjero_unificado VARCHAR(300),
  ciudad_poblacion_extranjero_unificado VARCHAR(100), codigo_postal_extranjero_unificado VARCHAR(10),
  estado_provincia_extranjero_separado VARCHAR(100), codigo_postal_extranjero_separado VARCHAR(10),
  ciudad_poblacion_extranjero_separado VARCHAR(100), colonia_extranjero_separado VARCHAR(100),
  calle_extranjero_separado VARCHAR(200), numero_exterior_extranjero_separado VARCHAR(20),
  numero_interior_extranjero_separado VARCHAR(20), numero_telefono VARCHAR(20), clave_pais_telefono VARCHAR(5),
  extension_telefono VARCHAR(10), correo_electronico VARCHAR(100), fiel VARCHAR(50),
  ANIO VARCHAR(4), MES VARCHAR(2), FOLIOGENERAL INT
);

-- CAT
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

-- INU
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
-- The relevant-operation alarms (type 1) with their operation, as RepRelevantes reads them.
CREATE OR REPLACE VIEW reporterelevantes AS
  SELECT tr.IdTransaccion AS idtransaccion, tr.IdProducto AS idproducto, o.Fecha AS fecha, o.Monto AS monto,
         o.IdMoneda AS idmoneda, tr.Nota AS nota, o.no_cuenta, tr.IdEstatusAlarma AS id_estatus
  FROM TransaccionReporte tr
  JOIN inu_oper o ON o.IdProducto = tr.IdProducto AND o.IdTransaccion = tr.IdTransaccion
  WHERE tr.IdTipoAlarma = 1;

-- KYC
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

-- MGT
-- MariaDB, sql_mode=MSSQL. MGT and GRA additions (operational reports and charts).
-- Reads the views inu_operacion / inu_oper / inu_alarma (staging/inu.sql) and KYC_PERFILTRANSACCIONAL (staging/kyc.sql).

-- Cash-amount ranges of the transactions report (FrTransaccionesXGpo filter "Montos").
ALTER TABLE cat_MontosEfectivo ADD COLUMN MontoMinimo DECIMAL(18,2), ADD COLUMN MontoMaximo DECIMAL(18,2);

-- PRE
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

-- REG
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

-- SEC
-- MariaDB, sql_mode=MSSQL. SEC, CFG and RISK additions (exchange rates, risk groups, group parameters, patterns).
-- Uses sp_ConsultaPatrones (staging/inu.sql) and spLlenaComboProducto (staging/mgt.sql) as they are.

-- Parameters of the alarm patterns (thresholds); their values per risk group live in GRUPOPARAMETRO.
CREATE TABLE PARAMETROPATRON (IdParametro INT PRIMARY KEY, Parametro VARCHAR(100) NOT NULL, IdPatron INT NOT NULL);
-- Risk group of an account (MyAsignaGrupo).
ALTER TABLE CUENTA ADD COLUMN IF NOT EXISTS IdGrupoRiesgo INT;
