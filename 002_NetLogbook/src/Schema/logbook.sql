-- The logbook (My.Settings.Book, opened by the main window and by the logbook screens): the tables
-- and the columns the program's readable SQL and row reads name. Times are minutes. Tables whose
-- columns are read only through hidden strings hold just their key.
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
    Instruments NVARCHAR(50), Press NVARCHAR(50),
    MFD NVARCHAR(15), acInUse INTEGER DEFAULT 0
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
    expiry_item NVARCHAR(100), last_date DATETIME, expiry_date DATETIME,
    Item NVARCHAR(100), ExpiryFrom DATETIME, ExpiryTo DATETIME
);
CREATE TABLE Flights (
    IDd INTEGER PRIMARY KEY AUTOINCREMENT,
    Flight_No NVARCHAR(20), Flight_Aircraft NVARCHAR(15), Flight_Date DATETIME,
    Flight_Day INTEGER, Flight_night INTEGER, Flight_From NVARCHAR(50), Flight_To NVARCHAR(50)
);
CREATE TABLE Printing (
    Printing_Aircraft NVARCHAR(20), Printing_MFD NVARCHAR(15), Printing_Case INTEGER DEFAULT 0
);
CREATE TABLE PreviousPilots (ID INTEGER PRIMARY KEY AUTOINCREMENT);
CREATE TABLE ExpiryNotice (ID INTEGER PRIMARY KEY AUTOINCREMENT);
CREATE TABLE Airports_Aircraft (ID INTEGER PRIMARY KEY AUTOINCREMENT);
CREATE TABLE UserNames (UserID INTEGER PRIMARY KEY AUTOINCREMENT, UserName NVARCHAR(50));
CREATE TABLE Projects (
    ProjectID INTEGER PRIMARY KEY AUTOINCREMENT, ProjectName NVARCHAR(100), ExpireDate DATETIME
);
CREATE TABLE AGGRPRIVS (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Title NVARCHAR(100), StartDate DATETIME, EndDate DATETIME, ExpiryDate DATETIME,
    UserName NVARCHAR(50), LicenceKey NVARCHAR(100), Reference NVARCHAR(100),
    Seats NVARCHAR(20), Cost NVARCHAR(20),
    Notes1 NVARCHAR(255), Notes2 NVARCHAR(255), Notes3 NVARCHAR(255), Notes4 NVARCHAR(255),
    SupplierName NVARCHAR(100), SupplierRef NVARCHAR(100),
    SupplierNotes1 NVARCHAR(255), SupplierNotes2 NVARCHAR(255), SupplierNotes3 NVARCHAR(255), SupplierNotes4 NVARCHAR(255)
);
CREATE TABLE Simulators (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    AircraftType NVARCHAR(50), AircraftMake NVARCHAR(50), AircraftDescription NVARCHAR(255),
    AircraftCategoryCode NVARCHAR(20), Category NVARCHAR(50), TypeCode NVARCHAR(20), TypeName NVARCHAR(50),
    SerialRange NVARCHAR(50), Endorsement NVARCHAR(50), TurboDefinition NVARCHAR(50), Status NVARCHAR(50),
    AircraftHours FLOAT, SESingle NVARCHAR(20),
    AircraftMultiEngine BIT, Complex BIT, HighPerformance BIT, TAA BIT, ELTCapable BIT,
    Autopilot BIT, CMLCommercial BIT, Simulator BIT
);
CREATE TABLE FuelLog (
    FuelLogId INTEGER PRIMARY KEY AUTOINCREMENT,
    TripNo INTEGER, FuelLogDate DATETIME, Amount NVARCHAR(50), [Time] INTEGER,
    Ftype NVARCHAR(50), Receiptno NVARCHAR(50), [From] NVARCHAR(50), [To] NVARCHAR(50), Image_ BLOB
);
CREATE TABLE Equipment (Model NVARCHAR(50) PRIMARY KEY, Description NVARCHAR(255));
CREATE TABLE waypoints (
    ID INTEGER PRIMARY KEY AUTOINCREMENT, waypointbaseid NVARCHAR(50), waypointname NVARCHAR(100)
);
CREATE TABLE tblPeople (
    txtPeople_Initial_LastName NVARCHAR(100) PRIMARY KEY,
    txtPeople_LastName NVARCHAR(100), txtPeople_MiddleName NVARCHAR(100), txtPeople_FirstName NVARCHAR(100),
    txtPeople_Unique NVARCHAR(50), txtPeople_Unit NVARCHAR(50), txtPeople_CP NVARCHAR(50), txtPeople_Grade NVARCHAR(50),
    txtPeople_Nation1 NVARCHAR(50), txtPeople_Nation2 NVARCHAR(50), txtPeople_Prefix1 NVARCHAR(50), txtPeople_Prefix2 NVARCHAR(50),
    txtPeople_Rank1 NVARCHAR(50), txtPeople_Rank2 NVARCHAR(50), txtPeople_Ref1 NVARCHAR(50), txtPeople_Ref2 NVARCHAR(50),
    txtPeople_Ref3 NVARCHAR(50), txtPeople_Ref4 NVARCHAR(50), txtPeople_Notes NVARCHAR(255), imgPicFrom BLOB
);
