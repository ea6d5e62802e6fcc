-- The logbook: the tables and columns the program's SQL reads and writes. Times are minutes.
CREATE TABLE log_entry (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    reg NVARCHAR(20), p1 NVARCHAR(50), p2 NVARCHAR(50),
    [from] NVARCHAR(50), [to] NVARCHAR(50), FromID NVARCHAR(15), ToID NVARCHAR(15),
    atd DATETIME, ata DATETIME,
    dp1 INTEGER, dp1s INTEGER, dp2 INTEGER, dd INTEGER,
    np1 INTEGER, np1s INTEGER, np2 INTEGER, nd INTEGER,
    IFR INTEGER, other INTEGER, Xctry INTEGER, InstD INTEGER, InstN INTEGER,
    TOday INTEGER, TOnight INTEGER, LAday INTEGER, LAnight INTEGER,
    App NVARCHAR(20), remarks NVARCHAR(255)
);
CREATE TABLE aircraft (
    registration NVARCHAR(20) PRIMARY KEY,
    make NVARCHAR(50), EngNo NVARCHAR(10), Category NVARCHAR(50), [Class] NVARCHAR(50),
    [Use] NVARCHAR(50), Crew NVARCHAR(50), MTOM NVARCHAR(20), EngType NVARCHAR(50),
    EngModel NVARCHAR(50), EngSize NVARCHAR(20), Prop NVARCHAR(50), UC NVARCHAR(50),
    WingNo NVARCHAR(10), WingShape NVARCHAR(50), WingPosn NVARCHAR(50),
    Instruments NVARCHAR(50), Press NVARCHAR(50)
);
CREATE TABLE sim (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    SimDate DATETIME, make NVARCHAR(50), stime INTEGER, practice NVARCHAR(255),
    Instructor NVARCHAR(50), SimPartner NVARCHAR(50)
);
CREATE TABLE personal (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    title NVARCHAR(100), startd DATETIME, finishd DATETIME, username NVARCHAR(50),
    full_name NVARCHAR(100), address_1 NVARCHAR(100), address_2 NVARCHAR(100),
    address_3 NVARCHAR(100), address_4 NVARCHAR(100), postcode NVARCHAR(20),
    licence_type NVARCHAR(50), licence_no NVARCHAR(50), dob DATETIME,
    e_name NVARCHAR(100), e_add_1 NVARCHAR(100), e_add_2 NVARCHAR(100),
    e_add_3 NVARCHAR(100), e_add_4 NVARCHAR(100), e_pc NVARCHAR(20)
);
CREATE TABLE expiry (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    expiry_item NVARCHAR(100), last_date DATETIME, expiry_date DATETIME
);
