-- 003 Core: settings tree, users and rights, personal settings. SQL Server dialect.
-- Tables the settings panels (Setting/*), the user and rights screens (Uzivatele/*, AddUzivatel_Wizard,
-- FrmZmenaHesel, Add_Skupina ...) and NETCore/Strediska read and write. Rows are numbered by the code
-- (Database.NewID = MAX(ID)+1, then UPDATE), so every column but ID is nullable or has a default.

-- ---- Users: the columns of UZIVATELE / UZIVATELE_Ucty (db/schema.sql) that the user screens use ----------
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UZIVATELE' AND COLUMN_NAME = 'Je_Uzivatel')
BEGIN
    ALTER TABLE UZIVATELE ADD Je_Uzivatel int NULL DEFAULT (1);
    ALTER TABLE UZIVATELE ADD Je_Uzivatel_Aktivni int NULL DEFAULT (1);
    ALTER TABLE UZIVATELE ADD Je_Zamestnanec int NULL DEFAULT (0);
    ALTER TABLE UZIVATELE ADD Je_Zamestnanec_Aktivni int NULL DEFAULT (0);
    ALTER TABLE UZIVATELE ADD Je_Supervisor int NULL DEFAULT (0);
    ALTER TABLE UZIVATELE ADD Je_Ridic int NULL DEFAULT (0);
    ALTER TABLE UZIVATELE ADD Is_Pokladna int NULL DEFAULT (0);
    ALTER TABLE UZIVATELE ADD SystemHidden int NULL DEFAULT (0);
    ALTER TABLE UZIVATELE ADD UnDeletable int NULL DEFAULT (0);
    ALTER TABLE UZIVATELE ADD Date_Valid datetime NULL;
    ALTER TABLE UZIVATELE ADD RC1 nvarchar(20) NULL;
    ALTER TABLE UZIVATELE ADD Phone nvarchar(50) NULL;
    ALTER TABLE UZIVATELE ADD Stanice nvarchar(100) NULL;
    ALTER TABLE UZIVATELE ADD DefaultIDStredisko int NULL DEFAULT (-1);
    ALTER TABLE UZIVATELE ADD Je_Uzivatel_DatumArchivace datetime NULL;
    ALTER TABLE UZIVATELE ADD Je_Uzivatel_DuvodArchivace nvarchar(255) NULL;
    ALTER TABLE UZIVATELE ADD Je_Uzivatel_IDArchivoval int NULL;
    ALTER TABLE UZIVATELE ADD set_MenitSklad int NULL DEFAULT (1);
    ALTER TABLE UZIVATELE ADD set_MenitStredisko int NULL DEFAULT (1);
    ALTER TABLE UZIVATELE ADD set_UsedInterface int NULL DEFAULT (0);
    ALTER TABLE UZIVATELE ADD set_ViewOnlyPartnersProps int NULL DEFAULT (0);
    ALTER TABLE UZIVATELE ADD set_Dochazka int NULL DEFAULT (0);
END
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UZIVATELE_Ucty' AND COLUMN_NAME = 'ID_Typ')
BEGIN
    -- ID_Typ 1 = an account, 2 = a group (a group is named by its Login)
    ALTER TABLE UZIVATELE_Ucty ADD ID_Typ int NULL DEFAULT (1);
    ALTER TABLE UZIVATELE_Ucty ADD Popis nvarchar(255) NULL;
    ALTER TABLE UZIVATELE_Ucty ADD INDIV_RIGHTS int NULL DEFAULT (0);
    ALTER TABLE UZIVATELE_Ucty ADD Heslo_2 nvarchar(50) NULL;
    ALTER TABLE UZIVATELE_Ucty ADD Heslo_3 nvarchar(50) NULL;
    ALTER TABLE UZIVATELE_Ucty ADD DefaultIDStredisko int NULL DEFAULT (-1);
END
GO
-- the user list the pickers show (Uzivatele.UI.GetList, VyberUzivatele)
CREATE VIEW v_UZIVATELE_Seznam AS
SELECT UZIVATELE.ID,
       UZIVATELE.Date_Valid,
       isnull(UZIVATELE.Je_Supervisor, 0) AS Je_Supervisor,
       isnull(UZIVATELE.Je_Uzivatel, 1) AS Je_Uzivatel,
       isnull(UZIVATELE.Je_Uzivatel_Aktivni, 1) AS Je_Uzivatel_Aktivni,
       isnull(UZIVATELE.Je_Zamestnanec, 0) AS Je_Zamestnanec,
       isnull(UZIVATELE.Je_Zamestnanec_Aktivni, 0) AS Je_Zamestnanec_Aktivni,
       isnull(UZIVATELE.Is_Pokladna, 0) AS Is_Pokladna,
       isnull(UZIVATELE.Prijmeni, '') + ' ' + isnull(UZIVATELE.Jmeno, '') AS Uzivatel,
       isnull(UZIVATELE.SystemHidden, 0) AS SystemHidden
FROM UZIVATELE
GO


-- ---- Rights: the permission tree, who holds which right, and the access log -------------------------------
-- the tree: labels (Is_Label=1) group the rights; ID is the right's number (OveritOpravneni(ID)); ID_Level counts
-- from 1 with no gaps (sctlEditorOpravneni loads level 1 as roots, then each level under its ID_Parent)
CREATE TABLE UZIVATELE_Opravneni_Seznam (
    ID int NOT NULL PRIMARY KEY,
    ID_Parent int NULL DEFAULT (-1),
    ID_Level int NULL DEFAULT (0),
    Is_Label int NULL DEFAULT (0),
    Nazev nvarchar(255) NULL,
    Popis nvarchar(max) NULL
)
GO
-- a right held by a group or an account (ID_Uzivatel is the UZIVATELE_Ucty ID of either)
CREATE TABLE UZIVATELE_Opravneni (
    ID int NOT NULL PRIMARY KEY,
    ID_Uzivatel int NULL,
    ID_Opravneni int NULL,
    ID_Pridelil int NULL,
    OmezitPlatnost int NULL DEFAULT (0),
    PlatnostOd datetime NULL,
    PlatnostDo datetime NULL,
    Popis nvarchar(255) NULL
)
GO
CREATE TABLE UZIVATELE_Opravneni_Pristupy (
    ID int NOT NULL PRIMARY KEY,
    ID_Uzivatel int NULL,
    ID_Opravneni int NULL,
    Datum datetime NULL,
    Authorized int NULL DEFAULT (0)
)
GO
-- per-record advanced rights (NETCore UserPaths, frmAdvancedRight*)
CREATE TABLE UZIVATELE_AdvancedRights (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    GUID nvarchar(100) NULL,
    Nazev nvarchar(255) NULL,
    Popis nvarchar(255) NULL,
    ID_Skupina int NULL,
    ID_Uzivatel int NULL,
    Allow_View int NULL DEFAULT (0),
    Allow_Edit int NULL DEFAULT (0),
    Allow_Delete int NULL DEFAULT (0),
    Allow_Export int NULL DEFAULT (0),
    Allow_Delegate int NULL DEFAULT (0),
    DateRestriction int NULL DEFAULT (0),
    DateRestrictionTo datetime NULL
)
GO
CREATE TABLE UZIVATELE_CIS_Provereni (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(100) NULL,
    Popis nvarchar(255) NULL
)
GO
CREATE TABLE UZIVATELE_Prihlaseni (
    ID int NOT NULL PRIMARY KEY,
    ID_Uzivatel int NULL,
    Datum datetime NULL DEFAULT (getdate()),
    Stanice nvarchar(100) NULL
)
GO
-- chip cards of an account (Add_IDMedia, Uzivatele.Karty)
CREATE TABLE Uzivatele_IDMedia (
    ID int NOT NULL PRIMARY KEY,
    Kod nvarchar(100) NULL,
    Duvod nvarchar(255) NULL,
    IDUzivatel int NULL,
    IDUzivatelUcet int NULL,
    Aktivni int NULL DEFAULT (0),
    Datum_Prideleni datetime NULL,
    Datum_Zruseni datetime NULL,
    IDUzivatel_Zavedl int NULL,
    IDUzivatel_Zrusil int NULL
)
GO
-- cash desks a user may work at (Uzivatele.FrmPokladny); a cash desk is a user with Is_Pokladna=1
CREATE TABLE UZIVATELE_Pokladny (
    ID int NOT NULL PRIMARY KEY,
    ID_Uzivatel int NULL,
    ID_Pokladna int NULL
)
GO
-- a user's e-mail accounts (personal settings, setUzivatelEmailovyUcet)
CREATE TABLE UZIVATELE_EmailoveUcty (
    ID int NOT NULL PRIMARY KEY,
    IDUzivatel int NULL,
    Nazev nvarchar(100) NULL,
    SMTPServer nvarchar(150) NULL,
    SMTPPort int NULL DEFAULT (25),
    SMTPLogin nvarchar(100) NULL,
    SMTPPass nvarchar(100) NULL,
    SMTPMailFrom nvarchar(150) NULL,
    SMTPUseSSL int NULL DEFAULT (0)
)
GO

-- ---- Company, branches, cost centres, number series ----------------------------------------------------
CREATE TABLE GLOBAL_SidloFirmy (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(255) NULL,
    ADR_Nazev nvarchar(255) NULL,
    ADR_Ulice nvarchar(255) NULL,
    ADR_Mesto nvarchar(100) NULL,
    ADR_PSC nvarchar(20) NULL,
    ADR_Okres nvarchar(100) NULL,
    ADR_Kraj nvarchar(100) NULL,
    ADR_Stat nvarchar(100) NULL,
    ADR_IDStat int NULL,
    ADR_Telefon nvarchar(50) NULL,
    ADR_Fax nvarchar(50) NULL,
    ADR_Mobil nvarchar(50) NULL,
    ADR_Email nvarchar(150) NULL,
    ADR_Www nvarchar(150) NULL,
    ICO nvarchar(20) NULL,
    DIC nvarchar(20) NULL,
    ICDPH nvarchar(20) NULL,
    PlatceDPH int NULL DEFAULT (0),
    SpisovaZnacka1 nvarchar(100) NULL,
    SpisovaZnacka2 nvarchar(100) NULL,
    SpisovaZnacka3 nvarchar(100) NULL,
    SpisovaZnacka4 nvarchar(100) NULL,
    LicenceData nvarchar(max) NULL
)
GO
CREATE TABLE PROVOZOVNY (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(150) NULL,
    Popis nvarchar(255) NULL,
    Number nvarchar(20) NULL,
    Cislo nvarchar(20) NULL,
    ID_Vedouci int NULL,
    ADR_JakoSidlo int NULL DEFAULT (1),
    ADR_JinaFirma int NULL DEFAULT (0),
    ADR_Nazev nvarchar(255) NULL,
    ADR_Ulice nvarchar(255) NULL,
    ADR_Mesto nvarchar(100) NULL,
    ADR_PSC nvarchar(20) NULL,
    ADR_Okres nvarchar(100) NULL,
    ADR_Kraj nvarchar(100) NULL,
    ADR_Stat nvarchar(100) NULL,
    ADR_IDStat int NULL,
    ADR_Telefon nvarchar(50) NULL,
    ADR_Fax nvarchar(50) NULL,
    ADR_Mobil nvarchar(50) NULL,
    ADR_Email nvarchar(150) NULL,
    ADR_Www nvarchar(150) NULL,
    ADR_ICO nvarchar(20) NULL,
    ADR_DIC nvarchar(20) NULL,
    ADR_BankUcet nvarchar(50) NULL,
    ADR_BankUcetBanka nvarchar(100) NULL,
    CentralniObjednavky int NULL DEFAULT (0),
    CentralniObjednavky_IDSklad int NULL,
    CentralniObjednavky_IDStredisko int NULL,
    IDSklad_Odkup int NULL,
    IDSklad_Reklamace int NULL,
    IDSklad_Vratky int NULL,
    TypExpedice int NULL DEFAULT (0),
    PrintOrder int NULL DEFAULT (0),
    PrintVS int NULL DEFAULT (0),
    Print_IDReport int NULL,
    Print_PrinterName nvarchar(255) NULL,
    Print_VSName nvarchar(255) NULL,
    Archivace int NULL DEFAULT (0)
)
GO
CREATE TABLE PROVOZOVNY_CIS_Strediska (
    ID int NOT NULL PRIMARY KEY,
    ID_Provozovna int NULL,
    Number nvarchar(20) NULL,
    Nazev nvarchar(150) NULL,
    Popis nvarchar(255) NULL,
    Zkratka nvarchar(20) NULL,
    ID_Vedouci int NULL,
    Archivace int NULL DEFAULT (0),
    Locked int NULL DEFAULT (0),
    ADR_JinaFirma int NULL DEFAULT (0),
    ADR_Nazev nvarchar(255) NULL,
    ADR_Ulice nvarchar(255) NULL,
    ADR_Mesto nvarchar(100) NULL,
    ADR_PSC nvarchar(20) NULL,
    ADR_Okres nvarchar(100) NULL,
    ADR_Kraj nvarchar(100) NULL,
    ADR_Stat nvarchar(100) NULL,
    ADR_IDStat int NULL,
    ADR_Telefon nvarchar(50) NULL,
    ADR_Fax nvarchar(50) NULL,
    ADR_Mobil nvarchar(50) NULL,
    ADR_Email nvarchar(150) NULL,
    ADR_Www nvarchar(150) NULL,
    ADR_ICO nvarchar(20) NULL,
    ADR_DIC nvarchar(20) NULL,
    ADR_BankUcet nvarchar(50) NULL,
    ADR_BankUcetBanka nvarchar(100) NULL,
    Barvapozadi int NULL,
    Barvatextu int NULL
)
GO
CREATE TABLE PROVOZOVNY_Strediska_Sklady (
    ID int NOT NULL PRIMARY KEY,
    ID_Stredisko int NULL,
    ID_Sklad int NULL
)
GO
CREATE TABLE GLOBAL_CiselneRady_Typy (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(150) NULL
)
GO
CREATE TABLE GLOBAL_CiselneRady (
    ID int NOT NULL PRIMARY KEY,
    ID_Typ int NULL,
    ID_Stredisko int NULL DEFAULT (-1),
    Nazev nvarchar(150) NULL,
    Prefix nvarchar(20) NULL,
    Sufix nvarchar(20) NULL,
    NCount int NULL DEFAULT (6),
    ID_Aktual int NULL DEFAULT (0),
    Datum_Od datetime NULL,
    Datum_Do datetime NULL,
    Nahled nvarchar(100) NULL,
    CopyToNextYear int NULL DEFAULT (0)
)
GO

-- ---- Tasks, print library, telephony, TecDoc brand filter, e-shop blacklist --------------------------------
CREATE TABLE GLOBAL_TaskList (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(150) NULL,
    TaskKey nvarchar(50) NULL
)
GO
CREATE TABLE GLOBAL_Tasks (
    ID int NOT NULL PRIMARY KEY,
    ID_Ukol int NULL,
    ID_Typ int NULL DEFAULT (0),
    Hodina int NULL DEFAULT (0),
    Minuta int NULL DEFAULT (0),
    DenTydne int NULL,
    Den int NULL,
    Mesic int NULL,
    Active int NULL DEFAULT (0),
    Params nvarchar(max) NULL
)
GO
CREATE TABLE GLOBAL_Tasks_Refresh (
    ID int NOT NULL PRIMARY KEY,
    Datum datetime NULL
)
GO
CREATE TABLE PRINT_Report_Skupiny (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(150) NULL,
    ID_Knihovna int NULL,
    Email_Subject nvarchar(255) NULL,
    Email_Body nvarchar(max) NULL
)
GO
CREATE TABLE PRINT_Report (
    ID int NOT NULL PRIMARY KEY,
    ID_Skupina int NULL,
    ID_Knihovna int NULL,
    Nazev nvarchar(150) NULL,
    Report_Path nvarchar(255) NULL,
    Report_Qry nvarchar(max) NULL,
    Report_Qry_Test nvarchar(max) NULL,
    SortIndex int NULL DEFAULT (0),
    Default_Printer nvarchar(255) NULL,
    Default_Copies int NULL DEFAULT (1),
    Default_Quality nvarchar(50) NULL,
    Default_PaperSource nvarchar(50) NULL,
    Default_Orientation nvarchar(50) NULL,
    OtherPagePrinter nvarchar(255) NULL,
    LastPagePrinter nvarchar(255) NULL,
    MultiPrinterDoc int NULL DEFAULT (0),
    UsePSdefaultPrinter int NULL DEFAULT (0),
    UsePrintServer int NULL DEFAULT (0),
    Zakazat int NULL DEFAULT (0)
)
GO
CREATE TABLE PRINT_Report_Subreports (
    ID int NOT NULL PRIMARY KEY,
    ID_Report int NULL,
    Nazev nvarchar(150) NULL,
    Report_Qry nvarchar(max) NULL
)
GO
CREATE TABLE NETCOM_PhoneLines (
    ID int NOT NULL PRIMARY KEY,
    PBXType int NULL DEFAULT (0),
    Line_Num nvarchar(50) NULL,
    Line_Name nvarchar(150) NULL,
    ComputerName nvarchar(100) NULL,
    Typ int NULL DEFAULT (0),
    Current_UserID int NULL,
    Current_StateID int NULL,
    Current_CallerID nvarchar(50) NULL,
    Current_IDKontakt int NULL,
    Current_IDOsoba int NULL,
    Current_IDProvozovna int NULL,
    DialStart datetime NULL,
    RingStart datetime NULL,
    RegisterAgent int NULL DEFAULT (0),
    IsLoggedInGroup int NULL DEFAULT (0)
)
GO
CREATE TABLE TECDOC_Brands (
    ID int NOT NULL PRIMARY KEY,
    TecDoc_ID int NULL,
    Name nvarchar(150) NULL
)
GO
CREATE TABLE TecDoc_BrandsFilter (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    BrandNo int NULL,
    BrandName nvarchar(150) NULL
)
GO
CREATE TABLE SHOP_BlackList (
    ID int NOT NULL PRIMARY KEY,
    IPAdresa nvarchar(50) NULL,
    Datum datetime NULL DEFAULT (getdate())
)
GO

-- ---- Panels of attendance, carriers, stock export and currencies ------------------------------------------
CREATE TABLE DOCHAZKA_Terminal_Akce (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(100) NULL,
    Popis nvarchar(255) NULL,
    TypAkce int NULL DEFAULT (0),
    ID_ProtiAkce int NULL,
    ID_TypZaokrouhleni int NULL,
    Zaokrouhleni_M int NULL DEFAULT (0),
    Is_ReadOnly int NULL DEFAULT (0)
)
GO
CREATE TABLE DOCHAZKA_Terminal_Akce_Opravneni (
    ID int NOT NULL PRIMARY KEY,
    ID_Akce int NULL,
    ID_Uzivatel int NULL,
    ID_Stredisko int NULL
)
GO
CREATE TABLE DOCHAZKA_PracovniSmeny_Opravneni (
    ID int NOT NULL PRIMARY KEY,
    ID_Smena int NULL,
    ID_Uzivatel int NULL,
    ID_Stredisko int NULL
)
GO
CREATE TABLE DOPRAVA_Routen_Trasy (
    ID int NOT NULL PRIMARY KEY,
    ID_Doprava int NULL,
    Kod_Zeme nvarchar(10) NULL,
    PSC_OD nvarchar(10) NULL,
    PSC_DO nvarchar(10) NULL,
    Servisni_Kod nvarchar(20) NULL,
    Depo nvarchar(20) NULL,
    Trasa nvarchar(20) NULL
)
GO
CREATE TABLE EXPORTY_StavSkladu_Settings (
    ID int NOT NULL PRIMARY KEY,
    IDFormat int NULL,
    IDSklad int NULL,
    OutputFolder nvarchar(255) NULL,
    OutputFile nvarchar(255) NULL,
    Prirazka float NULL DEFAULT (0),
    ZahrnoutNuloveStavy int NULL DEFAULT (0),
    Poznamka nvarchar(255) NULL,
    FTPUpload int NULL DEFAULT (0),
    FTPActive int NULL DEFAULT (0),
    FTPServer nvarchar(150) NULL,
    FTPLogin nvarchar(100) NULL,
    FTPPass nvarchar(100) NULL,
    FTPFileName nvarchar(255) NULL
)
GO
CREATE TABLE GLOBAL_Meny_Zaokrouhleni (
    ID int NOT NULL PRIMARY KEY,
    ID_Mena int NULL,
    ID_Hodnota int NULL DEFAULT (-1),
    ID_Zpusob int NULL DEFAULT (-1),
    Splatnost int NULL,
    Splatnost_Typ int NULL
)
GO

-- ---- Seed rows -----------------------------------------------------------------------------------------
IF NOT EXISTS (SELECT * FROM GLOBAL_SidloFirmy WHERE ID = 1)
    INSERT INTO GLOBAL_SidloFirmy (ID, Nazev, ADR_Nazev, ADR_Ulice, ADR_Mesto, ADR_PSC, ADR_Stat, ADR_IDStat, ICO, DIC, PlatceDPH)
    VALUES (1, N'IxleZa s.r.o.', N'IxleZa s.r.o.', N'Hlavní 1', N'Praha', '11000', N'Česká republika', 501, '12345678', 'CZ12345678', 1)
GO
IF NOT EXISTS (SELECT * FROM PROVOZOVNY WHERE ID = 1)
    INSERT INTO PROVOZOVNY (ID, Nazev, Number, Cislo, ADR_JakoSidlo) VALUES (1, N'Hlavní provozovna', '01', '01', 1)
GO
IF NOT EXISTS (SELECT * FROM PROVOZOVNY_CIS_Strediska WHERE ID = 1)
    INSERT INTO PROVOZOVNY_CIS_Strediska (ID, ID_Provozovna, Number, Nazev, Archivace) VALUES (1, 1, '001', N'Hlavní středisko', 0)
GO
IF NOT EXISTS (SELECT * FROM GLOBAL_CiselneRady_Typy WHERE ID = 1)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (1, N'Příjemky')
GO
IF NOT EXISTS (SELECT * FROM GLOBAL_CiselneRady_Typy WHERE ID = 2)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (2, N'Doklady přijaté')
GO
IF NOT EXISTS (SELECT * FROM GLOBAL_CiselneRady WHERE ID = 1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Nahled)
    VALUES (1, 3002, 1, N'Faktury vydané', 'FV', '', 6, 0, 'FV000001')
GO
-- report groups (Printing.TypTiskopisu)
IF NOT EXISTS (SELECT * FROM PRINT_Report_Skupiny WHERE ID = 1)
    INSERT INTO PRINT_Report_Skupiny (ID, Nazev) VALUES (1, N'Faktury')
GO
IF NOT EXISTS (SELECT * FROM PRINT_Report_Skupiny WHERE ID = 2)
    INSERT INTO PRINT_Report_Skupiny (ID, Nazev) VALUES (2, N'Dobropisy')
GO
IF NOT EXISTS (SELECT * FROM PRINT_Report_Skupiny WHERE ID = 3)
    INSERT INTO PRINT_Report_Skupiny (ID, Nazev) VALUES (3, N'Zálohové faktury')
GO
IF NOT EXISTS (SELECT * FROM PRINT_Report_Skupiny WHERE ID = 4)
    INSERT INTO PRINT_Report_Skupiny (ID, Nazev) VALUES (4, N'Paragony')
GO
IF NOT EXISTS (SELECT * FROM PRINT_Report_Skupiny WHERE ID = 5)
    INSERT INTO PRINT_Report_Skupiny (ID, Nazev) VALUES (5, N'Dodací listy')
GO
-- the permission tree: labels 9001.., rights by their numbers
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 9001)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (9001, -1, 1, 1, N'Uživatelé')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 9002)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (9002, -1, 1, 1, N'Nastavení')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 256)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (256, 9001, 2, 0, N'Změna skupiny účtu')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 258)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (258, 9001, 2, 0, N'Nový účet')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 259)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (259, 9001, 2, 0, N'Úprava účtu')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 260)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (260, 9001, 2, 0, N'Odstranění účtu')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 262)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (262, 9001, 2, 0, N'Pokladny uživatele')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 263)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (263, 9001, 2, 0, N'Prověření uživatele')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 264)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (264, 9001, 2, 0, N'Nová skupina')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 265)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (265, 9001, 2, 0, N'Úprava skupiny')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 266)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (266, 9001, 2, 0, N'Odstranění skupiny')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 270)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (270, 9001, 2, 0, N'Čipové karty a hesla')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 340)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (340, 9001, 2, 0, N'Nový uživatel')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 341)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (341, 9001, 2, 0, N'Úprava uživatele')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 342)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (342, 9001, 2, 0, N'Archivace uživatele')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 343)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (343, 9001, 2, 0, N'Úprava vlastního záznamu')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 344)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (344, 9001, 2, 0, N'Práva uživatele')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 345)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (345, 9001, 2, 0, N'Hesla a karty uživatele')
GO
-- the stock-slip rights (Opravneni.enum_Opravneni, used by NETCore.Sklad.Vydejka)
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 9003)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (9003, -1, 1, 1, N'Sklad')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 701)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (701, 9003, 2, 0, N'Odstranění skladového dokladu')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 702)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (702, 9003, 2, 0, N'Nová položka skladového dokladu')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 703)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (703, 9003, 2, 0, N'Zobrazení položky skladového dokladu')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 704)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (704, 9003, 2, 0, N'Odstranění položky skladového dokladu')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 705)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (705, 9003, 2, 0, N'Vyprázdnění položky skladového dokladu (inventura)')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 706)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (706, 9003, 2, 0, N'Protizápis položky skladového dokladu')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 707)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (707, 9003, 2, 0, N'Odstranění skladové karty')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 708)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (708, 9003, 2, 0, N'Odstranění úhrady')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 283)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (283, 9002, 2, 0, N'Číselné řady')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 282)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (282, 9002, 2, 0, N'Licence')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 287)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (287, 9002, 2, 0, N'Sídlo firmy')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 288)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (288, 9002, 2, 0, N'Provozovny')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 289)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (289, 9002, 2, 0, N'Střediska')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 322)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (322, 9002, 2, 0, N'Seznam uživatelů')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 323)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (323, 9002, 2, 0, N'Skupiny uživatelů')
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Opravneni_Seznam WHERE ID = 324)
    INSERT INTO UZIVATELE_Opravneni_Seznam (ID, ID_Parent, ID_Level, Is_Label, Nazev) VALUES (324, 9002, 2, 0, N'Uživatelské předvolby')
GO

-- ---- Automatic items of a partner (Setting/ActiveXControls/sctlAutomatickePolozky, Add_AutomatickaPolozka) ----
-- One rule: for partner ID_Kontakt, product ID_Produkt is added when the delivery / country / amount conditions
-- (Pod_*) hold; ID_Akce 1 = card price, 2 = fixed price RS_PevnaCena, 3 = extra discount RS_Sleva, 9 = not posted.
CREATE TABLE AUTOMAT (
    ID int NOT NULL PRIMARY KEY,
    ID_Kontakt int NULL,
    ID_Produkt int NULL,
    Pod_ID_Doprava int NULL DEFAULT (-1),
    Pod_ID_Stat int NULL DEFAULT (-1),
    Pod_CastkaOd float NULL DEFAULT (0),
    Pod_CastkaDo float NULL DEFAULT (0),
    ID_Akce int NULL DEFAULT (1),
    RS_PevnaCena float NULL DEFAULT (0),
    RS_Sleva float NULL DEFAULT (0)
)
GO
-- ---- Report libraries a report belongs to (sctlTiskopisy, Add_Report: PRINT_Report.ID_Knihovna) -------------
CREATE TABLE PRINT_Report_Knihovny (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(150) NULL
)
GO
IF NOT EXISTS (SELECT * FROM PRINT_Report_Knihovny WHERE ID = 1)
    INSERT INTO PRINT_Report_Knihovny (ID, Nazev) VALUES (1, N'Standardní')
GO

-- ---- Attendance (NETCore/Dochazka, Setting/Forms/set_Dochazka) -------------------------------------------------
-- The greeting the attendance terminal shows a user (set_Dochazka saves it).
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UZIVATELE' AND COLUMN_NAME = 'Dochazka_Osloveni')
    ALTER TABLE UZIVATELE ADD Dochazka_Osloveni nvarchar(100) NULL;
GO
-- A user's recorded actions: one row per action ID_Akce (1 = work time, 3 = break) with its time Datum and the
-- time of its counter-action DatumProtiAkce (the departure, the end of the break), in shift ID_Smena.
CREATE TABLE PERSONALISTIKA_VykazPrace_Detaily (
    ID int NOT NULL PRIMARY KEY,
    ID_Uzivatel int NULL,
    ID_Akce int NULL,
    ID_Smena int NULL DEFAULT (-1),
    Datum datetime NULL,
    DatumProtiAkce datetime NULL
)
GO
-- One printed day of a user's monthly attendance (Dochazka.Print.GenerujDenniDataproTisk); the rows of one
-- printout share Guid.
CREATE TABLE PERSONALISTIKA_VykazPrace_Detaily_Print (
    ID int NOT NULL PRIMARY KEY,
    ID_Uzivatel int NULL,
    ID_Smena int NULL,
    Den int NULL,
    Mesic int NULL,
    Rok int NULL,
    PracovniDobaZacatek datetime NULL,
    PracovniDobaKonec datetime NULL,
    ObedniPauzaZacatek datetime NULL,
    ObedniPauzaKonec datetime NULL,
    Denvtydnu nvarchar(50) NULL,
    JeSvatek int NULL DEFAULT (0),
    DobaObedovePauzyText nvarchar(20) NULL,
    DobaPracovniDobyText nvarchar(20) NULL,
    DobaObedovePauzyMinuty float NULL DEFAULT (0),
    DobaPracovniDobyMinuty float NULL DEFAULT (0),
    Guid nvarchar(100) NULL
)
GO
