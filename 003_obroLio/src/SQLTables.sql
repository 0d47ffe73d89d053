-- The SQL tables obroLio uses (SQLCommunicator, Protcol); the SQL Server stand-in creates them
-- in a new database file. Written for the stand-in's SQLite: ID INTEGER PRIMARY KEY is assigned
-- by the database.
CREATE TABLE tabBookings (
    ID INTEGER PRIMARY KEY,
    ExportID NVARCHAR(50),
    KreditorNR INT,
    Umsatz DECIMAL(18, 2),
    WKZ NVARCHAR(3),
    Aufwandskonto INT,
    BUSchluessel NVARCHAR(3),
    Belegdatum NVARCHAR(8),
    Belegfeld1 NVARCHAR(36),
    Buchungstext NVARCHAR(60),
    UStIDNr NVARCHAR(15),
    Steuersatz DECIMAL(5, 2),
    bKennzeichen INT,
    Kostenstelle NVARCHAR(8),
    Leistungsdatum NVARCHAR(8),
    BookingTransferredToDatev BIT NOT NULL DEFAULT 0,
    BelegLink NVARCHAR(255)
);
CREATE TABLE tabCreditors (
    KreditorNr INT,
    Name NVARCHAR(50),
    PLZ NVARCHAR(10),
    Ort NVARCHAR(50),
    Land NVARCHAR(50),
    UStIdentNr NVARCHAR(15)
);
CREATE TABLE Aufwandskonten (
    KontoNr INT,
    Beschreibung NVARCHAR(50)
);
CREATE TABLE tabCurrencies (
    WKZ NVARCHAR(3),
    Waehrungsbezeichnung NVARCHAR(50)
);
CREATE TABLE tabProtocol (
    ID INT,
    Status INT,
    BookingID INT,
    ELO_GUID NVARCHAR(50),
    Text NVARCHAR(4000),
    TransferTimestamp NVARCHAR(17)
);
