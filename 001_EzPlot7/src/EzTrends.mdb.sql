-- EzTrends.mdb: the program's database, a SQLite file made beside EzTrends.exe at build
-- (sqlite3 EzTrends.mdb < EzTrends.mdb.sql) and opened through the Jet stand-in in stubs/Jet.
-- Tables and columns are those the code uses; the keys are autonumbers.
CREATE TABLE VERSION (DB_Ver INTEGER NOT NULL);
INSERT INTO VERSION (DB_Ver) VALUES (1);
CREATE TABLE AIRCRAFT (
    Aircraft_ID   INTEGER PRIMARY KEY AUTOINCREMENT,
    Aircraft_Name VARCHAR(50));
CREATE TABLE DATAFILE (
    Data_File_ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Aircraft_ID  INT,
    File_Name    VARCHAR(50),
    File_Path    VARCHAR(255),
    EDM_Model    VARCHAR(50));
CREATE TABLE FLTFILE (
    Flt_File_ID    INTEGER PRIMARY KEY AUTOINCREMENT,
    Data_File_ID   INT,
    Flt_Info       VARCHAR(100),
    Flt_Num        SMALLINT,
    Flt_Interval   SMALLINT,
    Flt_Duration   DOUBLE,
    Start_DateTime DATETIME,
    Crew           VARCHAR(100),
    Weather        VARCHAR(100));
CREATE INDEX IX_DATAFILE_Aircraft ON DATAFILE (Aircraft_ID);
CREATE INDEX IX_FLTFILE_DataFile ON FLTFILE (Data_File_ID);
CREATE INDEX IX_FLTFILE_Info ON FLTFILE (Flt_Info);
