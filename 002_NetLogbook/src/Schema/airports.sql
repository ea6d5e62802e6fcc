-- The airports database (My.Settings.LocAirfields: the airfields file of the main window and the
-- logbook screens' airports database): the tables and columns the program's SQL reads and writes.
CREATE TABLE AIRPORTS (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Ident NVARCHAR(15) UNIQUE, ICAO NVARCHAR(4), IATA NVARCHAR(3), FAA NVARCHAR(4),
    AName NVARCHAR(100), SName NVARCHAR(50), lat FLOAT, lon FLOAT,
    AirfieldName NVARCHAR(100), SecondName NVARCHAR(100), Name NVARCHAR(50),
    [End of RM] NVARCHAR(50), Location NVARCHAR(50), LatD FLOAT, LonD FLOAT, Other NVARCHAR(50)
);
CREATE TABLE country (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    des NVARCHAR(10), country NVARCHAR(100), flagID INTEGER
);
CREATE TABLE Flags (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    FlagImage BLOB
);
-- The logbook styles the main window downloads into the airfields file.
CREATE TABLE bookStyle (ID INTEGER PRIMARY KEY AUTOINCREMENT, tId INTEGER);
