-- Schema of the stand-in for the range's database server: what the SQL in src/Hauptfenster.vb and src/Export.vb reads.
CREATE DATABASE IF NOT EXISTS SSMDB2;
CREATE USER IF NOT EXISTS 'meyton'@'localhost' IDENTIFIED BY '<PASSWORD>';
CREATE USER IF NOT EXISTS 'meyton'@'%' IDENTIFIED BY '<PASSWORD>';
GRANT ALL ON SSMDB2.* TO 'meyton'@'localhost';
GRANT ALL ON SSMDB2.* TO 'meyton'@'%';
USE SSMDB2;
CREATE TABLE IF NOT EXISTS Scheiben (
    ScheibenID INT PRIMARY KEY,
    StandNr INT,
    Nachname VARCHAR(100),
    Vorname VARCHAR(100),
    Disziplin VARCHAR(100),
    Zeitstempel DATETIME
);
CREATE TABLE IF NOT EXISTS Treffer (
    ScheibenID INT,
    x INT,
    y INT,
    Zeitstempel DATETIME
);
