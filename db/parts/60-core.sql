-- Core (003) foundation: the tables its data access, session, events and grid framework read
-- and write (SQL Server dialect).
-- (GLOBAL_Seting_User, the saved grid layouts, and STANICE are already in db/schema.sql.)

-- Global settings (Setting.Service.VerifySetID, SettingFor*, Settings.System.*).
CREATE TABLE Z_SYSTEM_GLOBAL_SETTING (
    SET_ID int NOT NULL PRIMARY KEY,
    SET_VALUE nvarchar(max) NULL,
    SET_VALUE_N float NULL
);

-- Per-user settings (Setting.Service.VerifySetID(ID, IDUzivatel, ...), Settings.User.*).
CREATE TABLE GLOBAL_Setting_User (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    SET_ID int NOT NULL,
    SET_IDUser int NOT NULL,
    SET_VALUE nvarchar(max) NULL,
    SET_VALUE_N nvarchar(max) NULL
);

-- System events polled by EventsWatcher (one row per event id, last time raised).
CREATE TABLE _Sysevents (
    ID_Event int NOT NULL PRIMARY KEY,
    Datum datetime NULL,
    UsersDestination nvarchar(max) NULL
);

-- Users online (EventsWatcher.SyseventsUsers: heartbeat every 20 s, row expires at DateForDelete).
CREATE TABLE _Sysevents_Users (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_Uzivatel int NULL,
    GUID nvarchar(100) NULL,
    Stanice nvarchar(100) NULL,
    Datum datetime NULL,
    DateForDelete datetime NULL,
    AppType int NULL
);

-- Public holidays (DateTime.mdDateTime: working days).
CREATE TABLE PERIODY_CIS_Svatky (
    ID int NOT NULL PRIMARY KEY,
    Den int NULL,
    Mesic int NULL,
    Nazev nvarchar(100) NULL
);
