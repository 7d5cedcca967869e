-- IxleZa database schema (SQL Server dialect).
-- Tables that the connect dialog, both logins (002 ERP login, 005 project login), Core's grid layouts
-- and settings, and the 005 project program read and write. Rows are numbered by the code itself
-- (Database.NewID = Max(ID)+1, INSERT … SELECT Max(ID)+1), so ID columns are plain keys without IDENTITY.
-- Database.NewID inserts only ID: every other column is nullable or has a default.
-- Other areas add their tables in db/parts/*.sql.

-- ---- ERP users (002 dlgLogin's login queries, 003 mdCurrent) -----------------------------------
CREATE TABLE UZIVATELE (
    ID int NOT NULL PRIMARY KEY,
    Titul_Pred nvarchar(20) NULL,
    Jmeno nvarchar(50) NULL,
    Prijmeni nvarchar(50) NULL,
    Titul_Za nvarchar(20) NULL,
    Archivace int NULL DEFAULT (0),
    ID_Provereni int NULL DEFAULT (0),
    Email nvarchar(100) NULL,
    Telefon nvarchar(50) NULL,
    set_ID_Provozovna int NULL,
    set_ID_Stredisko int NULL,
    set_ID_Sklad int NULL,
    set_WindowState int NULL
)
GO
-- accounts and groups (a group is a row of this table too; its name is its Login)
CREATE TABLE UZIVATELE_Ucty (
    ID int NOT NULL PRIMARY KEY,
    ID_Uzivatel int NULL,
    ID_Skupina int NULL,
    Login nvarchar(50) NULL,
    Heslo nvarchar(50) NULL,
    Pin int NULL DEFAULT (0),
    Je_Supervisor int NULL DEFAULT (0),
    BlockedModules nvarchar(max) NULL
)
GO
-- workstations (003 mdCurrent.Computer)
CREATE TABLE STANICE (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(100) NULL,
    Nazev_System nvarchar(100) NULL
)
GO

-- ---- Core: grid layouts (ctlVzhled: Nastaveni is the layout as bytes) and settings ---------------------
CREATE TABLE GLOBAL_Seting_User (
    ID int NOT NULL PRIMARY KEY,
    ID_Uzivatel int NULL,
    GUID nvarchar(100) NULL,
    Nazev nvarchar(255) NULL,
    Popis nvarchar(max) NULL,
    Nastaveni varbinary(max) NULL,
    IsDefault bit NULL DEFAULT 0
)
GO
CREATE TABLE SETTING_Global (
    SET_ID int NOT NULL PRIMARY KEY,
    SET_VALUE nvarchar(max) NULL,
    SET_VALUE_N nvarchar(max) NULL
)
GO
CREATE TABLE SETTING_USER (
    SET_ID int NOT NULL,
    SET_IDUser int NOT NULL,
    SET_VALUE nvarchar(max) NULL,
    SET_VALUE_N nvarchar(max) NULL,
    CONSTRAINT PK_SETTING_USER PRIMARY KEY (SET_ID, SET_IDUser)
)
GO
CREATE TABLE GLOBAL_Countries (
    ID int NOT NULL PRIMARY KEY,
    CountryName nvarchar(100) NULL,
    CountryCode nvarchar(10) NULL
)
GO

-- ---- 005 project management -------------------------------------------------------------------------
CREATE TABLE PROJECT (
    ID int NOT NULL PRIMARY KEY,
    Name nvarchar(150) NULL,
    GroupName nvarchar(50) NULL,
    Description nvarchar(max) NULL,
    IDTemplate int NULL DEFAULT (-1),
    IDPartner int NULL DEFAULT (-1),
    IsInternal int NULL DEFAULT (0),
    DateStart datetime NULL DEFAULT (getdate()),
    DateFinished datetime NULL
)
GO
CREATE TABLE PROJECT_Items (
    ID int NOT NULL PRIMARY KEY,
    IDProject int NULL DEFAULT (-1),
    IDTemplateItem int NULL DEFAULT (-1),
    IDPredecessor int NULL DEFAULT (-1),
    IDThirdParty int NULL,
    TaskIndex int NULL DEFAULT (0),
    TaskName nvarchar(50) NULL,
    TaskGroup nvarchar(50) NULL,
    Description nvarchar(4000) NULL,
    Resources nvarchar(255) NULL,
    Duration_Days int NULL DEFAULT (0),
    Duration_Hours int NULL DEFAULT (0),
    DependentOnThirdParty int NULL DEFAULT (0),
    Priority int NULL DEFAULT (0),
    IDType int NULL DEFAULT (0),
    IDUserCreated int NULL,
    IDUserAssigned int NULL,
    IDUserChanged int NULL,
    CreatedDate datetime NULL DEFAULT (getdate()),
    ChangedDate datetime NULL,
    TaskStarted int NULL DEFAULT (0),
    TaskStartedDate datetime NULL,
    TaskFinished int NULL DEFAULT (0),
    TaskFinishedDate datetime NULL,
    PlanedDate_Start datetime NULL,
    PlanedDate_Finish datetime NULL,
    PlanedHours decimal(18, 2) NULL DEFAULT (0),
    IDPartner int NULL DEFAULT (-1),
    PartnerName nvarchar(150) NULL,
    HasAttachement int NULL DEFAULT (0),
    HasComment int NULL DEFAULT (0),
    ViewInEvents int NULL DEFAULT (0),
    EventDate datetime NULL,
    Recurrence int NULL DEFAULT (0),
    IsCharged int NULL DEFAULT (0),
    ChargePerHour money NULL DEFAULT (0),
    ChargeTotal money NULL DEFAULT (0),
    ChargeConfirmed int NULL DEFAULT (0),
    ChargeConfirmedDate datetime NULL,
    ChargeFinished int NULL DEFAULT (0),
    ChargeFinishedDate datetime NULL
)
GO
CREATE TABLE PROJECT_Items_Recurrence (
    ID int NOT NULL PRIMARY KEY,
    IDProjectItem int NULL,
    RecurDate datetime NULL,
    TaskStarted int NULL DEFAULT (0),
    TaskStartedDate datetime NULL,
    TaskFinished int NULL DEFAULT (0),
    TaskFinishedDate datetime NULL
)
GO
CREATE TABLE PROJECT_Items_Comment (
    ID int NOT NULL PRIMARY KEY,
    IDTaskItem int NULL,
    IDProject int NULL,
    IDUser int NULL,
    Comment nvarchar(max) NULL,
    Datum datetime NULL DEFAULT (getdate())
)
GO
CREATE TABLE PROJECT_Items_Recipient (
    ID int NOT NULL PRIMARY KEY,
    IDProject int NULL,
    IDProjectItem int NULL,
    IDUser int NULL
)
GO
CREATE TABLE PROJECT_Events (
    ID int NOT NULL PRIMARY KEY,
    IDProject int NULL DEFAULT (-1),
    IDUserAssigned int NULL,
    DateStart datetime NULL DEFAULT (getdate()),
    DateFinish datetime NULL DEFAULT (getdate()),
    GroupName nvarchar(50) NULL,
    EventName nvarchar(150) NULL,
    EventDesc nvarchar(max) NULL,
    PartnerName nvarchar(150) NULL,
    Priority int NULL DEFAULT (0),
    TimeUsingType int NULL DEFAULT (0)
)
GO
CREATE TABLE PROJECT_Partners (
    ID int NOT NULL PRIMARY KEY,
    PartnerName nvarchar(150) NULL,
    PartnerAddress1 nvarchar(150) NULL,
    PartnerAddress2 nvarchar(150) NULL,
    PartnerAddress3 nvarchar(150) NULL,
    PartnerAddress4 nvarchar(150) NULL,
    PartnerCountry int NULL,
    PartnerBussinesContact nvarchar(150) NULL,
    PartnerBussinesContactTel nvarchar(50) NULL,
    PartnerBussinesContactEmail nvarchar(150) NULL,
    PartnerTechnicalContact nvarchar(150) NULL,
    PartnerTechnicalContactTel nvarchar(50) NULL,
    PartnerTechnicalContactEmail nvarchar(150) NULL,
    PartnerAdministrativeContact nvarchar(150) NULL,
    PartnerAdministrativeContactTel nvarchar(50) NULL,
    PartnerAdministrativeContactEmail nvarchar(150) NULL,
    PortalLogin nvarchar(50) NULL,
    PortalPassword nvarchar(50) NULL,
    HasAttachement int NULL DEFAULT (0),
    DateCreated datetime NULL DEFAULT (getdate()),
    IDUserCreated int NULL DEFAULT (-1)
)
GO
CREATE TABLE PROJECT_Resources (
    ID int NOT NULL PRIMARY KEY,
    Name nvarchar(100) NULL,
    Info nvarchar(255) NULL,
    Login nvarchar(50) NULL,
    Password nvarchar(50) NULL,
    Email nvarchar(150) NULL,
    Phone nvarchar(50) NULL,
    IDPartner int NULL DEFAULT (-1),
    Allow_Confirm int NULL DEFAULT (0),
    Allow_Projects int NULL DEFAULT (0),
    Allow_TaskManager int NULL DEFAULT (0),
    Allow_Charts int NULL DEFAULT (0),
    Allow_Setting int NULL DEFAULT (0),
    Allow_Users int NULL DEFAULT (0)
)
GO
-- who may see whose tasks (IDResource sees the tasks of IDResourceAllowed)
CREATE TABLE PROJECT_Resources_Allow (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IDResource int NULL,
    IDResourceAllowed int NULL
)
GO
CREATE TABLE PROJECT_Templates (
    ID int NOT NULL PRIMARY KEY,
    Name nvarchar(150) NULL,
    Description nvarchar(max) NULL
)
GO
CREATE TABLE PROJECT_Templates_Items (
    ID int NOT NULL PRIMARY KEY,
    IDTemplate int NULL,
    IDPredecessor int NULL DEFAULT (-1),
    IDThirdParty int NULL,
    TaskIndex int NULL DEFAULT (0),
    TaskName nvarchar(50) NULL,
    TaskGroup nvarchar(50) NULL,
    Resources nvarchar(255) NULL,
    Duration_Days int NULL DEFAULT (0),
    Duration_Hours int NULL DEFAULT (0),
    DependentOnThirdParty int NULL DEFAULT (0),
    IDUserAssigned int NULL
)
GO
CREATE TABLE PROJECT_Groups (
    ID int NOT NULL PRIMARY KEY,
    GroupName nvarchar(50) NULL,
    GroupColor int NULL DEFAULT (0)
)
GO
CREATE TABLE PROJECT_ItemsGroups (
    ID int NOT NULL PRIMARY KEY,
    GroupName nvarchar(50) NULL,
    GroupColor int NULL DEFAULT (0)
)
GO
