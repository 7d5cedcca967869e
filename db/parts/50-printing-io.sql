-- Printing, fiscal printers, files and scanning, phone, mail, sync (003 Core): the tables this area reads and
-- writes (SQL Server dialect). Columns are those the area's queries name; every column but ID is nullable
-- because Database.NewID makes the row with its ID alone and the callers fill it by UPDATE. Tables that
-- the code fills with INSERT without an ID have an IDENTITY ID. Columns added to other parts' tables are
-- guarded (added only when the table is there and the column is not), so the set loads in any state.

-- PRINT_Report (10-settings-users.sql) lacks the template itself: Printing.IO reads/writes it as binary in Report.
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'PRINT_Report') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'PRINT_Report' AND COLUMN_NAME = 'Report')
    ALTER TABLE PRINT_Report ADD Report varbinary(max) NULL
GO
-- PRINT_Report (10-settings-users.sql): Printing.IO.SaveReport stamps the template's upload time in Datum.
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'PRINT_Report') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'PRINT_Report' AND COLUMN_NAME = 'Datum')
    ALTER TABLE PRINT_Report ADD Datum datetime NULL
GO
-- PRINT_Report_Subreports (10-settings-users.sql): Printing.Print names each subreport by Report_Name.
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'PRINT_Report_Subreports') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'PRINT_Report_Subreports' AND COLUMN_NAME = 'Report_Name')
    ALTER TABLE PRINT_Report_Subreports ADD Report_Name nvarchar(150) NULL
GO
-- NETCOM_PhoneLines (10-settings-users.sql) lacks the columns the phone screens, AddPobocka and Phone.UI name.
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'NETCOM_PhoneLines') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'NETCOM_PhoneLines' AND COLUMN_NAME = 'Request')
    ALTER TABLE NETCOM_PhoneLines ADD Request int NULL
GO
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'NETCOM_PhoneLines') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'NETCOM_PhoneLines' AND COLUMN_NAME = 'RequestData')
    ALTER TABLE NETCOM_PhoneLines ADD RequestData nvarchar(255) NULL
GO
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'NETCOM_PhoneLines') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'NETCOM_PhoneLines' AND COLUMN_NAME = 'Is_Active')
    ALTER TABLE NETCOM_PhoneLines ADD Is_Active int NULL DEFAULT (1)
GO
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'NETCOM_PhoneLines') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'NETCOM_PhoneLines' AND COLUMN_NAME = 'Is_Controled')
    ALTER TABLE NETCOM_PhoneLines ADD Is_Controled int NULL DEFAULT (1)
GO
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'NETCOM_PhoneLines') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'NETCOM_PhoneLines' AND COLUMN_NAME = 'ExtensionType')
    ALTER TABLE NETCOM_PhoneLines ADD ExtensionType int NULL DEFAULT (0)
GO
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'NETCOM_PhoneLines') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'NETCOM_PhoneLines' AND COLUMN_NAME = 'CannotLogoutFromGroup')
    ALTER TABLE NETCOM_PhoneLines ADD CannotLogoutFromGroup int NULL DEFAULT (0)
GO
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'NETCOM_PhoneLines') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'NETCOM_PhoneLines' AND COLUMN_NAME = 'WaitingCalls')
    ALTER TABLE NETCOM_PhoneLines ADD WaitingCalls int NULL DEFAULT (0)
GO
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'NETCOM_PhoneLines') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'NETCOM_PhoneLines' AND COLUMN_NAME = 'IDGroupMember')
    ALTER TABLE NETCOM_PhoneLines ADD IDGroupMember int NULL DEFAULT (0)
GO
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'NETCOM_PhoneLines') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'NETCOM_PhoneLines' AND COLUMN_NAME = 'CdorvoNiat')
    ALTER TABLE NETCOM_PhoneLines ADD CdorvoNiat datetime NULL
GO
-- DOKLADY_CIS_FormyUhrady (30-documents.sql): the FT4000 settings list cash-supporting methods and map them.
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'DOKLADY_CIS_FormyUhrady') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_CIS_FormyUhrady' AND COLUMN_NAME = 'FiskalFormaUhrady')
    ALTER TABLE DOKLADY_CIS_FormyUhrady ADD FiskalFormaUhrady int NULL
GO
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'DOKLADY_CIS_FormyUhrady') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_CIS_FormyUhrady' AND COLUMN_NAME = 'Support_Hotove')
    ALTER TABLE DOKLADY_CIS_FormyUhrady ADD Support_Hotove int NULL DEFAULT (0)
GO

CREATE TABLE NETCOM_PhoneLines_CIS_State (
    ID int NOT NULL PRIMARY KEY,
    Text nvarchar(100) NULL
)
GO
CREATE TABLE NETCOM_PhoneLines_CIS_SmerHovoru (
    ID int NOT NULL PRIMARY KEY,
    Text nvarchar(100) NULL
)
GO
CREATE TABLE NETCOM_PhoneLines_Log (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_Line int NULL,
    ID_User int NULL,
    ID_Kontakt int NULL,
    ID_Osoba int NULL,
    ID_Smer int NULL,
    ID_Vyhodnoceni int NULL,
    CallerID nvarchar(50) NULL,
    RingStart datetime NULL,
    DialStart datetime NULL,
    CallStart datetime NULL,
    CallEnd datetime NULL,
    RingTime nvarchar(20) NULL,
    RingTimeSeconds int NULL DEFAULT (0),
    CallTime nvarchar(20) NULL,
    Poznamka nvarchar(500) NULL,
    MissedHiden int NULL DEFAULT (0),
    MissedHidenIDUser int NULL
)
GO
CREATE TABLE NETCOM_PhoneLines_WaitingCalls (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_Line int NULL,
    CallerID nvarchar(50) NULL,
    DatumZacatek datetime NULL,
    DatumKonec datetime NULL,
    Deleted int NULL DEFAULT (0)
)
GO
CREATE TABLE NETCOM_PrihlaseniUzivatele_Log (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Datum datetime NULL,
    PocetVeSkupine int NULL DEFAULT (0),
    PocetNaLince int NULL DEFAULT (0),
    PocetCekajicichHovoru int NULL DEFAULT (0)
)
GO
CREATE TABLE PHONE_CallsRecords (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_Log int NULL,
    CallerID nvarchar(50) NULL,
    Datum datetime NULL,
    Soubor nvarchar(255) NULL,
    DownloadCallRecordRequest int NULL DEFAULT (0)
)
GO

-- Print server queue and print log.
CREATE TABLE NETCOM_PrintSpooler (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_Report int NULL,
    ReportName nvarchar(150) NULL,
    ReportQry nvarchar(max) NULL,
    ReportQry2 nvarchar(max) NULL,
    ReportQry3 nvarchar(max) NULL,
    ReportQry4 nvarchar(max) NULL,
    ReportQry5 nvarchar(max) NULL,
    ReportPrinter nvarchar(255) NULL,
    ReportCopies nvarchar(20) NULL,
    ReportQuality nvarchar(50) NULL,
    ReportPaperSource nvarchar(50) NULL,
    ID_Uzivatel int NULL,
    ID_Stredisko int NULL,
    Datum datetime NULL,
    Printed nvarchar(10) NULL DEFAULT ('0')
)
GO
CREATE TABLE NETCOM_PrintSpooler_Virtual (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IDReport int NULL,
    Name nvarchar(150) NULL,
    Qry nvarchar(max) NULL,
    Qry2 nvarchar(max) NULL,
    Qry3 nvarchar(max) NULL,
    Qry4 nvarchar(max) NULL,
    Qry5 nvarchar(max) NULL,
    Copies int NULL DEFAULT (1),
    QryType int NULL DEFAULT (0),
    StartPage int NULL DEFAULT (0),
    EndPage int NULL DEFAULT (0),
    VirtualServer nvarchar(255) NULL,
    Printed int NULL DEFAULT (0)
)
GO
CREATE TABLE PRINT_PrintLog (
    ID int NOT NULL PRIMARY KEY,
    ID_Uzivatel int NULL,
    ID_Report int NULL,
    Printer nvarchar(80) NULL,
    Stanice nvarchar(80) NULL,
    Qry nvarchar(150) NULL,
    Name nvarchar(60) NULL,
    PDFFile nvarchar(80) NULL,
    Datum_Start datetime NULL,
    Datum_End datetime NULL
)
GO
CREATE TABLE PRINT_PrintersSetting (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IDReport int NULL,
    ComputerName nvarchar(100) NULL,
    PrinterName nvarchar(255) NULL
)
GO
CREATE TABLE PRINT_PrintersSetting_VS (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IDReport int NULL,
    ComputerName nvarchar(100) NULL,
    VSName nvarchar(255) NULL
)
GO
CREATE TABLE PRINT_ReportsGroupSettings (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_User int NULL,
    ID_PrintGroup int NULL,
    ID_Report int NULL
)
GO
CREATE TABLE _Sysevents_Printers (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Printer nvarchar(255) NULL
)
GO
CREATE TABLE SKLAD_Produkty_PrintPriceLabel (
    ID int NOT NULL,
    Znacka nvarchar(100) NULL,
    KodProduktu nvarchar(100) NULL,
    KodSkupiny nvarchar(100) NULL,
    Nazev nvarchar(255) NULL,
    Nazev2 nvarchar(255) NULL,
    MJ nvarchar(50) NULL,
    Poznamka nvarchar(500) NULL,
    Mena nvarchar(20) NULL,
    PC float NULL,
    PCCelacastka nvarchar(20) NULL,
    PCHalire nvarchar(20) NULL
)
GO

-- Fiscal modules: shift/closing dates per station, FT4000 print spooler, and the receipt templates and
-- settings (hardware.FiskalniNavrhStore: one row per value of a template, key "NAME|COMPUTER").
CREATE TABLE FISKALNIMODUL_Data (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ComputerName nvarchar(100) NULL,
    DatumPosledniSmeny datetime NULL,
    DatumPosledniDenniUzaverky datetime NULL,
    DatumPosledniMesicniUzaverky datetime NULL
)
GO
CREATE TABLE FISKALNIMODUL_PrintSpooler (
    ID int NOT NULL PRIMARY KEY,
    ID_Doklad int NULL,
    TypDokladu int NULL,
    ID_Uzivatel int NULL,
    FiskalName nvarchar(100) NULL,
    ComputerName nvarchar(100) NULL,
    Data varbinary(max) NULL,
    PrintStatus int NULL DEFAULT (-1)
)
GO
CREATE TABLE FISKALNIMODUL_Navrh (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Navrh nvarchar(150) NOT NULL,
    Polozka nvarchar(100) NOT NULL,
    Hodnota nvarchar(max) NULL
)
GO

-- Files (DMS attachments): metadata and content (the files database may be the same one), folders,
-- versions and access log.
CREATE TABLE FILES (
    ID int NOT NULL PRIMARY KEY,
    ID_Folder int NULL,
    ID_File int NULL,
    ID_Uzivatel int NULL,
    ID_Akce int NULL,
    AttachDocID int NULL,
    AttachDocType int NULL,
    Nazev nvarchar(255) NULL,
    F_Nazev nvarchar(255) NULL,
    F_Popis nvarchar(500) NULL,
    F_Pripona nvarchar(20) NULL,
    F_Adresar nvarchar(500) NULL,
    F_Velikost float NULL,
    Soubor varbinary(max) NULL,
    Datum datetime NULL,
    Datum_Insert datetime NULL,
    Datum_Update datetime NULL,
    Datum_Read datetime NULL,
    Datum_Delete datetime NULL,
    Deleted int NULL DEFAULT (0),
    Encrypted int NULL DEFAULT (0),
    Encrypted_IDAlg int NULL,
    Zalohy int NULL DEFAULT (0),
    Zalohy_Pocet int NULL DEFAULT (0)
)
GO
CREATE TABLE FILES_Slozky (
    ID int NOT NULL PRIMARY KEY,
    ID_Parent int NULL DEFAULT (0),
    ID_Uzivatel int NULL,
    Nazev nvarchar(255) NULL,
    Popis nvarchar(255) NULL,
    AttachID int NULL,
    AttachType int NULL,
    Deleted int NULL DEFAULT (0),
    Datum datetime NULL,
    Datum_Delete datetime NULL
)
GO
CREATE TABLE FILES_BackUp (
    ID int NOT NULL PRIMARY KEY,
    ID_File int NULL,
    Soubor varbinary(max) NULL,
    Datum datetime NULL
)
GO
CREATE TABLE FILES_Protokol (
    ID int NOT NULL PRIMARY KEY,
    ID_File int NULL,
    ID_Uzivatel int NULL,
    ID_Akce int NULL,
    Datum datetime NULL
)
GO

-- Images of documents and products, central sync configuration, change-log dictionary.
CREATE TABLE GLOBAL_Images (
    ID int NOT NULL PRIMARY KEY,
    ID_Doc int NULL,
    ID_DocType int NULL,
    SortIndex int NULL DEFAULT (0),
    Nazev nvarchar(255) NULL,
    Popis nvarchar(500) NULL,
    Obrazek varbinary(max) NULL,
    Datum datetime NULL
)
GO
CREATE TABLE GLOBAL_CentralSyncConfiguration (
    ID int NOT NULL PRIMARY KEY,
    Name nvarchar(150) NULL,
    Description nvarchar(500) NULL,
    XMLConfig nvarchar(max) NULL
)
GO
CREATE TABLE GLOBAL_PrehledZmen_Prekladac (
    ID int NOT NULL PRIMARY KEY,
    Tabulka nvarchar(150) NULL,
    Sloupec nvarchar(150) NULL,
    Popis nvarchar(255) NULL
)
GO

IF NOT EXISTS (SELECT ID FROM NETCOM_PhoneLines_CIS_State WHERE ID=1)
    INSERT INTO NETCOM_PhoneLines_CIS_State (ID, Text) VALUES (0, 'Volná'), (1, 'Vyzvání'), (2, 'Vytáčí'), (3, 'Hovor')
GO
IF NOT EXISTS (SELECT ID FROM NETCOM_PhoneLines_CIS_SmerHovoru WHERE ID=1)
    INSERT INTO NETCOM_PhoneLines_CIS_SmerHovoru (ID, Text) VALUES (1, 'Příchozí'), (2, 'Odchozí')
GO
IF NOT EXISTS (SELECT ID FROM FILES_Slozky WHERE ID=1)
    INSERT INTO FILES_Slozky (ID, ID_Parent, Nazev, Deleted) VALUES (1, 0, 'Dokumenty', 0)
GO
CREATE TABLE HELP_Info (
    ID int NOT NULL PRIMARY KEY,
    Titulek nvarchar(255) NULL,
    Text nvarchar(max) NULL
)
GO
-- Process manager (NETCore/ThreadProcessing): every registered running process of every station, kept alive
-- by a heartbeat in DateValid; the manager window lists the other stations' rows.
CREATE TABLE _Sysevents_Processes (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    GUID nvarchar(50) NULL,
    ExpensiveLevel int NULL DEFAULT (0),
    Date datetime NULL,
    DateValid datetime NULL,
    ProcessName nvarchar(255) NULL,
    ProcessDescription nvarchar(500) NULL,
    UserID int NULL,
    StationName nvarchar(100) NULL,
    CancelPending int NULL DEFAULT (0),
    CancelPendingByUserID int NULL DEFAULT (-1)
)
GO
-- Archiving a user (Frm_Archivace): who archived, when and for which reason (an item of the code list
-- a_Ciselnik, CiselnikID 40, whose text is in Val_1).
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'UZIVATELE') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UZIVATELE' AND COLUMN_NAME = 'Archivace_IDUzivatel')
    ALTER TABLE UZIVATELE ADD Archivace_IDUzivatel int NULL DEFAULT (-1)
GO
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'UZIVATELE') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UZIVATELE' AND COLUMN_NAME = 'Archivace_Datum')
    ALTER TABLE UZIVATELE ADD Archivace_Datum datetime NULL
GO
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'UZIVATELE') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UZIVATELE' AND COLUMN_NAME = 'Archivace_IDDuvod')
    ALTER TABLE UZIVATELE ADD Archivace_IDDuvod int NULL DEFAULT (-1)
GO
-- NETCOM_PhoneLines (10-settings-users.sql): the live line list (Synaptic_Phone_LineList) orders the lines by SortIndex.
IF EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = 'NETCOM_PhoneLines') AND NOT EXISTS (SELECT 1 FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'NETCOM_PhoneLines' AND COLUMN_NAME = 'SortIndex')
    ALTER TABLE NETCOM_PhoneLines ADD SortIndex int NULL DEFAULT (0)
GO
