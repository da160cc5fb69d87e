-- Database mback: users, licence state, registered PCs and settings, opened by both programs
-- through Conect.conn (Conecta).
-- MariaDB runs with lower_case_table_names=1: the code names some tables in mixed case
-- (Vendedores, Mp_Cajas), so every table is created in lower case.
--
-- Columns "enc" hold text made by Funciones.Cifrar (Base64, at least 88 characters for any
-- non-empty value, different on every call); Cifrar("") is "" and Descifrar("") is "".
-- Columns that the code reads with no DBNull check are NOT NULL with a default.
--
-- The script can be run again: tables are created only when missing and seed rows are
-- inserted only when missing.

CREATE DATABASE IF NOT EXISTS mback CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE mback;

-- Users. Exactly these 9 columns (Vendedores grid reads cells 0..8).
-- passw is plain text compared in the login query; the binary collation makes that
-- comparison case-sensitive. nivel = Marketdb.nivel.Id (1 Administrador, 2 Vendedor).
CREATE TABLE IF NOT EXISTS vendedores (
  Id        INT           NOT NULL AUTO_INCREMENT,
  nom       VARCHAR(100)  NOT NULL DEFAULT '',
  tel       VARCHAR(100)  NULL DEFAULT '',
  dir       VARCHAR(100)  NULL DEFAULT '',
  ciu       VARCHAR(100)  NULL DEFAULT '',
  ema       VARCHAR(100)  NULL DEFAULT '',
  usua      VARCHAR(50)   NOT NULL DEFAULT '',
  passw     VARCHAR(100)  CHARACTER SET utf8mb4 COLLATE utf8mb4_bin NOT NULL DEFAULT '',
  nivel     INT           NOT NULL DEFAULT 2,
  PRIMARY KEY (Id),
  KEY ix_vendedores_usua (usua)
) ENGINE=InnoDB;

-- Licence state, row id=1 (only ever UPDATEd). All enc except logo:
--   hilo = version, vaso = number of PCs allowed, canasto = 0 demo / 1 final,
--   paquete = 1 to e-mail the shift report, caja = opening cash, fin = counter,
--   lucky = serial or activation token (can be several KB once enc),
--   metro = expiry date "dd/MM/yyyy", arbol = key.
-- lice and final are written only by Dlicencia.lic_num.
CREATE TABLE IF NOT EXISTS maceta (
  id        INT           NOT NULL,
  hilo      TEXT          NULL,
  vaso      TEXT          NULL,
  canasto   TEXT          NULL,
  paquete   TEXT          NULL,
  caja      TEXT          NULL,
  fin       TEXT          NULL,
  lucky     MEDIUMTEXT    NULL,
  metro     TEXT          NULL,
  arbol     TEXT          NULL,
  logo      LONGBLOB      NULL,                      -- PNG bytes
  lice      TEXT          NULL,
  final     TEXT          NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB;

-- Registered PCs (all enc): grano = CPU ProcessorID, river = computer name,
-- muni = "1" enabled / "0" disabled, mozo = "1" server / "0" terminal.
-- Column order id, grano, river, muni, mozo (Equipos reads cells 0..4).
CREATE TABLE IF NOT EXISTS nucleo (
  id        INT           NOT NULL AUTO_INCREMENT,
  grano     TEXT          NULL,
  river     TEXT          NULL,
  muni      TEXT          NULL,
  mozo      TEXT          NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB;

-- Offline-validation counter (enc). Kept to one row by DELETE + INSERT.
CREATE TABLE IF NOT EXISTS intentos (
  intentos  TEXT          NULL,
  fecha     TEXT          NULL
) ENGINE=InnoDB;

-- Scale settings, row Id=1 (only ever UPDATEd; Ajustes saves only if it hits the row).
CREATE TABLE IF NOT EXISTS licencia (
  Id        INT           NOT NULL,
  blz       INT           NOT NULL DEFAULT 0,
  pre       INT           NULL,
  PRIMARY KEY (Id)
) ENGINE=InnoDB;

-- SMTP account for the shift report, row id=1, plain text.
CREATE TABLE IF NOT EXISTS config (
  id        INT           NOT NULL,
  cuenta    VARCHAR(150)  NOT NULL DEFAULT '',
  pass      VARCHAR(150)  NOT NULL DEFAULT '',
  port      INT           NOT NULL DEFAULT 0,
  host      VARCHAR(150)  NOT NULL DEFAULT '',
  PRIMARY KEY (id)
) ENGINE=InnoDB;

-- Electronic invoice settings, row id=1, all enc.
CREATE TABLE IF NOT EXISTS afip (
  id        INT           NOT NULL,
  cert      TEXT          NULL,
  pass      TEXT          NULL,
  ser       TEXT          NULL,
  cuit      TEXT          NULL,
  pven      TEXT          NULL,
  tipocbte  TEXT          NULL,
  conc      TEXT          NULL,
  PRIMARY KEY (id)
) ENGINE=InnoDB;

-- Mercado Pago account, row id=1. ModoTest is read with CBool.
CREATE TABLE IF NOT EXISTS mp_config (
  id           INT          NOT NULL,
  AccessToken  TEXT         NULL,
  UserID       VARCHAR(50)  NULL DEFAULT '',
  ClientSecret VARCHAR(255) NULL DEFAULT '',
  ModoTest     TINYINT(1)   NOT NULL DEFAULT 1,
  PRIMARY KEY (id)
) ENGINE=InnoDB;

-- Mercado Pago registers. Mp_config grid reads cells 0..5 in this order.
CREATE TABLE IF NOT EXISTS mp_cajas (
  id              INT          NOT NULL AUTO_INCREMENT,
  Nombre_Caja     VARCHAR(255) NOT NULL DEFAULT '',
  POS_ID          VARCHAR(255) NOT NULL DEFAULT '',
  SucursalID      VARCHAR(255) NOT NULL DEFAULT '',
  ExternalIDCaja  VARCHAR(255) NOT NULL DEFAULT '',
  QR_Fijo_Link    VARCHAR(255) NOT NULL DEFAULT '',
  PRIMARY KEY (id)
) ENGINE=InnoDB;

-- Register used by each computer (equipo = computer name, caja = Nombre_Caja text).
-- The code only UPDATEs and SELECTs this table.
CREATE TABLE IF NOT EXISTS mp_equipos_cajas (
  id        INT           NOT NULL AUTO_INCREMENT,
  equipo    VARCHAR(64)   NULL DEFAULT '',
  caja      VARCHAR(255)  NULL DEFAULT '',
  PRIMARY KEY (id),
  KEY ix_mp_equipos_cajas_equipo (equipo)
) ENGINE=InnoDB;

-- Seed rows ------------------------------------------------------------------------------

-- First administrator. '1234' is the password the code gives new users and resets to.
INSERT IGNORE INTO vendedores (Id, nom, tel, dir, ciu, ema, usua, passw, nivel) VALUES
  (1, 'Administrador', '', '', '', '', 'admin', '1234', 1);

-- Licence row, each value made by the program's own Funciones.Cifrar under the default
-- MM_AES_KEY (MiniMarket-local-key): hilo "3.501" (version), vaso "3" (PCs allowed: the server
-- and up to two terminals), canasto "0" (not final), paquete "0" (no e-mailed shift report),
-- caja "0" (opening cash), fin "0" (counter).
-- lucky, metro and arbol are empty (Cifrar("") is ""): no serial, expiry date, key or token
-- is seeded; the server program's first start writes them. logo is NULL.
INSERT IGNORE INTO maceta (id, hilo, vaso, canasto, paquete, caja, fin, lucky, metro, arbol, logo) VALUES
  (1,
   '8lfiHYbjaralyMGRMe7piZyGJrLJ8Vhvx6KQhY/ekB+t2m9jZMlUXqGwOTa1tvgjMTA4yaumpMyz5Ji9MJ9j6w==',
   'Bp3/74Ttop3nJZkJSQE4MeD5VdvEBz3ngAEnKZ5bKK//BJMUM15FrLTd3VbZ8PM6Nnjy2ygRD543CwquvCI6ow==',
   '4vBm3zSQqxqqCS96stmeZVATXgzd4KpIL32WOxn8DzlZIGXI2wkO6fuFzycgIphEdJaJ+qbvQEwppjxw1uJZew==',
   'gMLeRfrMBFuQkPxszD8iBvCEtYehYBHFDF4CT9i/l8D9FjubG9gYQOFumkqgRXBP1qmuG8Fb46KOsA0hc0enBQ==',
   'PjXC/gIDqG1fqBJZ8StCwqr6G/xFM1MHPSCz6N1V/7f+XSQM41E6UXUytdmY9bdDoTTWYxyAQ7wPnNECUoKIEw==',
   '5XKFnsZEYq8areR2QbrKp8/Xs3EVJ1RZu7BOTAxpoQNKwruelSktdjKE1UOsW1SVx9sLjAWpI5Kwj9LBYKyXEQ==', '', '', '', NULL);

INSERT IGNORE INTO licencia (Id, blz, pre) VALUES
  (1, 0, NULL);

-- The SMTP stand-in stubs/smtp.py, which ./run starts on 127.0.0.1:2525 (STARTTLS, AUTH with
-- this account) and which keeps each message in .run/smtp/mail.
INSERT IGNORE INTO config (id, cuenta, pass, port, host) VALUES
  (1, 'minimarket@localhost', 'smtp_pwd', 2525, '127.0.0.1');

INSERT IGNORE INTO afip (id, cert, pass, ser, cuit, pven, tipocbte, conc) VALUES
  (1, '', '', '', '', '', '', '');

-- No account configured; test mode.
INSERT IGNORE INTO mp_config (id, AccessToken, UserID, ClientSecret, ModoTest) VALUES
  (1, '', '', '', 1);
