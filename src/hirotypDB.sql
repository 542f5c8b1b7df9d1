-- Schema of hirotypDB.sdf, the program's database (an SQLite file: see stubs/SqlServerCe).
-- Columns stand in the order that the forms' INSERT ... VALUES statements give them.
CREATE TABLE uzTBL (nnm TEXT, ksu TEXT, jsu TEXT, typmsu INTEGER);
CREATE TABLE keyrTBL (keyr TEXT, dt TEXT);
CREATE TABLE mstTBL (nnm TEXT, ksu TEXT, del TEXT, alftxtflg TEXT, knatxt TEXT, txtknd TEXT, tngnm TEXT,
  bunnm TEXT, txtnm TEXT, rndkbn TEXT, txtstmi TEXT, typmm TEXT, spdkbn TEXT);
-- Form1's ②つづき reads the session number of tepTBL as jsu, the others as ksu.
CREATE TABLE tepTBL (nnm TEXT, ksu TEXT, del TEXT, alftxtflg TEXT, knatxt TEXT, txtknd TEXT, tngnm TEXT,
  bunnm TEXT, txtnm TEXT, rndkbn TEXT, txtstmi TEXT, typmm TEXT, spdkbn TEXT, jsu TEXT AS (ksu));
CREATE TABLE rkTBL (nnm TEXT, jsu TEXT, ymd TEXT, mstkbn TEXT, mstksu TEXT, mjsbt TEXT, hndsbt TEXT, rndkbn TEXT,
  tngnm TEXT, bunnm TEXT, txtnm TEXT, jtypmm REAL, skisu INTEGER, gkisu INTEGER, rkisu INTEGER);
-- The master exercises that 決定 copies to every new user.
INSERT INTO mstTBL VALUES ('マスタ', '0001', '0', '010000', '00000000000000000000', '000', '', '', '', '0', '左手中段の練習', '5', '0');
INSERT INTO mstTBL VALUES ('マスタ', '0002', '0', '000010', '00000000000000000000', '000', '', '', '', '0', '右手中段の練習', '5', '0');
INSERT INTO mstTBL VALUES ('マスタ', '0003', '0', '010010', '00000000000000000000', '000', '', '', '', '1', '中段の練習（ランダム）', '5', '1');
INSERT INTO mstTBL VALUES ('マスタ', '0004', '0', '000000', '10000000000000000000', '000', '', '', '', '0', 'あ行の練習', '5', '0');
INSERT INTO mstTBL VALUES ('マスタ', '0005', '0', '000000', '11000000000000000000', '000', '', '', '', '0', 'あ行・か行の練習', '5', '0');
