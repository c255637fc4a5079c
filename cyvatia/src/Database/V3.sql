-- The program's database, V3.mdb: the plainest schema its code implies, with Jet's type names,
-- read through the OleDb stand-in (stubs/OleDbConnection.vb). The build makes NewV3/V3.mdb from
-- this file alone and FirstValues/V3.mdb from this file and Sample.sql. Column order matters: the
-- code writes WorkTickets and Customers rows by position. Text compares without case and a Yes/No
-- field is never Null (Null stores its default, No), as in Jet.

CREATE TABLE Customers (
    CustID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name TEXT(30) COLLATE NOCASE,
    StreetAddress TEXT(50) COLLATE NOCASE,
    City TEXT(30) COLLATE NOCASE,
    PostCode TEXT(10) COLLATE NOCASE,
    Title TEXT(10) COLLATE NOCASE,
    PhoneNumber TEXT(15) COLLATE NOCASE,
    Notes TEXT(50) COLLATE NOCASE,
    Initial TEXT(15) COLLATE NOCASE,
    EMail TEXT(50) COLLATE NOCASE,
    FirstName TEXT(15) COLLATE NOCASE
);

CREATE TABLE WorkTickets (
    WorkTicketID INTEGER PRIMARY KEY AUTOINCREMENT,
    InvNum INTEGER,
    CustID INTEGER,
    Cost CURRENCY,
    MolID TEXT(10) COLLATE NOCASE,
    Mount TEXT(100) COLLATE NOCASE,
    Glass TEXT(50) COLLATE NOCASE,
    Other TEXT(120) COLLATE NOCASE,
    Rebate TEXT(50) COLLATE NOCASE,
    Notes TEXT(200) COLLATE NOCASE,
    Description TEXT(50) COLLATE NOCASE,
    DateCollected DATETIME,
    DateReceived DATETIME,
    Collected YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    Completed YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    Quantity INTEGER,
    Mol2ID TEXT(10) COLLATE NOCASE,
    MountCol SINGLE,
    Location TEXT(20) COLLATE NOCASE,
    Staff TEXT(20) COLLATE NOCASE,
    Deposit CURRENCY,
    Contact TEXT(10) COLLATE NOCASE
);

CREATE TABLE Mouldings (
    MolID TEXT(10) COLLATE NOCASE,
    Supplier TEXT(50) COLLATE NOCASE,
    [Supplier No] TEXT(50) COLLATE NOCASE,
    Width INTEGER,
    Price CURRENCY,
    Notes TEXT(100) COLLATE NOCASE,
    Waste INTEGER DEFAULT 0,
    Used INTEGER DEFAULT 0,
    Stock INTEGER DEFAULT 0,
    [Current] YESNO NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    MolMarkup SINGLE,
    MolBase INTEGER
);

CREATE TABLE MountBd (
    MountBd TEXT(50) COLLATE NOCASE,
    Supplier TEXT(50) COLLATE NOCASE,
    SupplierNum TEXT(50) COLLATE NOCASE,
    Colour INTEGER,
    Type TEXT(50) COLLATE NOCASE
);

-- The two records SpecialRecords.vb makes when they are missing, as it makes them.
INSERT INTO Mouldings (MolID, Supplier, [Supplier No], Width, Price, Notes, Waste, Used, Stock, [Current])
VALUES ('ZERO', 'No Moulding', '000', 0, 0, 'This is the Zero moulding ID', 0, 0, 0, -1),
       ('GUEST', 'Guest Moulding', '000', 0, 0, 'This is the Guest moulding ID', 10, 0, 0, -1);
