-- Config database (Config.accdb) as SQL, for the SQLite stand-in of System.Data.OleDb
-- (stubs/OleDb.vb). When Config.accdb is missing, the first connection builds it from this file.
-- Ruta: one row, ID 1, ruta (server host) and foto (backup folder), both stored encrypted.
-- Ajustes: one row, id 1. iniciado empty until the first-run screens set it; imp 'no' (no
-- printing; later written as 0/1/2); nimp printer name or 'no'; dolar (DOUBLE, so Mono.Data.Sqlite
-- reads a Double as Access did; it reads REAL as Single).
CREATE TABLE Ruta (ID INTEGER PRIMARY KEY AUTOINCREMENT, ruta TEXT, foto TEXT);
CREATE TABLE Ajustes (id INTEGER PRIMARY KEY, iniciado TEXT, imp TEXT, nimp TEXT, dolar DOUBLE);
INSERT INTO Ruta (ID, ruta, foto) VALUES (1, '', '');
INSERT INTO Ajustes (id, iniciado, imp, nimp, dolar) VALUES (1, '', 'no', 'no', 0);
