-- 003 Core: the central catalogue sync (IxlezaSyncManager.RunSyncManager, scheduled task "SYNC").
-- SQL Server dialect. Columns and tables the sync reads and writes that db/parts/40-stock.sql does not have (runs after it).

-- supplier stock rows (InsertBatchStockState.AddRow)
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SYSTEM_Kontakty_Dodavatele_StavSkladu' AND COLUMN_NAME = 'DatumAktualizace')
    ALTER TABLE SYSTEM_Kontakty_Dodavatele_StavSkladu ADD DatumAktualizace datetime NULL;
GO

-- a customer's login to the central sync (IxlezaSyncManager.VerifyUser)
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SYSTEM_Kontakty_Settings' AND COLUMN_NAME = 'CentralSyncLogin')
    ALTER TABLE SYSTEM_Kontakty_Settings ADD CentralSyncLogin nvarchar(100) NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SYSTEM_Kontakty_Settings' AND COLUMN_NAME = 'CentralSyncPwd')
    ALTER TABLE SYSTEM_Kontakty_Settings ADD CentralSyncPwd nvarchar(100) NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SYSTEM_Kontakty_Settings' AND COLUMN_NAME = 'CentralSyncEnabled')
    ALTER TABLE SYSTEM_Kontakty_Settings ADD CentralSyncEnabled int NULL DEFAULT (0);
GO

-- the warehouses (ID_Typ 2) and suppliers (ID_Typ 1) whose stock a customer sees through the sync
CREATE TABLE SYSTEM_Kontakty_AllowSupplier (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_Customer int NULL,
    ID_Supplier int NULL,
    ID_Typ int NULL
);
GO

-- the e-shop folder tree of universal parts and its links to group cards
CREATE TABLE SKLAD_Produkty_EshopStructure (
    ID int NOT NULL PRIMARY KEY,
    ID_Level int NULL,
    ID_Parent int NULL,
    ID_Uzivatel int NULL,
    Nazev nvarchar(250) NULL,
    Datum_Vytvoreno datetime NULL,
    Popis nvarchar(max) NULL,
    Expanded bit NULL DEFAULT (1),
    Deleted bit NULL DEFAULT (0),
    SortIndex int NULL DEFAULT (0)
);
GO
CREATE TABLE SKLAD_Produkty_EshopStructure_Connection (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_Skupina int NULL,
    ID_Slozka int NULL
);
GO
