-- The styles file (LocStyles): the table the program's readable SQL names.
CREATE TABLE tblVariationFactor (ID INTEGER PRIMARY KEY AUTOINCREMENT, name NVARCHAR(50) COLLATE NOCASE);
