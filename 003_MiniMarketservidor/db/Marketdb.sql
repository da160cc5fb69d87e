-- Database Marketdb: the shop data, opened by both programs through Conect.connx (Conectax).
-- MariaDB runs with lower_case_table_names=1: the code names tables in mixed case
-- (Articulos, F_pago, Tickets...), so every table is created in lower case.
--
-- Column order matters: forms bind "SELECT *" to grids and read cells by position, so the
-- columns of each table are listed in the order the code reads them.
-- Columns that the code reads with no DBNull check are NOT NULL with a default.
-- Plain TINYINT (not TINYINT(1)) is used for 0/1 flags: the connector turns TINYINT(1) into
-- Boolean, and CInt(True) is -1, which would break the "= 1" tests in the forms.
--
-- The script can be run again: tables are created only when missing and seed rows are
-- inserted only when missing.

CREATE DATABASE IF NOT EXISTS Marketdb CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE Marketdb;

-- Articles. Grids read cod..aviso as cells 0..12 (Articulo, Promos, Stockmin).
-- id is read only by name (Darticulos.idp_promo); it is INVISIBLE so that SELECT * returns
-- exactly the 13 columns the grids lay out and hide.
CREATE TABLE IF NOT EXISTS articulos (
  cod       VARCHAR(50)   NOT NULL,
  fam       INT           NOT NULL DEFAULT 0,        -- 0 = promo bundle, else familias.Id
  des       VARCHAR(255)  NOT NULL DEFAULT '',
  prov      INT           NOT NULL DEFAULT 0,        -- proveedores.Id
  costo_p   DECIMAL(14,2) NOT NULL DEFAULT 0,        -- pack cost
  can_pack  INT           NOT NULL DEFAULT 0,        -- units per pack
  costo     DECIMAL(14,2) NOT NULL DEFAULT 0,        -- unit cost
  margen    INT           NOT NULL DEFAULT 0,        -- percent
  pvp       DECIMAL(14,2) NOT NULL DEFAULT 0,        -- sale price
  stock     DECIMAL(14,3) NOT NULL DEFAULT 0,        -- weighed sales subtract fractions
  minimo    INT           NOT NULL DEFAULT 0,
  ideal     INT           NOT NULL DEFAULT 0,
  aviso     TINYINT       NOT NULL DEFAULT 0,        -- 1 = list in Stockmin
  id        INT           NOT NULL AUTO_INCREMENT INVISIBLE,
  PRIMARY KEY (id),
  UNIQUE KEY uq_articulos_cod (cod),
  KEY ix_articulos_fam (fam),
  KEY ix_articulos_prov (prov)
) ENGINE=InnoDB;

-- Families. Familias grid: Id, fam, totaliza.
CREATE TABLE IF NOT EXISTS familias (
  Id        INT           NOT NULL AUTO_INCREMENT,
  fam       VARCHAR(100)  NOT NULL DEFAULT '',
  totaliza  TINYINT       NOT NULL DEFAULT 0,        -- 1 = summed in the shift closing
  PRIMARY KEY (Id)
) ENGINE=InnoDB;

-- Suppliers. Proveedores grid reads cells 0..5 as Id, nom, tel, con, cel, com.
CREATE TABLE IF NOT EXISTS proveedores (
  Id        INT           NOT NULL AUTO_INCREMENT,
  nom       VARCHAR(100)  NOT NULL DEFAULT '',
  tel       VARCHAR(100)  NULL DEFAULT '',
  con       VARCHAR(100)  NULL DEFAULT '',
  cel       VARCHAR(100)  NULL DEFAULT '',
  com       VARCHAR(255)  NULL DEFAULT '',
  PRIMARY KEY (Id)
) ENGINE=InnoDB;

-- Customers. Ventas reads cell 3 of "SELECT * FROM clientes" into a Double, so the column at
-- index 3 (hab) must never be NULL. hasta is the credit limit (Dlogin.saldo_cli).
CREATE TABLE IF NOT EXISTS clientes (
  Id        INT           NOT NULL AUTO_INCREMENT,
  nom       VARCHAR(100)  NOT NULL DEFAULT '',
  tel       VARCHAR(50)   NULL DEFAULT '',
  hab       TINYINT       NOT NULL DEFAULT 1,        -- 1 = enabled
  hasta     DECIMAL(14,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (Id)
) ENGINE=InnoDB;

-- Payment methods. Ids 1 to 6 are fixed in Ventas; user methods get Id > 6.
-- Ventas DgvFp reads cells Id, forma, rec.
CREATE TABLE IF NOT EXISTS f_pago (
  Id        INT           NOT NULL AUTO_INCREMENT,
  forma     VARCHAR(50)   NOT NULL DEFAULT '',
  rec       DECIMAL(6,2)  NOT NULL DEFAULT 0,        -- surcharge percent
  PRIMARY KEY (Id)
) ENGINE=InnoDB;

-- Sales. Exactly these 6 columns: "ventas.*, f_pago.forma" puts forma at index 6.
-- idv = vendedor (mback.vendedores.Id); idc = cliente, 0 = none.
CREATE TABLE IF NOT EXISTS ventas (
  Id        INT           NOT NULL AUTO_INCREMENT,
  idv       INT           NOT NULL DEFAULT 0,
  fecha     DATETIME      NOT NULL DEFAULT CURRENT_TIMESTAMP,
  tot       DECIMAL(14,2) NOT NULL DEFAULT 0,
  idfp      INT           NOT NULL DEFAULT 0,
  idc       INT           NOT NULL DEFAULT 0,
  PRIMARY KEY (Id),
  KEY ix_ventas_fecha (fecha),
  KEY ix_ventas_idc (idc)
) ENGINE=InnoDB;

-- Sale lines; same layout as the typed DataSet prod. idv = ventas.Id, idf = familias.Id
-- (999 for the quick-entry buttons).
CREATE TABLE IF NOT EXISTS prod (
  Id        INT           NOT NULL AUTO_INCREMENT,
  idv       INT           NOT NULL DEFAULT 0,
  cod       VARCHAR(50)   NULL DEFAULT '',
  fecha     DATETIME      NOT NULL DEFAULT CURRENT_TIMESTAMP,
  cant      INT           NOT NULL DEFAULT 0,
  des       VARCHAR(255)  NULL DEFAULT '',
  pre       DECIMAL(14,2) NOT NULL DEFAULT 0,
  imp       DECIMAL(14,2) NOT NULL DEFAULT 0,
  idf       INT           NOT NULL DEFAULT 0,
  PRIMARY KEY (Id),
  KEY ix_prod_idv (idv),
  KEY ix_prod_fecha (fecha)
) ENGINE=InnoDB;

-- Payments received per sale. ven = vendedor, idv = ventas.Id, fp = f_pago.Id.
CREATE TABLE IF NOT EXISTS cobros (
  id        INT           NOT NULL AUTO_INCREMENT,
  ven       INT           NOT NULL DEFAULT 0,
  idv       INT           NOT NULL DEFAULT 0,
  fecha     DATETIME      NOT NULL DEFAULT CURRENT_TIMESTAMP,
  fp        INT           NOT NULL DEFAULT 0,
  tot       DECIMAL(14,2) NOT NULL DEFAULT 0,
  PRIMARY KEY (id),
  KEY ix_cobros_fecha (fecha)
) ENGINE=InnoDB;

-- Customer account payments. idc = clientes.Id, idv = vendedor.
CREATE TABLE IF NOT EXISTS pagoscc (
  id        INT           NOT NULL AUTO_INCREMENT,
  idc       INT           NOT NULL DEFAULT 0,
  idv       INT           NOT NULL DEFAULT 0,
  fecha     DATETIME      NOT NULL DEFAULT CURRENT_TIMESTAMP,
  tot       DECIMAL(14,2) NOT NULL DEFAULT 0,
  fp        INT           NOT NULL DEFAULT 0,
  PRIMARY KEY (id),
  KEY ix_pagoscc_idc (idc)
) ENGINE=InnoDB;

-- Cash-out payments. Exactly these 6 columns: "pagos.*, f_pago.forma" puts forma at index 6.
CREATE TABLE IF NOT EXISTS pagos (
  id        INT           NOT NULL AUTO_INCREMENT,
  idv       INT           NOT NULL DEFAULT 0,
  fecha     DATETIME      NOT NULL DEFAULT CURRENT_TIMESTAMP,
  con       VARCHAR(255)  NOT NULL DEFAULT '',
  tot       DECIMAL(14,2) NOT NULL DEFAULT 0,
  fp        INT           NOT NULL DEFAULT 0,
  PRIMARY KEY (id),
  KEY ix_pagos_fecha (fecha)
) ENGINE=InnoDB;

-- Cash withdrawals. Exactly these 7 columns (Retiros_caja, Vendedores read by position).
-- idv = who recorded it, para = vendedor who receives it.
CREATE TABLE IF NOT EXISTS tickets (
  id        INT           NOT NULL AUTO_INCREMENT,
  idv       INT           NOT NULL DEFAULT 0,
  fecha     DATETIME      NOT NULL DEFAULT CURRENT_TIMESTAMP,
  para      INT           NOT NULL DEFAULT 0,
  conc      VARCHAR(255)  NOT NULL DEFAULT '',
  imp       DECIMAL(14,2) NOT NULL DEFAULT 0,
  pag       TINYINT       NOT NULL DEFAULT 0,        -- 1 = paid
  PRIMARY KEY (id)
) ENGINE=InnoDB;

-- Shift closings. Exactly these 6 columns (Cajas adds an unbound column at index 6).
-- desde/hasta are text: Dcierre writes them in the current culture's short date and long
-- time format, which a DATETIME column would reject.
CREATE TABLE IF NOT EXISTS cajas (
  id          INT           NOT NULL AUTO_INCREMENT,
  vendedor    INT           NOT NULL DEFAULT 0,
  desde       VARCHAR(60)   NOT NULL DEFAULT '',
  hasta       VARCHAR(60)   NOT NULL DEFAULT '',
  Venta_total DECIMAL(14,2) NOT NULL DEFAULT 0,
  msg         TEXT          NOT NULL DEFAULT '',
  PRIMARY KEY (id)
) ENGINE=InnoDB;

-- Open sessions. dia is written as 'yyyy-MM-dd HH:mm:ss'.
CREATE TABLE IF NOT EXISTS logueos (
  id        INT           NOT NULL AUTO_INCREMENT,
  idv       INT           NOT NULL DEFAULT 0,
  dia       DATETIME      NOT NULL DEFAULT CURRENT_TIMESTAMP,
  cerrado   TINYINT       NOT NULL DEFAULT 0,
  PRIMARY KEY (id)
) ENGINE=InnoDB;

-- The two quick-entry buttons of Ventas (rows 1 and 2, only ever UPDATEd).
CREATE TABLE IF NOT EXISTS botones (
  Id        INT           NOT NULL,
  txt       VARCHAR(50)   NOT NULL DEFAULT '',
  cod       VARCHAR(50)   NOT NULL DEFAULT '',
  des       VARCHAR(255)  NOT NULL DEFAULT '',
  neg       TINYINT       NOT NULL DEFAULT 0,        -- 1 = negative price allowed
  PRIMARY KEY (Id)
) ENGINE=InnoDB;

-- Shop data, row Id=1 (only ever UPDATEd). Id..ema match the typed DataSet datos.
CREATE TABLE IF NOT EXISTS datos (
  Id        INT           NOT NULL,
  nom       VARCHAR(150)  NOT NULL DEFAULT '',
  dir       VARCHAR(150)  NOT NULL DEFAULT '',
  ciu       VARCHAR(150)  NOT NULL DEFAULT '',
  cat       VARCHAR(150)  NOT NULL DEFAULT '',
  ema       VARCHAR(150)  NOT NULL DEFAULT '',
  txt1      VARCHAR(255)  NULL DEFAULT '',
  txt2      VARCHAR(255)  NULL DEFAULT '',
  txt3      VARCHAR(255)  NULL DEFAULT '',
  PRIMARY KEY (Id)
) ENGINE=InnoDB;

-- User levels (read only; combo in Vendedores).
CREATE TABLE IF NOT EXISTS nivel (
  Id        INT           NOT NULL,
  nivel     VARCHAR(50)   NOT NULL DEFAULT '',
  PRIMARY KEY (Id)
) ENGINE=InnoDB;

-- Promo bundle components. idp = articulos.cod of the bundle, cod = component article.
CREATE TABLE IF NOT EXISTS promo (
  id        INT           NOT NULL AUTO_INCREMENT,
  idp       VARCHAR(50)   NOT NULL DEFAULT '',
  cod       VARCHAR(50)   NOT NULL DEFAULT '',
  can       INT           NOT NULL DEFAULT 0,
  PRIMARY KEY (id),
  KEY ix_promo_idp (idp)
) ENGINE=InnoDB;

-- Seed rows ------------------------------------------------------------------------------

-- Payment methods 1-6 are fixed ids in Ventas (buttons Contado, Cuenta, Mixto, Debito,
-- Mercado Pago, Transferencia). Cerrar matches the name 'Contado' exactly.
INSERT IGNORE INTO f_pago (Id, forma, rec) VALUES
  (1, 'Contado', 0),
  (2, 'Cuenta Corriente', 0),
  (3, 'Mixto', 0),
  (4, 'Debito', 0),
  (5, 'Mercado Pago', 0),
  (6, 'Transferencia', 0);

INSERT IGNORE INTO nivel (Id, nivel) VALUES
  (1, 'Administrador'),
  (2, 'Vendedor');

-- Texts match the default captions of the two buttons in Ventas.
INSERT IGNORE INTO botones (Id, txt, cod, des, neg) VALUES
  (1, 'Varios', 'VARIOS', 'Varios', 0),
  (2, 'Recargas', 'RECARGAS', 'Recargas', 0);

INSERT IGNORE INTO datos (Id, nom, dir, ciu, cat, ema, txt1, txt2, txt3) VALUES
  (1, '', '', '', '', '', '', '', '');
