-- The logbook of the main window (opened through uCreateOpenLogbook): the tables and columns the program's SQL reads and writes.
CREATE TABLE Printing (
    Printing_Aircraft NVARCHAR(20), Printing_MFD NVARCHAR(15), Printing_Case INTEGER DEFAULT 0
);
