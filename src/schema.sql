-- Databases, tables and users of the program. Load as the server's root:
--   mysql --default-character-set=utf8mb4 < src/schema.sql
-- The server must run with lower_case_table_names=1 (the code mixes the case of table names).
-- The users' password is the setting odbclosen in App.config.

CREATE DATABASE IF NOT EXISTS Recept CHARACTER SET utf8mb4;
CREATE DATABASE IF NOT EXISTS NMny CHARACTER SET utf8mb4;

-- Recipe lines, one row per line in Ordning order
CREATE TABLE IF NOT EXISTS Recept.recept (
  MyTimeStamp VARCHAR(30) NOT NULL PRIMARY KEY,
  Receptnr VARCHAR(30) NOT NULL DEFAULT '',
  Ordning INT NOT NULL DEFAULT 0,
  Version VARCHAR(20) NOT NULL DEFAULT '',
  Receptnamn VARCHAR(80) NOT NULL DEFAULT '',
  Prodnr VARCHAR(30) NOT NULL DEFAULT '',
  Prodnamn VARCHAR(80) NOT NULL DEFAULT '',
  Vikt DOUBLE NOT NULL DEFAULT 0,
  Extratext VARCHAR(80) NOT NULL DEFAULT '',
  StVikt1 DOUBLE NOT NULL DEFAULT 0,
  LagerTyp VARCHAR(20) NOT NULL DEFAULT '',
  Fargkod VARCHAR(30) NOT NULL DEFAULT '',
  Status VARCHAR(20) NOT NULL DEFAULT '',
  SiKod VARCHAR(20) NOT NULL DEFAULT ''
);

-- Staging rows that ExtraF copies into recept
CREATE TABLE IF NOT EXISTS Recept.recepttillf (
  Receptnr VARCHAR(30) NOT NULL DEFAULT '',
  Ordning INT NOT NULL DEFAULT 0,
  Version VARCHAR(20) NOT NULL DEFAULT '',
  Receptnamn VARCHAR(80) NOT NULL DEFAULT '',
  Prodnr VARCHAR(30) NOT NULL DEFAULT '',
  Prodnamn VARCHAR(80) NOT NULL DEFAULT '',
  Vikt DOUBLE NOT NULL DEFAULT 0,
  Extratext VARCHAR(80) NOT NULL DEFAULT '',
  StVikt1 DOUBLE NOT NULL DEFAULT 0,
  LagerTyp VARCHAR(20) NOT NULL DEFAULT '',
  Fargkod VARCHAR(30) NOT NULL DEFAULT '',
  Status VARCHAR(20) NOT NULL DEFAULT '',
  SiKod VARCHAR(20) NOT NULL DEFAULT ''
);

-- A recipe's remark
CREATE TABLE IF NOT EXISTS Recept.anmarkning (
  Receptnr VARCHAR(30) NOT NULL DEFAULT '',
  AnmText TEXT
);

-- Packaging per recipe
CREATE TABLE IF NOT EXISTS Recept.produktemb (
  MyTimeStamp VARCHAR(30) NOT NULL PRIMARY KEY,
  Receptnr VARCHAR(30) NOT NULL DEFAULT '',
  Emballage VARCHAR(80) NOT NULL DEFAULT '',
  Vikt DOUBLE NOT NULL DEFAULT 0,
  Tolerans DOUBLE NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS Recept.produktembtillf (
  Receptnr VARCHAR(30) NOT NULL DEFAULT '',
  Emb VARCHAR(80) NOT NULL DEFAULT '',
  Vikt DOUBLE NOT NULL DEFAULT 0,
  Tolerans DOUBLE NOT NULL DEFAULT 0
);

-- Saved batch orders, one row per line
CREATE TABLE IF NOT EXISTS Recept.satsark (
  MyTimeStamp VARCHAR(30) NOT NULL PRIMARY KEY,
  Satsnr VARCHAR(20) NOT NULL DEFAULT '',
  Ordning INT NOT NULL DEFAULT 0,
  Receptnr VARCHAR(30) NOT NULL DEFAULT '',
  Receptnamn VARCHAR(80) NOT NULL DEFAULT '',
  Prodnr VARCHAR(30) NOT NULL DEFAULT '',
  Prodnamn VARCHAR(80) NOT NULL DEFAULT '',
  Vikt DOUBLE NOT NULL DEFAULT 0,
  Datum VARCHAR(10) NOT NULL DEFAULT '',
  Exvikt DOUBLE NOT NULL DEFAULT 0,
  Text VARCHAR(80) NOT NULL DEFAULT '',
  LagerTyp VARCHAR(20) NOT NULL DEFAULT '',
  Fargkod VARCHAR(30) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS Recept.satsarktillf (
  Satsnr VARCHAR(20) NOT NULL DEFAULT '',
  Ordning INT NOT NULL DEFAULT 0,
  Receptnr VARCHAR(30) NOT NULL DEFAULT '',
  Receptnamn VARCHAR(80) NOT NULL DEFAULT '',
  Prodnr VARCHAR(30) NOT NULL DEFAULT '',
  Prodnamn VARCHAR(80) NOT NULL DEFAULT '',
  Vikt DOUBLE NOT NULL DEFAULT 0,
  Datum VARCHAR(10) NOT NULL DEFAULT '',
  Exvikt DOUBLE NOT NULL DEFAULT 0,
  Text VARCHAR(80) NOT NULL DEFAULT '',
  LagerTyp VARCHAR(20) NOT NULL DEFAULT '',
  Fargkod VARCHAR(30) NOT NULL DEFAULT ''
);

-- The product number of each recipe's synonym product
CREATE TABLE IF NOT EXISTS Recept.synonymreg (
  Receptnr VARCHAR(30) NOT NULL PRIMARY KEY,
  Synprodnr VARCHAR(30) NOT NULL DEFAULT ''
);

-- Protection information per recipe
CREATE TABLE IF NOT EXISTS Recept.skyddsinfo (
  Receptnr VARCHAR(30) NOT NULL PRIMARY KEY,
  Skyddsblad VARCHAR(80) NOT NULL DEFAULT '',
  Parm VARCHAR(80) NOT NULL DEFAULT ''
);

-- Products; produkttyp 'EMB' marks packaging
CREATE TABLE IF NOT EXISTS NMny.produktreg (
  Prodnr VARCHAR(30) NOT NULL PRIMARY KEY,
  Prodnamn VARCHAR(80) NOT NULL DEFAULT '',
  Produkttyp VARCHAR(10) NOT NULL DEFAULT '',
  Bestpunkt DOUBLE NOT NULL DEFAULT 0
);

-- Stock movements; a product's balance is the sum of its Antal
CREATE TABLE IF NOT EXISTS NMny.lagerlogg (
  ClientID VARCHAR(10) NOT NULL DEFAULT '',
  MyTimeStamp VARCHAR(30) NOT NULL PRIMARY KEY,
  Prodnr VARCHAR(30) NOT NULL DEFAULT '',
  ID VARCHAR(40) NOT NULL DEFAULT '',
  Datum VARCHAR(10) NOT NULL DEFAULT '',
  Antal DOUBLE NOT NULL DEFAULT 0
);

-- Number series (getnummer): Nummer is the next number of the series
CREATE TABLE IF NOT EXISTS NMny.nummerserie (
  Namn VARCHAR(40) NOT NULL PRIMARY KEY,
  Nummer INT NOT NULL DEFAULT 1
);
INSERT IGNORE INTO NMny.nummerserie (Namn, Nummer) VALUES ('Nästa satsnr', 1);

CREATE USER IF NOT EXISTS 'v2000'@'localhost' IDENTIFIED BY 'nmlosen';
CREATE USER IF NOT EXISTS 'dbanvandare'@'localhost' IDENTIFIED BY 'nmlosen';
GRANT ALL ON Recept.* TO 'v2000'@'localhost', 'dbanvandare'@'localhost';
GRANT ALL ON NMny.* TO 'v2000'@'localhost', 'dbanvandare'@'localhost';
