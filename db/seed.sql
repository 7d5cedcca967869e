-- Rows the program needs to start (SQL Server dialect; safe to run again).
-- ERP user "admin" / "admin" (supervisor) for 002's login dialog.
IF NOT EXISTS (SELECT * FROM UZIVATELE WHERE ID = 1)
    INSERT INTO UZIVATELE (ID, Titul_Pred, Jmeno, Prijmeni, Titul_Za, Archivace, ID_Provereni)
    VALUES (1, '', N'Správce', N'Systému', '', 0, 99)
GO
-- group "Administratori" (a group is an account row whose Login is the group's name)
IF NOT EXISTS (SELECT * FROM UZIVATELE_Ucty WHERE ID = 1)
    INSERT INTO UZIVATELE_Ucty (ID, ID_Uzivatel, ID_Skupina, Login, Heslo, Pin, Je_Supervisor, BlockedModules, ID_Typ)
    VALUES (1, NULL, NULL, N'Administratori', '', 0, 1, '', 2)
GO
IF NOT EXISTS (SELECT * FROM UZIVATELE_Ucty WHERE ID = 2)
    INSERT INTO UZIVATELE_Ucty (ID, ID_Uzivatel, ID_Skupina, Login, Heslo, Pin, Je_Supervisor, BlockedModules)
    VALUES (2, 1, 1, N'admin', N'admin', 0, 1, '')
GO
-- project user "admin" / "admin" with every right (005 ProjectUsers.LogIn)
IF NOT EXISTS (SELECT * FROM PROJECT_Resources WHERE ID = 1)
    INSERT INTO PROJECT_Resources (ID, Name, Info, Login, Password, Email, Phone, IDPartner,
                                   Allow_Confirm, Allow_Projects, Allow_TaskManager, Allow_Charts, Allow_Setting, Allow_Users)
    VALUES (1, N'Správce', N'Interní uživatel', N'admin', N'admin', N'admin@localhost', '', -1, 1, 1, 1, 1, 1, 1)
GO
-- project web service (005 ProjectSetting.System.WebService.WebServiceURL, SET_ID 808810301):
-- the ProjectWS stand-in on this machine
IF NOT EXISTS (SELECT * FROM SETTING_Global WHERE SET_ID = 808810301)
    INSERT INTO SETTING_Global (SET_ID, SET_VALUE) VALUES (808810301, 'http://127.0.0.1:8731')
GO
IF NOT EXISTS (SELECT * FROM GLOBAL_Countries WHERE ID = 1)
    INSERT INTO GLOBAL_Countries (ID, CountryName, CountryCode) VALUES (1, N'Česká republika', 'CZ')
GO
IF NOT EXISTS (SELECT * FROM GLOBAL_Countries WHERE ID = 2)
    INSERT INTO GLOBAL_Countries (ID, CountryName, CountryCode) VALUES (2, N'Slovensko', 'SK')
GO
-- TecDoc catalogue: provider, language, country, country group and the service URL (the stand-in, stubs/TecDoc)
IF NOT EXISTS (SELECT 1 FROM Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID = 60000001) INSERT INTO Z_SYSTEM_GLOBAL_SETTING (SET_ID, SET_VALUE) VALUES (60000001, '21900');
IF NOT EXISTS (SELECT 1 FROM Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID = 60000002) INSERT INTO Z_SYSTEM_GLOBAL_SETTING (SET_ID, SET_VALUE) VALUES (60000002, 'cs');
IF NOT EXISTS (SELECT 1 FROM Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID = 60000003) INSERT INTO Z_SYSTEM_GLOBAL_SETTING (SET_ID, SET_VALUE) VALUES (60000003, 'CZ');
IF NOT EXISTS (SELECT 1 FROM Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID = 60000004) INSERT INTO Z_SYSTEM_GLOBAL_SETTING (SET_ID, SET_VALUE) VALUES (60000004, 'CZ');
IF NOT EXISTS (SELECT 1 FROM Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID = 60000108) INSERT INTO Z_SYSTEM_GLOBAL_SETTING (SET_ID, SET_VALUE) VALUES (60000108, 'http://127.0.0.1:14490/');
GO
