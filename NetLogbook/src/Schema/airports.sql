-- The airports database (My.Settings.LocAirfields: the airfields file of the main window and the
-- logbook screens' airports database): the tables and columns the program's SQL reads and writes.
-- Text columns compare without case (COLLATE NOCASE), as in SQL Server Compact, Jet and SQL Server.
CREATE TABLE AIRPORTS (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Ident NVARCHAR(15) COLLATE NOCASE UNIQUE, ICAO NVARCHAR(4) COLLATE NOCASE, IATA NVARCHAR(3) COLLATE NOCASE, FAA NVARCHAR(4) COLLATE NOCASE,
    AName NVARCHAR(100) COLLATE NOCASE, SName NVARCHAR(50) COLLATE NOCASE, lat FLOAT, lon FLOAT,
    AirfieldName NVARCHAR(100) COLLATE NOCASE, SecondName NVARCHAR(100) COLLATE NOCASE, Name NVARCHAR(50) COLLATE NOCASE,
    [End of RM] NVARCHAR(50) COLLATE NOCASE, Location NVARCHAR(50) COLLATE NOCASE, LatD FLOAT, LonD FLOAT, Other NVARCHAR(50) COLLATE NOCASE
);
-- The airfield editor keys an airfield by Other (NEW0001), the airfield selector by Ident: a row
-- added with one key and not the other takes the same value for both.
CREATE TRIGGER AirportKeys AFTER INSERT ON AIRPORTS
BEGIN UPDATE AIRPORTS SET Ident = coalesce(NEW.Ident, NEW.Other), Other = coalesce(NEW.Other, NEW.Ident) WHERE ID = NEW.ID; END;
CREATE TABLE country (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    des NVARCHAR(10) COLLATE NOCASE, country NVARCHAR(100) COLLATE NOCASE, flagID INTEGER
);
CREATE TABLE Flags (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    FlagImage BLOB
);
-- The logbook styles the main window downloads into the airfields file.
CREATE TABLE bookStyle (ID INTEGER PRIMARY KEY AUTOINCREMENT, tId INTEGER);
