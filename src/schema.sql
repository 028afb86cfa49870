-- Restaurant database (MariaDB). Every table and column that the built files' SQL uses, and the rows a new
-- install needs. Loaded by .ci/db-setup.sh into `restaurant` (the program) and `restaurant_test` (the tests).
-- Server setting: lower_case_table_names=1.

-- Business day: one row, ddecovi = 10. destadodia 0 = started, 1 = finished; dotros "1c" runs the final tasks.
-- A new install holds yesterday, finished, so its first day can be started on the day of installation.
CREATE TABLE IF NOT EXISTS dailydat (
  ddecovi INT NOT NULL PRIMARY KEY,
  dfecha1 DATE NULL,
  destadodia SMALLINT NOT NULL DEFAULT 0,
  dotros VARCHAR(20) NOT NULL DEFAULT ''
);
INSERT IGNORE INTO dailydat (ddecovi, dfecha1, destadodia, dotros) VALUES (10, CURDATE() - INTERVAL 1 DAY, 1, '');

-- Users (operators and supervisors): login, SHA-256 hex of the password; administrador=1 holds every permission code.
CREATE TABLE IF NOT EXISTS usuarios (
  user VARCHAR(30) NOT NULL PRIMARY KEY,
  clave CHAR(64) NOT NULL,
  administrador TINYINT NOT NULL DEFAULT 0
);
INSERT IGNORE INTO usuarios (user, clave, administrador) VALUES ('admin', SHA2('admin', 256), 1);
-- Permissions: one row per user and granted Seguro/LimitarUsuarios code.
CREATE TABLE IF NOT EXISTS usuarios_permisos (
  user VARCHAR(30) NOT NULL,
  codigo INT NOT NULL,
  PRIMARY KEY (user, codigo)
);
-- Operator shifts per station (nequipo): estado 1 on shift, 2 paused by the day start.
CREATE TABLE IF NOT EXISTS turnos (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  user VARCHAR(30) NOT NULL,
  nequipo VARCHAR(50) NOT NULL,
  inicio DATETIME NOT NULL,
  estado TINYINT NOT NULL DEFAULT 1,
  KEY (nequipo, estado)
);

-- Products: catalogue, prices 1-5, costs, stock in the main place (pexiste) and deposits 1-10, and movement totals (stock.vb, BalStreCon, reports).
CREATE TABLE IF NOT EXISTS productos (
  pcode VARCHAR(30) NOT NULL PRIMARY KEY,
  pdescribe VARCHAR(150) NOT NULL DEFAULT '',
  pdepartamento VARCHAR(80) NOT NULL DEFAULT '',
  pdepaid INT NOT NULL DEFAULT 0,
  plinid INT NOT NULL DEFAULT 0,
  pproid INT NOT NULL DEFAULT 0,
  pproveedor VARCHAR(150) NOT NULL DEFAULT '',
  pmedida VARCHAR(10) NOT NULL DEFAULT 'UNI',
  pmoneydif INT NOT NULL DEFAULT 0,
  ptasac DECIMAL(18,4) NOT NULL DEFAULT 0,
  piva INT NOT NULL DEFAULT 0,
  pventa1 DECIMAL(18,4) NOT NULL DEFAULT 0, pventa2 DECIMAL(18,4) NOT NULL DEFAULT 0, pventa3 DECIMAL(18,4) NOT NULL DEFAULT 0,
  pventa4 DECIMAL(18,4) NOT NULL DEFAULT 0, pventa5 DECIMAL(18,4) NOT NULL DEFAULT 0,
  pporc1 DECIMAL(10,4) NOT NULL DEFAULT 0, pporc2 DECIMAL(10,4) NOT NULL DEFAULT 0, pporc3 DECIMAL(10,4) NOT NULL DEFAULT 0,
  pporc4 DECIMAL(10,4) NOT NULL DEFAULT 0, pporc5 DECIMAL(10,4) NOT NULL DEFAULT 0,
  pcosto DECIMAL(18,4) NOT NULL DEFAULT 0,
  pcostoreal DECIMAL(18,4) NOT NULL DEFAULT 0,
  pgastos DECIMAL(18,4) NOT NULL DEFAULT 0,
  pdesc1 DECIMAL(18,4) NOT NULL DEFAULT 0,
  pcostoinventi DECIMAL(18,4) NOT NULL DEFAULT 0,
  pcostosalen DECIMAL(18,4) NOT NULL DEFAULT 0,
  pinventarioinicial DECIMAL(18,3) NOT NULL DEFAULT 0,
  pexiste DECIMAL(18,3) NOT NULL DEFAULT 0,
  pdeposito1 DECIMAL(18,3) NOT NULL DEFAULT 0, pdeposito2 DECIMAL(18,3) NOT NULL DEFAULT 0, pdeposito3 DECIMAL(18,3) NOT NULL DEFAULT 0,
  pdeposito4 DECIMAL(18,3) NOT NULL DEFAULT 0, pdeposito5 DECIMAL(18,3) NOT NULL DEFAULT 0, pdeposito6 DECIMAL(18,3) NOT NULL DEFAULT 0,
  pdeposito7 DECIMAL(18,3) NOT NULL DEFAULT 0, pdeposito8 DECIMAL(18,3) NOT NULL DEFAULT 0, pdeposito9 DECIMAL(18,3) NOT NULL DEFAULT 0,
  pdeposito10 DECIMAL(18,3) NOT NULL DEFAULT 0,
  pcomprometido DECIMAL(18,3) NOT NULL DEFAULT 0,
  papartado DECIMAL(18,3) NOT NULL DEFAULT 0,
  pproduce DECIMAL(18,3) NOT NULL DEFAULT 0,
  pproducido DECIMAL(18,3) NOT NULL DEFAULT 0,
  ptotalproducido DECIMAL(18,4) NOT NULL DEFAULT 0,
  psalidasx DECIMAL(18,3) NOT NULL DEFAULT 0,
  ptotalsalidas DECIMAL(18,4) NOT NULL DEFAULT 0,
  pentradasx DECIMAL(18,3) NOT NULL DEFAULT 0,
  ptotalentradas DECIMAL(18,4) NOT NULL DEFAULT 0,
  pajustadox DECIMAL(18,3) NOT NULL DEFAULT 0,
  ptotalajustado DECIMAL(18,4) NOT NULL DEFAULT 0,
  phoy DECIMAL(18,3) NOT NULL DEFAULT 0,
  ptotalhoy DECIMAL(18,4) NOT NULL DEFAULT 0,
  pehoy DECIMAL(18,3) NOT NULL DEFAULT 0,
  petotalhoy DECIMAL(18,4) NOT NULL DEFAULT 0,
  pfechav DATE NULL,
  ptrasladoenviado DECIMAL(18,3) NOT NULL DEFAULT 0,
  ptrasladorecibido DECIMAL(18,3) NOT NULL DEFAULT 0
);
-- Services (no stock): cost and sales totals (stock.vb, reports).
CREATE TABLE IF NOT EXISTS servicios (
  scode VARCHAR(30) NOT NULL PRIMARY KEY,
  sdescribe VARCHAR(150) NOT NULL DEFAULT '',
  scosto DECIMAL(18,4) NOT NULL DEFAULT 0,
  ssalidasx DECIMAL(18,3) NOT NULL DEFAULT 0,
  stotalsalidas DECIMAL(18,4) NOT NULL DEFAULT 0,
  shoy DECIMAL(18,3) NOT NULL DEFAULT 0,
  stotalhoy DECIMAL(18,4) NOT NULL DEFAULT 0,
  sehoy DECIMAL(18,3) NOT NULL DEFAULT 0,
  setotalhoy DECIMAL(18,4) NOT NULL DEFAULT 0,
  sfechav DATE NULL
);
-- Departments (and sub-departments) by id: names shown in reports (DevolverDepartayMarcaSTR 0).
CREATE TABLE IF NOT EXISTS departamentos (
  did INT NOT NULL PRIMARY KEY,
  dnombre VARCHAR(80) NOT NULL DEFAULT ''
);
-- Brands by id (DevolverDepartayMarcaSTR 1).
CREATE TABLE IF NOT EXISTS marcas (
  mid INT NOT NULL PRIMARY KEY,
  mnombre VARCHAR(80) NOT NULL DEFAULT ''
);
-- Departments: dtipo 0 department (productos.pdepaid), 1 sub-department (productos.plinid); the Departamentos picker lists one kind.
ALTER TABLE departamentos ADD COLUMN IF NOT EXISTS dtipo TINYINT NOT NULL DEFAULT 0;

-- Suppliers (proveedor screen): identity, contact, bank accounts, credit terms and credit balance per currency (ssaldoa Mone, ssaldob Monex1, ssaldoc Monex2).
CREATE TABLE IF NOT EXISTS proveedores (
  sproid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  scodeint INT NOT NULL DEFAULT 0,
  snombre VARCHAR(150) NOT NULL DEFAULT '',
  srif VARCHAR(30) NOT NULL DEFAULT '',
  sdireccion VARCHAR(250) NOT NULL DEFAULT '',
  stelefono VARCHAR(60) NOT NULL DEFAULT '',
  scorreo VARCHAR(100) NOT NULL DEFAULT '',
  scorreo1 VARCHAR(100) NOT NULL DEFAULT '',
  sobserva VARCHAR(250) NOT NULL DEFAULT '',
  spaginaweb VARCHAR(100) NOT NULL DEFAULT '',
  svendedor VARCHAR(100) NOT NULL DEFAULT '',
  otros VARCHAR(50) NOT NULL DEFAULT '',
  scuenta1 VARCHAR(22) NOT NULL DEFAULT '',
  sbanco1 VARCHAR(70) NOT NULL DEFAULT '',
  scuenta2 VARCHAR(22) NOT NULL DEFAULT '',
  sbanco2 VARCHAR(70) NOT NULL DEFAULT '',
  svarios VARCHAR(100) NOT NULL DEFAULT '',
  sdaycredit INT NOT NULL DEFAULT 0,
  sfrecvisit INT NOT NULL DEFAULT 0,
  sfrecdesp INT NOT NULL DEFAULT 0,
  slasdateped DATE NULL,
  smontorettax DECIMAL(18,4) NOT NULL DEFAULT 0,
  ssaldoa DECIMAL(18,4) NOT NULL DEFAULT 0,
  ssaldob DECIMAL(18,4) NOT NULL DEFAULT 0,
  ssaldoc DECIMAL(18,4) NOT NULL DEFAULT 0,
  sfreemain INT NOT NULL DEFAULT 0,
  KEY (srif)
);
-- Documents payable to suppliers: one row per purchase (lidtipodeuda 1) or expense (2), amounts in the document's currency (lmonedeuda 0/1/2).
CREATE TABLE IF NOT EXISTS deudasupplierlist (
  lyo INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  lidcliente INT NOT NULL DEFAULT 0,
  ldocnumber VARCHAR(30) NOT NULL DEFAULT '',
  lfecha DATE NULL,
  lfechavence DATE NULL,
  ltipodoc TINYINT NOT NULL DEFAULT 0,
  ltotaldeuda DECIMAL(18,4) NOT NULL DEFAULT 0,
  ltotalpagado DECIMAL(18,4) NOT NULL DEFAULT 0,
  lmonedeuda TINYINT NOT NULL DEFAULT 0,
  ltasacambio DECIMAL(18,4) NOT NULL DEFAULT 0,
  lidcaja VARCHAR(50) NOT NULL DEFAULT '',
  lpedidodoc INT NOT NULL DEFAULT 0,
  lidreferencia INT NOT NULL DEFAULT 0,
  lobservaciones VARCHAR(250) NOT NULL DEFAULT '',
  lidtipodeuda TINYINT NOT NULL DEFAULT 1,
  KEY (lidcliente), KEY (lidreferencia)
);
-- Purchases (compraspro): header of each purchase document; buy_conforma 1 = confirmed.
CREATE TABLE IF NOT EXISTS lista_compras (
  buy_codigo INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  buy_fecha DATE NULL,
  buy_numerof VARCHAR(30) NOT NULL DEFAULT '',
  buy_ncontrol VARCHAR(30) NOT NULL DEFAULT '',
  buy_fechavence DATE NULL,
  buy_idprov INT NOT NULL DEFAULT 0,
  buy_conforma TINYINT NOT NULL DEFAULT 0
);
-- Expenses (Gastos): header of each expense document that does not touch stock.
CREATE TABLE IF NOT EXISTS lista_gastos (
  gref INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  gfecha DATE NULL,
  gnumerof VARCHAR(30) NOT NULL DEFAULT '',
  gncontrol VARCHAR(30) NOT NULL DEFAULT '',
  gfechavence DATE NULL,
  gidprov INT NOT NULL DEFAULT 0
);
-- Payments made to suppliers (PagoProveedores): one row per document paid, amount in the document's currency.
CREATE TABLE IF NOT EXISTS pagosproveedores (
  ppid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ppfecha DATE NULL,
  ppidprov INT NOT NULL DEFAULT 0,
  pplyo INT NOT NULL DEFAULT 0,
  ppidtipodeuda TINYINT NOT NULL DEFAULT 0,
  ppidreferencia INT NOT NULL DEFAULT 0,
  ppmonto DECIMAL(18,4) NOT NULL DEFAULT 0,
  ppmoneda TINYINT NOT NULL DEFAULT 0,
  ppforma VARCHAR(30) NOT NULL DEFAULT '',
  ppreferencia VARCHAR(50) NOT NULL DEFAULT '',
  ppoperador VARCHAR(30) NOT NULL DEFAULT '',
  ppestacion VARCHAR(50) NOT NULL DEFAULT '',
  KEY (ppidprov), KEY (pplyo)
);
-- Money in/out documents for a supplier's credit balance (PrepararDocsEgresosNew 'E' raises it, PrepararDocsIngresosNew 'I' lowers it).
CREATE TABLE IF NOT EXISTS docsdineroproveedor (
  ddid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ddtipo CHAR(1) NOT NULL,
  ddfecha DATE NULL,
  ddconcepto VARCHAR(100) NOT NULL DEFAULT '',
  ddidprov INT NOT NULL DEFAULT 0,
  ddrif VARCHAR(30) NOT NULL DEFAULT '',
  ddmonto DECIMAL(18,4) NOT NULL DEFAULT 0,
  ddmoneda TINYINT NOT NULL DEFAULT 0,
  ddtasa DECIMAL(18,4) NOT NULL DEFAULT 0,
  ddoperador VARCHAR(30) NOT NULL DEFAULT '',
  ddestacion VARCHAR(50) NOT NULL DEFAULT ''
);
-- IVA withholdings (retenciones de IVA) by supplier RIF (proveedor, tab "Retenciones Aplicadas").
CREATE TABLE IF NOT EXISTS pivva (
  piid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  pirecibo VARCHAR(30) NOT NULL DEFAULT '', piperiodo VARCHAR(10) NOT NULL DEFAULT '', pifecha DATE NULL,
  pitipoper VARCHAR(5) NOT NULL DEFAULT '', pitipdoc VARCHAR(5) NOT NULL DEFAULT '', pirif VARCHAR(30) NOT NULL DEFAULT '',
  piname VARCHAR(150) NOT NULL DEFAULT '', pindoc VARCHAR(30) NOT NULL DEFAULT '', pinctrl VARCHAR(30) NOT NULL DEFAULT '',
  pinafec VARCHAR(30) NOT NULL DEFAULT '', pitotaltodo DECIMAL(18,4) NOT NULL DEFAULT 0, piexento DECIMAL(18,4) NOT NULL DEFAULT 0,
  pitotbase DECIMAL(18,4) NOT NULL DEFAULT 0, pipralicu DECIMAL(10,4) NOT NULL DEFAULT 0, pitotiva DECIMAL(18,4) NOT NULL DEFAULT 0,
  piprreten DECIMAL(10,4) NOT NULL DEFAULT 0, pitotret DECIMAL(18,4) NOT NULL DEFAULT 0, pinexp VARCHAR(30) NOT NULL DEFAULT '',
  pifecharet DATE NULL, pivinc VARCHAR(30) NOT NULL DEFAULT '', piempty INT NOT NULL DEFAULT 0,
  KEY (pirif)
);
-- ISLR (income tax) withholdings by supplier RIF.
CREATE TABLE IF NOT EXISTS peislr (
  peid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  perecibo VARCHAR(30) NOT NULL DEFAULT '', peperiodo VARCHAR(10) NOT NULL DEFAULT '', pefecha DATE NULL,
  perif VARCHAR(30) NOT NULL DEFAULT '', pename VARCHAR(150) NOT NULL DEFAULT '', pendoc VARCHAR(30) NOT NULL DEFAULT '',
  penctrl VARCHAR(30) NOT NULL DEFAULT '', pecode VARCHAR(10) NOT NULL DEFAULT '', peconcepto VARCHAR(150) NOT NULL DEFAULT '',
  petotope DECIMAL(18,4) NOT NULL DEFAULT 0, peprreten DECIMAL(10,4) NOT NULL DEFAULT 0, petotret DECIMAL(18,4) NOT NULL DEFAULT 0,
  peesite VARCHAR(10) NOT NULL DEFAULT '', peresiden VARCHAR(10) NOT NULL DEFAULT '', pejurid VARCHAR(10) NOT NULL DEFAULT '',
  pefechret DATE NULL, pestatus VARCHAR(10) NOT NULL DEFAULT '', pevinc VARCHAR(30) NOT NULL DEFAULT '',
  pensujeto DECIMAL(18,4) NOT NULL DEFAULT 0, peabonado DECIMAL(18,4) NOT NULL DEFAULT 0, peempty VARCHAR(30) NOT NULL DEFAULT '',
  KEY (perif)
);
-- Municipal withholdings by supplier RIF.
CREATE TABLE IF NOT EXISTS retmcpal (
  peid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  perecibo VARCHAR(30) NOT NULL DEFAULT '', perif VARCHAR(30) NOT NULL DEFAULT '', pename VARCHAR(150) NOT NULL DEFAULT '',
  pefecha DATE NULL, pendoc VARCHAR(30) NOT NULL DEFAULT '', penctrl VARCHAR(30) NOT NULL DEFAULT '',
  peconcepto VARCHAR(150) NOT NULL DEFAULT '', pefechret DATE NULL, petotret DECIMAL(18,4) NOT NULL DEFAULT 0,
  pensujeto DECIMAL(18,4) NOT NULL DEFAULT 0, petotope DECIMAL(18,4) NOT NULL DEFAULT 0, peprreten DECIMAL(10,4) NOT NULL DEFAULT 0,
  KEY (perif)
);
-- Combo (package) components: ccode1 combo, ccode2 component, cporc1 quantity per combo, pdepaid component type (4 = service).
CREATE TABLE IF NOT EXISTS comboss (
  ccode1 VARCHAR(30) NOT NULL,
  ccode2 VARCHAR(30) NOT NULL,
  ccosto DECIMAL(18,4) NOT NULL DEFAULT 0,
  cventa1 DECIMAL(18,4) NOT NULL DEFAULT 0,
  cporc1 DECIMAL(18,3) NOT NULL DEFAULT 0,
  pdepaid INT NOT NULL DEFAULT 0,
  PRIMARY KEY (ccode1, ccode2)
);
-- Stock movement log (stock.vb): mlink 1 out / 0 in, mprser 0 product / 1 service, mexistefinal stock after the movement.
CREATE TABLE IF NOT EXISTS moveproducts (
  mid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  mcode VARCHAR(30) NOT NULL DEFAULT '',
  mdate DATE NULL,
  mdescribe VARCHAR(100) NOT NULL DEFAULT '',
  mdoc VARCHAR(30) NOT NULL DEFAULT '',
  mcantidad DECIMAL(18,3) NOT NULL DEFAULT 0,
  mcosto DECIMAL(18,4) NOT NULL DEFAULT 0,
  mmoney INT NOT NULL DEFAULT 0,
  mlink TINYINT NOT NULL DEFAULT 0,
  mprser TINYINT NOT NULL DEFAULT 0,
  mexistefinal DECIMAL(18,3) NOT NULL DEFAULT 0,
  mdocinternal INT NOT NULL DEFAULT 0,
  KEY (mcode, mdate)
);
-- Transfers sent from a branch to the main location (stock.vb), with the quantity per destination (ts_d0 main place, ts_d1..10 deposits).
CREATE TABLE IF NOT EXISTS trasladomain (
  ts_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  ts_idorder INT NOT NULL DEFAULT 0, ts_dateorder DATE NULL, ts_tipotras TINYINT NOT NULL DEFAULT 0,
  ts_code VARCHAR(30) NOT NULL DEFAULT '', ts_describe VARCHAR(100) NOT NULL DEFAULT '', ts_quanty DECIMAL(18,3) NOT NULL DEFAULT 0,
  ts_costofct DECIMAL(18,4) NOT NULL DEFAULT 0, ts_costodirecto DECIMAL(18,4) NOT NULL DEFAULT 0, ts_costoindirecto DECIMAL(18,4) NOT NULL DEFAULT 0,
  ts_costofull DECIMAL(18,4) NOT NULL DEFAULT 0, ts_ubicfrom INT NOT NULL DEFAULT 0, ts_ubiclocal INT NOT NULL DEFAULT 0,
  ts_lotes VARCHAR(30) NOT NULL DEFAULT '', ts_fechalote DATE NULL, ts_talla INT NOT NULL DEFAULT 0, ts_color INT NOT NULL DEFAULT 0,
  ts_tipodoc INT NOT NULL DEFAULT 0, ts_userfrom VARCHAR(50) NOT NULL DEFAULT '', ts_pcfrom VARCHAR(50) NOT NULL DEFAULT '',
  ts_userlocal VARCHAR(50) NOT NULL DEFAULT '', ts_pclocal VARCHAR(50) NOT NULL DEFAULT '', ts_dateprocess DATE NULL,
  ts_pv1 DECIMAL(18,4) NOT NULL DEFAULT 0, ts_pr1 DECIMAL(10,4) NOT NULL DEFAULT 0, ts_pv2 DECIMAL(18,4) NOT NULL DEFAULT 0, ts_pr2 DECIMAL(10,4) NOT NULL DEFAULT 0,
  ts_pv3 DECIMAL(18,4) NOT NULL DEFAULT 0, ts_pr3 DECIMAL(10,4) NOT NULL DEFAULT 0, ts_pv4 DECIMAL(18,4) NOT NULL DEFAULT 0, ts_pr4 DECIMAL(10,4) NOT NULL DEFAULT 0,
  ts_pv5 DECIMAL(18,4) NOT NULL DEFAULT 0, ts_pr5 DECIMAL(10,4) NOT NULL DEFAULT 0, ts_moneda TINYINT NOT NULL DEFAULT 0,
  ts_d0 DECIMAL(18,3) NOT NULL DEFAULT 0, ts_d1 DECIMAL(18,3) NOT NULL DEFAULT 0, ts_d2 DECIMAL(18,3) NOT NULL DEFAULT 0, ts_d3 DECIMAL(18,3) NOT NULL DEFAULT 0,
  ts_d4 DECIMAL(18,3) NOT NULL DEFAULT 0, ts_d5 DECIMAL(18,3) NOT NULL DEFAULT 0, ts_d6 DECIMAL(18,3) NOT NULL DEFAULT 0, ts_d7 DECIMAL(18,3) NOT NULL DEFAULT 0,
  ts_d8 DECIMAL(18,3) NOT NULL DEFAULT 0, ts_d9 DECIMAL(18,3) NOT NULL DEFAULT 0, ts_d10 DECIMAL(18,3) NOT NULL DEFAULT 0, ts_fail DECIMAL(18,3) NOT NULL DEFAULT 0,
  KEY (ts_idorder, ts_code)
);

-- Sale documents (FCT, NDB, NCD, NTE, COB, PAG, ADM): amounts in the local currency, rates fameri/fempty2, due date fvence; fdetallepago = SHA-256 hex of "fpedid_ftotal" (ftotal as stored, "." decimals), checked by RventasNew.
CREATE TABLE IF NOT EXISTS ventas (
  fid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  fdate DATE NOT NULL,
  fhora VARCHAR(15) NOT NULL DEFAULT '',
  ftipo VARCHAR(3) NOT NULL,
  fpedid INT NOT NULL,
  fnumero VARCHAR(20) NOT NULL DEFAULT '',
  fclienten VARCHAR(150) NOT NULL DEFAULT '',
  fclienterif VARCHAR(30) NOT NULL DEFAULT '',
  fclientedir VARCHAR(250) NOT NULL DEFAULT '',
  fcondicion VARCHAR(10) NOT NULL DEFAULT 'CONTADO',
  fvence DATE NULL,
  ftotal DECIMAL(18,2) NOT NULL DEFAULT 0,
  fequipo VARCHAR(50) NOT NULL DEFAULT '',
  fuser VARCHAR(30) NOT NULL DEFAULT '',
  fbase1 DECIMAL(18,2) NOT NULL DEFAULT 0, fbase2 DECIMAL(18,2) NOT NULL DEFAULT 0,
  fbase3 DECIMAL(18,2) NOT NULL DEFAULT 0, fbase4 DECIMAL(18,2) NOT NULL DEFAULT 0,
  fexento DECIMAL(18,2) NOT NULL DEFAULT 0,
  fiva1 DECIMAL(18,2) NOT NULL DEFAULT 0, fiva2 DECIMAL(18,2) NOT NULL DEFAULT 0, fiva3 DECIMAL(18,2) NOT NULL DEFAULT 0,
  fbase1t DECIMAL(18,2) NOT NULL DEFAULT 0,
  fotrimp DECIMAL(18,2) NOT NULL DEFAULT 0,
  fcostot DECIMAL(18,2) NOT NULL DEFAULT 0,
  fpco DECIMAL(18,2) NOT NULL DEFAULT 0,
  fcobros DECIMAL(18,2) NOT NULL DEFAULT 0,
  fretiva DECIMAL(18,2) NOT NULL DEFAULT 0,
  frecargo DECIMAL(18,2) NOT NULL DEFAULT 0,
  fbase3t DECIMAL(18,2) NOT NULL DEFAULT 0,
  facumul DECIMAL(18,2) NOT NULL DEFAULT 0,
  fpropina2 DECIMAL(18,2) NOT NULL DEFAULT 0,
  fvende VARCHAR(60) NOT NULL DEFAULT '',
  fmensaje VARCHAR(250) NOT NULL DEFAULT '',
  ftransporte VARCHAR(20) NOT NULL DEFAULT '',
  fuuid VARCHAR(80) NOT NULL DEFAULT '',
  fche VARCHAR(10) NOT NULL DEFAULT '0',
  fameri DECIMAL(18,4) NOT NULL DEFAULT 0,
  fempty2 DECIMAL(18,4) NOT NULL DEFAULT 0,
  fempty3 VARCHAR(20) NOT NULL DEFAULT '',
  fpdesc DECIMAL(10,2) NOT NULL DEFAULT 0,
  fdescuento DECIMAL(18,2) NOT NULL DEFAULT 0,
  fespec DECIMAL(18,2) NOT NULL DEFAULT 0,
  fdetallepago VARCHAR(128) NOT NULL DEFAULT '',
  KEY (fdate), KEY (fpedid)
);
-- Lines of each sale document: dv_freenow 1 = return (NCD) lines, dv_dctos = % discount, dv_cce = product type.
CREATE TABLE IF NOT EXISTS docventas (
  dv_id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  dv_idpedido INT NOT NULL,
  dv_freenow TINYINT NOT NULL DEFAULT 0,
  dv_dateseals DATE NOT NULL,
  dv_qty DECIMAL(18,3) NOT NULL DEFAULT 0,
  dv_code VARCHAR(30) NOT NULL DEFAULT '',
  dv_details VARCHAR(150) NOT NULL DEFAULT '',
  dv_priceunit DECIMAL(18,4) NOT NULL DEFAULT 0,
  dv_taxid INT NOT NULL DEFAULT 0,
  dv_taxvalue DECIMAL(10,2) NOT NULL DEFAULT 0,
  dv_medida INT NOT NULL DEFAULT 0,
  dv_iddeparta INT NOT NULL DEFAULT 0,
  dv_idsupdep INT NOT NULL DEFAULT 0,
  dv_costo DECIMAL(18,4) NOT NULL DEFAULT 0,
  dv_dctos DECIMAL(10,2) NOT NULL DEFAULT 0,
  dv_cce INT NOT NULL DEFAULT 0,
  KEY (dv_idpedido, dv_dateseals)
);
-- Payment lines of each document (stipodoc as dv_freenow): amounts A (local) and B (other currency), rate, reference; sdebehaber 1 = credit entry.
CREATE TABLE IF NOT EXISTS ispagos (
  sid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  sidped INT NOT NULL,
  stipodoc TINYINT NOT NULL DEFAULT 0,
  sdeta VARCHAR(100) NOT NULL DEFAULT '',
  smoneda INT NOT NULL DEFAULT 0,
  smontoa DECIMAL(18,2) NOT NULL DEFAULT 0,
  smontob DECIMAL(18,2) NOT NULL DEFAULT 0,
  stcambio DECIMAL(18,4) NOT NULL DEFAULT 0,
  sref VARCHAR(60) NOT NULL DEFAULT '',
  sbanco VARCHAR(60) NOT NULL DEFAULT '',
  stipopago TINYINT UNSIGNED NOT NULL DEFAULT 0,
  sdatepay DATE NULL,
  sdebehaber TINYINT(1) NOT NULL DEFAULT 0,
  KEY (sidped, stipodoc)
);
-- Stations (cash registers) by name.
CREATE TABLE IF NOT EXISTS stations (
  nequipo VARCHAR(50) NOT NULL PRIMARY KEY
);
-- Waiters/sellers (ventas.fvende holds vnombre).
CREATE TABLE IF NOT EXISTS mesoneros (
  vid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  vnombre VARCHAR(60) NOT NULL DEFAULT ''
);
-- Security notices of the day (ReportsAll.Inf_Seguridad): who, where and what.
CREATE TABLE IF NOT EXISTS seguridad (
  sgid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  sgfecha DATE NOT NULL,
  sghora VARCHAR(15) NOT NULL DEFAULT '',
  sguser VARCHAR(30) NOT NULL DEFAULT '',
  sgequipo VARCHAR(50) NOT NULL DEFAULT '',
  sgdescribe VARCHAR(250) NOT NULL DEFAULT ''
);
-- Till counts per operator and day: the x21 (totals) and x22 (banknotes) lines of ReportsAll.GetUserCuadreCaja.
CREATE TABLE IF NOT EXISTS cuadrecaja (
  cuser VARCHAR(30) NOT NULL,
  cfecha DATE NOT NULL,
  cdatos TEXT NOT NULL,
  PRIMARY KEY (cuser, cfecha)
);
-- Minimum stock of a product (ReportsAll.Rep_Product_VenceAgota_list).
ALTER TABLE productos ADD COLUMN IF NOT EXISTS pminimo DECIMAL(18,3) NOT NULL DEFAULT 0;

-- Database version levels (VerificarVerDB needs at least one row; setup's support tab rolls levels back).
CREATE TABLE IF NOT EXISTS versiondb (
  nversion INT NOT NULL PRIMARY KEY,
  vfecha DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP
);
INSERT IGNORE INTO versiondb (nversion) VALUES (1);
-- Main settings ("tabla principal"): one row, idconf = 1; each column is the global of the same name (CargarSetupValues).
CREATE TABLE IF NOT EXISTS configuracion (
  idconf INT NOT NULL PRIMARY KEY,
  rifempresa VARCHAR(20) NOT NULL DEFAULT '',
  nombreempresa VARCHAR(150) NOT NULL DEFAULT '',
  fantasia VARCHAR(150) NOT NULL DEFAULT '',
  dirempresa VARCHAR(250) NOT NULL DEFAULT '',
  idpais VARCHAR(10) NOT NULL DEFAULT 'RIF',
  ivapais VARCHAR(10) NOT NULL DEFAULT 'IVA',
  mycodecountry INT NOT NULL DEFAULT 862,
  mesoneroname VARCHAR(30) NOT NULL DEFAULT 'Mesonero',
  dectot INT NOT NULL DEFAULT 2,
  cuentasendivisasshort SMALLINT NOT NULL DEFAULT 0,
  sitasacambioxprod TINYINT(1) NOT NULL DEFAULT 0,
  pvpenotramoneda TINYINT(1) NOT NULL DEFAULT 0,
  yesiva TINYINT(1) NOT NULL DEFAULT 1,
  iscontribuyente TINYINT(1) NOT NULL DEFAULT 1,
  isagenteretiva TINYINT(1) NOT NULL DEFAULT 0,
  loclallsystesms TINYINT(1) NOT NULL DEFAULT 0,
  sucuryes INT NOT NULL DEFAULT 0,
  claveendday TINYINT(1) NOT NULL DEFAULT 1,
  impfindia TINYINT(1) NOT NULL DEFAULT 0,
  envmail TINYINT(1) NOT NULL DEFAULT 0,
  envmail1 TINYINT(1) NOT NULL DEFAULT 0,
  envmail2 TINYINT(1) NOT NULL DEFAULT 0,
  paramemailsends VARCHAR(20) NOT NULL DEFAULT '1111111',
  hbaldesglose TINYINT(1) NOT NULL DEFAULT 0,
  hcodibool TINYINT(1) NOT NULL DEFAULT 0,
  tiendavirtualyes TINYINT(1) NOT NULL DEFAULT 0,
  parkcrlmdl TINYINT(1) NOT NULL DEFAULT 0,
  modvpos INT NOT NULL DEFAULT 0,
  usingdiginvoice TINYINT(1) NOT NULL DEFAULT 0,
  vendersinexiste TINYINT(1) NOT NULL DEFAULT 1,
  permitente TINYINT(1) NOT NULL DEFAULT 0,
  obligames TINYINT(1) NOT NULL DEFAULT 0,
  lovenden TINYINT(1) NOT NULL DEFAULT 0,
  comandassoloalfacturar TINYINT(1) NOT NULL DEFAULT 0,
  ilimitecredit INT NOT NULL DEFAULT 0,
  mdescu TINYINT(1) NOT NULL DEFAULT 0,
  max_des DECIMAL(8,2) NOT NULL DEFAULT 0,
  maxmesas INT NOT NULL DEFAULT 20,
  maxbarras INT NOT NULL DEFAULT 10,
  yesmes TINYINT(1) NOT NULL DEFAULT 1,
  yesbar TINYINT(1) NOT NULL DEFAULT 1,
  yesdeliv TINYINT(1) NOT NULL DEFAULT 1,
  yescupon TINYINT(1) NOT NULL DEFAULT 0,
  yesvpos TINYINT(1) NOT NULL DEFAULT 0,
  losmedioscobros VARCHAR(20) NOT NULL DEFAULT '111111111111',
  mycolordordabex INT NOT NULL DEFAULT -12156236
);
INSERT IGNORE INTO configuracion (idconf, rifempresa, nombreempresa, fantasia) VALUES (1, 'J-00000000-0', 'MI EMPRESA', 'MI EMPRESA');
-- Currencies: 0 local (Mone), 1 and 2 foreign (Monex1, Monex2); rates in local units per unit, for collecting and internal (prices, reports); 0 = not set.
CREATE TABLE IF NOT EXISTS monedas (
  idmoneda TINYINT NOT NULL PRIMARY KEY,
  mnombre VARCHAR(20) NOT NULL DEFAULT '',
  mcambiocobro DECIMAL(18,4) NOT NULL DEFAULT 0,
  mcambiointerno DECIMAL(18,4) NOT NULL DEFAULT 0
);
INSERT IGNORE INTO monedas (idmoneda, mnombre, mcambiocobro, mcambiointerno) VALUES (0, 'Bs.', 1, 1), (1, 'USD', 0, 0), (2, 'EUR', 0, 0);
-- Taxes by id (DevTaxNameSTR): name and current percentage; 1-3 are Iva1-Iva3, 4 is OtrImpuesto/Iva4.
CREATE TABLE IF NOT EXISTS impuestos (
  idimpuesto TINYINT NOT NULL PRIMARY KEY,
  inombre VARCHAR(30) NOT NULL DEFAULT '',
  ivalor DECIMAL(8,2) NOT NULL DEFAULT 0
);
INSERT IGNORE INTO impuestos (idimpuesto, inombre, ivalor) VALUES (0, 'Exento', 0), (1, 'General', 16), (2, 'Reducido', 8), (3, 'Adicional', 31), (4, 'Sobretasa', 0), (5, 'G16 Sobre', 16);
-- Document series: last number used and the highest allowed (a factura, b nota de crédito, c nota de débito, d nota de entrega / guía).
CREATE TABLE IF NOT EXISTS correlativos (
  letra CHAR(1) NOT NULL PRIMARY KEY,
  cnombre VARCHAR(40) NOT NULL DEFAULT '',
  cnumero BIGINT NOT NULL DEFAULT 0,
  climite BIGINT NOT NULL DEFAULT 99999999
);
INSERT IGNORE INTO correlativos (letra, cnombre) VALUES ('a', 'Factura'), ('b', 'Nota de Crédito'), ('c', 'Nota de Débito'), ('d', 'Nota de Entrega / Guía de Despacho');
-- This station's settings (CONF_LOCAL_Open): invoice printer, display/drawer/scale ports and models, backups, several copies allowed.
ALTER TABLE stations ADD COLUMN IF NOT EXISTS impfact VARCHAR(100) NOT NULL DEFAULT '';
ALTER TABLE stations ADD COLUMN IF NOT EXISTS dispuerto VARCHAR(50) NOT NULL DEFAULT '';
ALTER TABLE stations ADD COLUMN IF NOT EXISTS distipo VARCHAR(50) NOT NULL DEFAULT '';
ALTER TABLE stations ADD COLUMN IF NOT EXISTS gavpuerto VARCHAR(50) NOT NULL DEFAULT '';
ALTER TABLE stations ADD COLUMN IF NOT EXISTS gavtipo VARCHAR(50) NOT NULL DEFAULT '';
ALTER TABLE stations ADD COLUMN IF NOT EXISTS balpuerto VARCHAR(50) NOT NULL DEFAULT '';
ALTER TABLE stations ADD COLUMN IF NOT EXISTS baltipo VARCHAR(50) NOT NULL DEFAULT '';
ALTER TABLE stations ADD COLUMN IF NOT EXISTS rutabackup VARCHAR(255) NOT NULL DEFAULT '';
ALTER TABLE stations ADD COLUMN IF NOT EXISTS nbackyeshere1 TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE stations ADD COLUMN IF NOT EXISTS nbackfullyeshere1 TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE stations ADD COLUMN IF NOT EXISTS nbacktimecomp TINYINT UNSIGNED NOT NULL DEFAULT 23;
ALTER TABLE stations ADD COLUMN IF NOT EXISTS nroinstancias TINYINT(1) NOT NULL DEFAULT 0;
-- Brand id and classification of a product (RellenarDatosProducto, movement by brand/classification).
ALTER TABLE productos ADD COLUMN IF NOT EXISTS pmarcaid INT NOT NULL DEFAULT 0;
ALTER TABLE productos ADD COLUMN IF NOT EXISTS pclasifica VARCHAR(60) NOT NULL DEFAULT '';
-- configuracion.yesvpos is compared as a number (Pagos: YesVpos > 0), so it holds 0/1 as INT.
ALTER TABLE configuracion MODIFY COLUMN yesvpos INT NOT NULL DEFAULT 0;
-- This station's fiscal printer link (FisPuerto: COMx, USB or IP; FisIP host:port; FisPuertoAbierto keeps it open), for CONF_LOCAL_Open and setup.
ALTER TABLE stations ADD COLUMN IF NOT EXISTS fispuerto VARCHAR(50) NOT NULL DEFAULT '';
ALTER TABLE stations ADD COLUMN IF NOT EXISTS fisip VARCHAR(100) NOT NULL DEFAULT '';
ALTER TABLE stations ADD COLUMN IF NOT EXISTS fisabierto TINYINT(1) NOT NULL DEFAULT 0;
-- This station's options (setup's Configuración Local, CONF_LOCAL_Open): may start and end the day, picks the company at start,
-- shows the notices at start, requires the control number.
ALTER TABLE stations ADD COLUMN IF NOT EXISTS clavebeginday TINYINT(1) NOT NULL DEFAULT 1;
ALTER TABLE stations ADD COLUMN IF NOT EXISTS startempresa TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE stations ADD COLUMN IF NOT EXISTS notaliniciar TINYINT(1) NOT NULL DEFAULT 1;
ALTER TABLE stations ADD COLUMN IF NOT EXISTS exigecontroln TINYINT(1) NOT NULL DEFAULT 0;

-- Reports of a period left behind at day start (modoperaciones): key "MM-yyyy" or "dd-MM-yyyy", report, mode, rows as tab-separated text.
CREATE TABLE IF NOT EXISTS informes (
  clave VARCHAR(10) NOT NULL,
  informe VARCHAR(40) NOT NULL,
  modo INT NOT NULL DEFAULT 0,
  generado DATETIME NULL,
  contenido MEDIUMTEXT,
  PRIMARY KEY (clave, informe, modo)
);

-- Customers of the sales documents (Pagos, ListaClientes): identity, contact, credit limit, opening debt, credit balances per currency (a Mone, b Monex1, c Monex2), purchases, taxpayer codes.
CREATE TABLE IF NOT EXISTS clientes (
  cid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  crif VARCHAR(30) NOT NULL DEFAULT '', cnombre VARCHAR(150) NOT NULL DEFAULT '', cdireccion VARCHAR(250) NOT NULL DEFAULT '',
  cciudad VARCHAR(60) NOT NULL DEFAULT '', cestado VARCHAR(60) NOT NULL DEFAULT '', ctelefono VARCHAR(60) NOT NULL DEFAULT '',
  cemail VARCHAR(100) NOT NULL DEFAULT '', ccontacto VARCHAR(100) NOT NULL DEFAULT '', cactivo TINYINT NOT NULL DEFAULT 1,
  climite DECIMAL(18,2) NOT NULL DEFAULT 0, cobserva VARCHAR(250) NOT NULL DEFAULT '', cdeuda DECIMAL(18,2) NOT NULL DEFAULT 0,
  csaldoa DECIMAL(18,2) NOT NULL DEFAULT 0, csaldob DECIMAL(18,2) NOT NULL DEFAULT 0, csaldoc DECIMAL(18,2) NOT NULL DEFAULT 0,
  ctelefono2 VARCHAR(60) NOT NULL DEFAULT '', ccelular VARCHAR(60) NOT NULL DEFAULT '', cfax VARCHAR(60) NOT NULL DEFAULT '',
  cweb VARCHAR(100) NOT NULL DEFAULT '', czona VARCHAR(60) NOT NULL DEFAULT '', cdiascredito INT NOT NULL DEFAULT 0,
  cmembresia VARCHAR(30) NOT NULL DEFAULT '0', cdescuento DECIMAL(10,2) NOT NULL DEFAULT 0, ctipoprecio INT NOT NULL DEFAULT 0,
  ccompras DECIMAL(18,2) NOT NULL DEFAULT 0, cultimacompra DECIMAL(18,2) NOT NULL DEFAULT 0, cfechaulcompra DATE NULL,
  cpuntos DECIMAL(18,2) NOT NULL DEFAULT 0, cvendedor INT NOT NULL DEFAULT 0, cgrupo INT NOT NULL DEFAULT 0, cretencion DECIMAL(10,2) NOT NULL DEFAULT 0,
  cfechanac VARCHAR(10) NOT NULL DEFAULT '', creferido VARCHAR(100) NOT NULL DEFAULT '', cnotas VARCHAR(250) NOT NULL DEFAULT '',
  ccontribuye INT NOT NULL DEFAULT 0, cidentifica INT NOT NULL DEFAULT 0, cjuridico INT NOT NULL DEFAULT 0,
  cextradatos VARCHAR(250) NOT NULL DEFAULT '', cotros VARCHAR(100) NOT NULL DEFAULT '',
  KEY (crif), KEY (cmembresia)
);
-- Control number of a sale document (Pagos, when exigecontrolN without a fiscal printer).
ALTER TABLE ventas ADD COLUMN IF NOT EXISTS fncontrol VARCHAR(20) NOT NULL DEFAULT '';

-- Open places (tables, bars...) and their state, read by the notices page: ncuenta 1 occupied, 2 leaving, 3 reserved, other free; ntipoi = DevTiposPuestosINT.
CREATE TABLE IF NOT EXISTS npide (
  nmesa INT NOT NULL,
  ntipoi INT NOT NULL DEFAULT 0,
  ncuenta INT NOT NULL DEFAULT 0,
  PRIMARY KEY (ntipoi, nmesa)
);
-- When the place's account was opened (PeriodoDeVidaPuestosToLock: open more than 48 hours).
ALTER TABLE npide ADD COLUMN IF NOT EXISTS nabierta DATETIME NULL;
-- Day statistics (ModMain.Get_GlobalEstadisticoGlobalProcesosyAcciones), one row per day, columns in report-field order 0-27: places opened and closed per type 0-3, closed amount, returns per type and amount, kitchen orders sent/voided, bill previews printed/on screen, invoices, credit and debit notes (count, amount); ehash = SHA-256 hex of CStr(fields 8+9+10+12+14+16+18+20+22), set when the day closes.
CREATE TABLE IF NOT EXISTS estadisticas (
  efecha DATE NOT NULL PRIMARY KEY,
  e_abre0 INT NOT NULL DEFAULT 0, e_abre1 INT NOT NULL DEFAULT 0, e_abre2 INT NOT NULL DEFAULT 0, e_abre3 INT NOT NULL DEFAULT 0,
  e_cierra0 INT NOT NULL DEFAULT 0, e_cierra1 INT NOT NULL DEFAULT 0, e_cierra2 INT NOT NULL DEFAULT 0, e_cierra3 INT NOT NULL DEFAULT 0,
  e_montocierra DECIMAL(18,2) NOT NULL DEFAULT 0,
  e_devol0 INT NOT NULL DEFAULT 0, e_devol1 INT NOT NULL DEFAULT 0, e_devol2 INT NOT NULL DEFAULT 0, e_devol3 INT NOT NULL DEFAULT 0,
  e_montodevol DECIMAL(18,2) NOT NULL DEFAULT 0,
  e_comandas INT NOT NULL DEFAULT 0, e_montocomandas DECIMAL(18,2) NOT NULL DEFAULT 0,
  e_comandasanul INT NOT NULL DEFAULT 0, e_montocomandasanul DECIMAL(18,2) NOT NULL DEFAULT 0,
  e_cortesimp INT NOT NULL DEFAULT 0, e_montocortesimp DECIMAL(18,2) NOT NULL DEFAULT 0,
  e_cortespant INT NOT NULL DEFAULT 0, e_montocortespant DECIMAL(18,2) NOT NULL DEFAULT 0,
  e_facturas INT NOT NULL DEFAULT 0, e_montofacturas DECIMAL(18,2) NOT NULL DEFAULT 0,
  e_ncredito INT NOT NULL DEFAULT 0, e_montoncredito DECIMAL(18,2) NOT NULL DEFAULT 0,
  e_ndebito INT NOT NULL DEFAULT 0, e_montondebito DECIMAL(18,2) NOT NULL DEFAULT 0,
  ehash VARCHAR(64) NOT NULL DEFAULT ''
);
-- Outgoing mail server of setup's Internet tab (globals MailServidor, MailPuerto, MailUsuario, MailClave, MailSSL, MailPara); the account is also the sender (MailDe).
ALTER TABLE configuracion ADD COLUMN IF NOT EXISTS mailservidor VARCHAR(100) NOT NULL DEFAULT 'smtp.live.com';
ALTER TABLE configuracion ADD COLUMN IF NOT EXISTS mailpuerto INT NOT NULL DEFAULT 587;
ALTER TABLE configuracion ADD COLUMN IF NOT EXISTS mailusuario VARCHAR(100) NOT NULL DEFAULT '';
ALTER TABLE configuracion ADD COLUMN IF NOT EXISTS mailclave VARCHAR(100) NOT NULL DEFAULT '';
ALTER TABLE configuracion ADD COLUMN IF NOT EXISTS mailssl TINYINT(1) NOT NULL DEFAULT 0;
ALTER TABLE configuracion ADD COLUMN IF NOT EXISTS mailpara VARCHAR(250) NOT NULL DEFAULT '';
