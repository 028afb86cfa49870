-- Restaurant database (MariaDB). Every table and column that the built files' SQL uses, and the rows a new
-- install needs. Loaded by .ci/db-setup.sh into `restaurant` (the program) and `restaurant_test` (the tests).
-- Server setting: lower_case_table_names=1.

-- Business day: one row, ddecovi = 10. destadodia 0 = started, 1 = finished; dotros "1c" runs the final tasks.
CREATE TABLE IF NOT EXISTS dailydat (
  ddecovi INT NOT NULL PRIMARY KEY,
  dfecha1 DATE NULL,
  destadodia SMALLINT NOT NULL DEFAULT 0,
  dotros VARCHAR(20) NOT NULL DEFAULT ''
);
INSERT IGNORE INTO dailydat (ddecovi, dfecha1, destadodia, dotros) VALUES (10, CURDATE(), 1, '');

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
