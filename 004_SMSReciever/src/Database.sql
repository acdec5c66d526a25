-- Database.mdb, the program's Jet database, as a SQLite schema (the OleDb stand-in in stubs/OleDb
-- opens it). Every table and column the code reads or writes. Text compares without case as in
-- Jet; Yes/No columns are BOOLEAN; autonumbers are INTEGER PRIMARY KEY AUTOINCREMENT.
-- tblSMSTelNo keeps its column order: SELECT * is read by position (frmDataImportExport export).

CREATE TABLE tblSMSTelNo (
    TelNo TEXT COLLATE NOCASE,
    Name TEXT COLLATE NOCASE,
    [Group] INTEGER DEFAULT 0,
    Authorized BOOLEAN DEFAULT 0,
    SMS2Meny BOOLEAN DEFAULT 0,
    Email TEXT COLLATE NOCASE,
    Credits INTEGER DEFAULT 0,
    Fax TEXT COLLATE NOCASE
);

CREATE TABLE tblSMSTelNoGroup (
    [index] INTEGER,
    [Group] TEXT COLLATE NOCASE
);

CREATE TABLE tblSMSRS (
    [index] INTEGER PRIMARY KEY AUTOINCREMENT,
    SMSRecieve TEXT COLLATE NOCASE,
    SMSSend TEXT COLLATE NOCASE
);

CREATE TABLE tblSMSdata (
    [index] INTEGER PRIMARY KEY AUTOINCREMENT,
    MessageDateTime TEXT COLLATE NOCASE,
    MessageType INTEGER,
    MessageFromTo TEXT COLLATE NOCASE,
    MessageText TEXT COLLATE NOCASE
);

CREATE TABLE tblAdminControl (
    SmsStartText TEXT COLLATE NOCASE,
    Action INTEGER
);

CREATE TABLE tblUsersControl (
    SmsStartText TEXT COLLATE NOCASE,
    Action INTEGER
);

CREATE TABLE tblSMSTimer (
    DateTime DATETIME,
    PhoneNumber TEXT COLLATE NOCASE,
    SmsText TEXT COLLATE NOCASE,
    SendOriginalText INTEGER
);

CREATE TABLE tblPresetSMS (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Message TEXT COLLATE NOCASE
);

CREATE TABLE tblCreditsTrans (
    [index] INTEGER PRIMARY KEY AUTOINCREMENT,
    PhoneNumber TEXT COLLATE NOCASE,
    DateTime TEXT COLLATE NOCASE,
    Credits TEXT COLLATE NOCASE,
    Price TEXT COLLATE NOCASE
);

CREATE TABLE tblLogos (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Type TEXT COLLATE NOCASE,
    sFilePath TEXT COLLATE NOCASE,
    oPicture BLOB
);

-- Options (frmDataOptions.5.vb) updates this row; it never inserts it.
INSERT INTO tblLogos (Type) VALUES ('ReportsLogo');
