-- 003 Core settings/users area: columns and rows on tables other parts create, which run after
-- db/parts/10-settings-users.sql (so they cannot go there). Every statement is guarded, so it is a no-op once the owning part has them.
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'GLOBAL_DPH_Sazby' AND COLUMN_NAME = 'Active')
BEGIN
    ALTER TABLE GLOBAL_DPH_Sazby ADD Active int NULL DEFAULT (1);
    ALTER TABLE GLOBAL_DPH_Sazby ADD IDKey int NULL DEFAULT (0);
END
GO
UPDATE GLOBAL_DPH_Sazby SET IDKey = ID WHERE isnull(IDKey, 0) = 0
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_CIS_FormyUhrady' AND COLUMN_NAME = 'Support_Prevodem')
BEGIN
    ALTER TABLE DOKLADY_CIS_FormyUhrady ADD Support_Hotove int NULL DEFAULT (0);
    ALTER TABLE DOKLADY_CIS_FormyUhrady ADD Support_Prevodem int NULL DEFAULT (0);
END
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOPRAVA_CIS_Dopravci' AND COLUMN_NAME = 'Nazev')
BEGIN
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD Nazev nvarchar(100) NULL;
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD Odeslat int NULL DEFAULT (0);
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD OdeslatFTP int NULL DEFAULT (0);
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD OdeslatWebService int NULL DEFAULT (0);
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD WebServiceURL nvarchar(255) NULL;
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD Email nvarchar(150) NULL;
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD Predmet nvarchar(255) NULL;
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD [Text] nvarchar(max) NULL;
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD FTPServer nvarchar(150) NULL;
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD FTPUser nvarchar(100) NULL;
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD FTPPass nvarchar(100) NULL;
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD CustID nvarchar(50) NULL;
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD Sledovani int NULL DEFAULT (0);
    ALTER TABLE DOPRAVA_CIS_Dopravci ADD Sledovani_Adresa nvarchar(255) NULL;
END
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UCTO_DPH_CIS_Sazby' AND COLUMN_NAME = 'Radek')
BEGIN
    ALTER TABLE UCTO_DPH_CIS_Sazby ADD Radek nvarchar(20) NULL;
    ALTER TABLE UCTO_DPH_CIS_Sazby ADD Sazba float NULL DEFAULT (0);
END
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOCHAZKA_CIS_PracovniSmeny' AND COLUMN_NAME = 'Zkratka')
BEGIN
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD Zkratka nvarchar(20) NULL;
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD PocatekH int NULL DEFAULT (0);
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD PocatekM int NULL DEFAULT (0);
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD DelkaH int NULL DEFAULT (0);
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD DelkaM int NULL DEFAULT (0);
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD DelkaHTyden float NULL DEFAULT (0);
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD UvazekTyden float NULL DEFAULT (0);
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD Cas_H int NULL DEFAULT (0);
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD Cas_M int NULL DEFAULT (0);
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD ID_Stredisko int NULL DEFAULT (-1);
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD MinPocetPrac int NULL DEFAULT (0);
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD OptPocetPrac int NULL DEFAULT (0);
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD MaxPocetPrac int NULL DEFAULT (0);
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD Barvatextu int NULL;
    ALTER TABLE DOCHAZKA_CIS_PracovniSmeny ADD Barvapozadi int NULL;
END
GO
-- e-shop settings panel: the SMTP port field accepts 1..65000, so the stored value must be one
IF NOT EXISTS (SELECT * FROM Z_SYSTEM_GLOBAL_SETTING WHERE SET_ID = 20000020)
    INSERT INTO Z_SYSTEM_GLOBAL_SETTING (SET_ID, SET_VALUE) VALUES (20000020, '25')
GO
-- the country code list (a_Ciselnik CiselnikID 5: Val_1 the name) the address forms pick from (company seat, branches)
IF NOT EXISTS (SELECT * FROM a_Ciselnik WHERE ID = 501)
    INSERT INTO a_Ciselnik (ID, CiselnikID, Val_, Val_1, Val_2, SortIndex) VALUES (501, 5, 'CZ', N'Česká republika', 'CZ', 1)
GO
IF NOT EXISTS (SELECT * FROM a_Ciselnik WHERE ID = 502)
    INSERT INTO a_Ciselnik (ID, CiselnikID, Val_, Val_1, Val_2, SortIndex) VALUES (502, 5, 'SK', N'Slovenská republika', 'SK', 2)
GO
-- the main warehouse belongs to the main cost centre (Sklad.UI.SeznamSkladu by cost centre; the user form's warehouse list)
IF NOT EXISTS (SELECT * FROM PROVOZOVNY_CIS_Sklady WHERE ID = 1)
    INSERT INTO PROVOZOVNY_CIS_Sklady (ID, ID_Provozovna, ID_Stredisko, ID_Level, Name, Number, Popis, Archivace, Locked) VALUES (1, 1, 1, 1, N'Hlavní sklad', '01', N'', 0, 0)
GO
IF NOT EXISTS (SELECT * FROM PROVOZOVNY_Strediska_Sklady WHERE ID = 1)
    INSERT INTO PROVOZOVNY_Strediska_Sklady (ID, ID_Stredisko, ID_Sklad) VALUES (1, 1, 1)
GO
