-- Documents, orders, offers, complaints, returns (003 Core): the tables that
-- NETCore/Doklady (issued, received, other, imports), NETCore/Objednavky, NETCore/Nabidky,
-- NETCore/Reklamace, NETCore/ZpetneListy, the root Doklady/Nabidky/Poptavky/Objednavky folders
-- and the document forms read and write (SQL Server dialect). Columns are the ones their SQL
-- names. Rows are made by Database.NewID (INSERT (ID) SELECT MAX(ID)+1) and then filled by an
-- UPDATE ... WHERE ID=, so every column but ID is nullable; amounts and flags default to 0.

CREATE TABLE DOKLADY (
    ID int NOT NULL PRIMARY KEY,
    Mena int NULL,
    Adresa_DOD_DIC nvarchar(255) NULL,
    Adresa_DOD_ICDPH nvarchar(255) NULL,
    Adresa_DOD_ICO nvarchar(255) NULL,
    Adresa_DOD_Kraj nvarchar(255) NULL,
    Adresa_DOD_Mesto nvarchar(255) NULL,
    Adresa_DOD_Nazev nvarchar(255) NULL,
    Adresa_DOD_Okres nvarchar(255) NULL,
    Adresa_DOD_PSC nvarchar(255) NULL,
    Adresa_DOD_Spis nvarchar(255) NULL,
    Adresa_DOD_Stat nvarchar(255) NULL,
    Adresa_DOD_Ulice nvarchar(255) NULL,
    Adresa_ODB_DIC nvarchar(255) NULL,
    Adresa_ODB_ICDPH nvarchar(255) NULL,
    Adresa_ODB_ICO nvarchar(255) NULL,
    Adresa_ODB_Kraj nvarchar(255) NULL,
    Adresa_ODB_Mesto nvarchar(255) NULL,
    Adresa_ODB_Nazev nvarchar(255) NULL,
    Adresa_ODB_Okres nvarchar(255) NULL,
    Adresa_ODB_PSC nvarchar(255) NULL,
    Adresa_ODB_Stat nvarchar(255) NULL,
    Adresa_ODB_Ulice nvarchar(255) NULL,
    Adresa_PRJ_DIC nvarchar(255) NULL,
    Adresa_PRJ_ICO nvarchar(255) NULL,
    Adresa_PRJ_Kraj nvarchar(255) NULL,
    Adresa_PRJ_Mesto nvarchar(255) NULL,
    Adresa_PRJ_Nazev nvarchar(255) NULL,
    Adresa_PRJ_Okres nvarchar(255) NULL,
    Adresa_PRJ_PSC nvarchar(255) NULL,
    Adresa_PRJ_Stat nvarchar(255) NULL,
    Adresa_PRJ_Ulice nvarchar(255) NULL,
    BonusPointsEnabled int NULL DEFAULT 0,
    Castka float NULL DEFAULT 0,
    Castka_Celkem float NULL DEFAULT 0,
    Castka_Celkem_Cizi float NULL DEFAULT 0,
    Castka_Cizi float NULL DEFAULT 0,
    Castka_DPH float NULL DEFAULT 0,
    Castka_DPH_Cizi float NULL DEFAULT 0,
    Castka_Zaklad float NULL DEFAULT 0,
    Castka_Zaklad_Cizi float NULL DEFAULT 0,
    Castka_Zaloha float NULL DEFAULT 0,
    Castka_Zaloha_Cizi float NULL DEFAULT 0,
    Castka_Zaokrouhleni float NULL DEFAULT 0,
    Castka_Zaokrouhleni_Cizi float NULL DEFAULT 0,
    Cislo_Dokladu nvarchar(255) NULL,
    Cislo_Interni int NULL,
    Datum datetime NULL,
    Datum_Prijeti datetime NULL,
    Datum_Splatnost datetime NULL,
    Datum_Vytvoreni datetime NULL,
    Datum_ZdanPlneni datetime NULL,
    DOD_Banka_Nazev nvarchar(255) NULL,
    DOD_Banka_Ucet nvarchar(255) NULL,
    DOD_Email nvarchar(255) NULL,
    DOD_Fax nvarchar(255) NULL,
    DOD_Mobil nvarchar(255) NULL,
    DOD_Telefon nvarchar(255) NULL,
    DOD_Www nvarchar(255) NULL,
    ID_Doprava int NULL,
    ID_DruhDokladu int NULL,
    ID_FormaUhrady int NULL,
    ID_Kontakt int NULL,
    ID_Mena int NULL,
    ID_Mena_Cizi int NULL,
    ID_Objednatel int NULL,
    ID_Obsah int NULL,
    ID_Obsah_Stav int NULL,
    ID_Pohledavka int NULL,
    ID_Prijemce int NULL,
    ID_Pripad int NULL,
    ID_Provereni int NULL,
    ID_Sklad int NULL,
    ID_Smlouva int NULL,
    ID_Stredisko int NULL,
    ID_TypCeny int NULL,
    ID_TypDokladu int NULL,
    ID_Uzivatel int NULL,
    ID_Zamestnanec int NULL,
    ID_Zarazeni int NULL,
    Je_Storno int NULL DEFAULT 0,
    Je_Zahranicni int NULL DEFAULT 0,
    Kurz float NULL DEFAULT 0,
    Kurz2 float NULL DEFAULT 0,
    Kurz_Ucto float NULL DEFAULT 0,
    Kurz_Ucto2 float NULL DEFAULT 0,
    LevelLock int NULL DEFAULT 0,
    ODB_Banka_Nazev nvarchar(255) NULL,
    ODB_Banka_Ucet nvarchar(255) NULL,
    ODB_Email nvarchar(255) NULL,
    ODB_Fax nvarchar(255) NULL,
    ODB_Mobil nvarchar(255) NULL,
    ODB_Telefon nvarchar(255) NULL,
    ODB_Www nvarchar(255) NULL,
    Podpis_LEVEL1 int NULL DEFAULT 0,
    Podpis_LEVEL1_Datum datetime NULL,
    Podpis_LEVEL1_IDUzivatel int NULL,
    Podpis_LEVEL2 int NULL DEFAULT 0,
    Podpis_LEVEL2_Datum datetime NULL,
    Podpis_LEVEL2_IDUzivatel int NULL,
    Podpis_LEVEL3 int NULL DEFAULT 0,
    Podpis_LEVEL3_Datum datetime NULL,
    Podpis_LEVEL3_IDUzivatel int NULL,
    Podpis_LEVEL4 int NULL DEFAULT 0,
    Podpis_LEVEL4_Datum datetime NULL,
    Podpis_LEVEL4_IDUzivatel int NULL,
    Podpis_LEVEL5 int NULL DEFAULT 0,
    Podpis_LEVEL5_Datum datetime NULL,
    Podpis_LEVEL5_IDUzivatel int NULL,
    Podpis_LEVEL6 int NULL DEFAULT 0,
    Podpis_LEVEL6_Datum datetime NULL,
    Podpis_LEVEL6_IDUzivatel int NULL,
    Podpis_LEVEL7 int NULL DEFAULT 0,
    Podpis_LEVEL7_Datum datetime NULL,
    Podpis_LEVEL7_IDUzivatel int NULL,
    Podpis_LEVEL8 int NULL DEFAULT 0,
    Podpis_LEVEL8_Datum datetime NULL,
    Podpis_LEVEL8_IDUzivatel int NULL,
    Poznamka nvarchar(max) NULL,
    Poznamka_pro_tisk nvarchar(max) NULL,
    Printed int NULL DEFAULT 0,
    PrintedOnFiskal int NULL DEFAULT 0,
    PRJ_Banka_Nazev nvarchar(255) NULL,
    PRJ_Banka_Ucet nvarchar(255) NULL,
    PRJ_Email nvarchar(255) NULL,
    PRJ_Fax nvarchar(255) NULL,
    PRJ_Mobil nvarchar(255) NULL,
    PRJ_Telefon nvarchar(255) NULL,
    PRJ_Www nvarchar(255) NULL,
    Rozvoz int NULL DEFAULT 0,
    Rozvoz_IDRidic int NULL,
    StornoDoklad int NULL DEFAULT 0,
    StornoDoklad_IDOrigin int NULL,
    UCT_Mesic int NULL,
    UCT_Rok int NULL,
    UCT_Zamek int NULL DEFAULT 0,
    VariabilniSymbol int NULL,
    Zaokrouhleni_Styl int NULL,
    Zaokrouhleni_Typ int NULL,
    Castka_Rozcleneno float NULL DEFAULT 0,
    UCT_Predkontovano int NULL DEFAULT 0,
    UCT_Zamek_Datum datetime NULL,
    UCT_Zamek_IDUzivatel int NULL
);

CREATE TABLE DOKLADY_CIS_Druhy (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(255) NULL
);

CREATE TABLE DOKLADY_CIS_Druh_Prijmu (
    ID int NOT NULL PRIMARY KEY,
    Popis nvarchar(255) NULL,
    Statistiky int NULL
);

CREATE TABLE DOKLADY_CIS_FormyUhrady (
    ID int NOT NULL PRIMARY KEY,
    FormaUhrady nvarchar(255) NULL
);

CREATE TABLE DOKLADY_CIS_Typy (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(255) NULL
);

CREATE TABLE DOKLADY_CustomInfo (
    ID int NOT NULL PRIMARY KEY,
    BonusoveBody float NULL,
    ID_Doklad int NULL,
    PohledavkyDL float NULL,
    PohledavkyFA float NULL
);

CREATE TABLE DOKLADY_DPH (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Dan float NULL,
    Dan_Cizi float NULL,
    ID_Doklad int NULL,
    Sazba float NULL,
    Sazba_Nazev nvarchar(255) NULL,
    SDani float NULL,
    SDani_Cizi float NULL,
    Zaklad float NULL,
    Zaklad_Cizi float NULL
);

CREATE TABLE DOKLADY_Factoring (
    ID int NOT NULL PRIMARY KEY,
    ID_Doklad int NULL
);

CREATE TABLE DOKLADY_Polozky (
    ID int NOT NULL PRIMARY KEY,
    ID_Objednavka_Polozka int NULL,
    AST_Zaloha_Dodano int NULL DEFAULT 0,
    Cena float NULL DEFAULT 0,
    Cena_Celkem float NULL DEFAULT 0,
    Cena_Celkem_Cenik float NULL DEFAULT 0,
    Cena_Celkem_Cizi float NULL DEFAULT 0,
    Cena_Celkem_DPH float NULL DEFAULT 0,
    Cena_Celkem_DPH_Cizi float NULL DEFAULT 0,
    Cena_Celkem_PoSleve float NULL DEFAULT 0,
    Cena_Celkem_PoSleve_Cizi float NULL DEFAULT 0,
    Cena_MJ float NULL DEFAULT 0,
    Cena_MJ_cizi float NULL DEFAULT 0,
    Cena_MJ_DPH float NULL DEFAULT 0,
    Cena_MJ_Nakupni float NULL DEFAULT 0,
    Cena_MJ_PoSleve float NULL DEFAULT 0,
    Cena_MJ_PoSleve_Cizi float NULL DEFAULT 0,
    Cena_MJ_Pult float NULL DEFAULT 0,
    Cena_MJ_Skladova float NULL DEFAULT 0,
    Cizi_Kod nvarchar(255) NULL,
    Cizi_Nazev nvarchar(255) NULL,
    Cizi_Znacka nvarchar(255) NULL,
    DPHSazba float NULL DEFAULT 0,
    GUID nvarchar(100) NULL,
    GUIDSource nvarchar(100) NULL,
    ID_ASTKarta int NULL,
    ID_DodaciList int NULL,
    ID_Doklad int NULL,
    ID_Doklad_2 int NULL,
    ID_DPH int NULL,
    ID_DruhPohybu int NULL,
    ID_Mena int NULL,
    ID_MJednotka int NULL,
    ID_Objednavka int NULL,
    ID_OriginItem int NULL,
    ID_PolozkaZdroj int NULL,
    ID_Prijemka int NULL,
    ID_Pripad int NULL,
    ID_Prodejce int NULL,
    ID_Produkt int NULL,
    ID_SkladKarta int NULL,
    ID_Skupina int NULL,
    ID_Typ int NULL,
    ID_TypKorekce int NULL,
    ID_Vyrobek int NULL,
    Je_Zaokrouhleni int NULL DEFAULT 0,
    Kurz float NULL DEFAULT 0,
    Mnozstvi float NULL DEFAULT 0,
    Mnozstvi_Dodane float NULL DEFAULT 0,
    Mnozstvi_Prijem float NULL DEFAULT 0,
    Mnozstvi_Vydane float NULL DEFAULT 0,
    Mnozstvi_Vydej float NULL DEFAULT 0,
    Mnozstvi_Zakaznici float NULL DEFAULT 0,
    Nazev nvarchar(255) NULL,
    Nazev_2 nvarchar(255) NULL,
    Poznamka nvarchar(max) NULL,
    PrijmoutNaSklad int NULL DEFAULT 0,
    PrijmutoNaSklad int NULL DEFAULT 0,
    Sleva_Castka float NULL DEFAULT 0,
    Sleva_Castka_Cizi float NULL DEFAULT 0,
    Sleva_Procenta float NULL DEFAULT 0,
    Zaruka_Dny int NULL,
    Zaruka_Mesice int NULL,
    Zaruka_Roky int NULL
);

CREATE TABLE DOKLADY_Polozky_Sernum (
    ID int NOT NULL PRIMARY KEY,
    Cislo nvarchar(255) NULL,
    ID_Doklad_In int NULL,
    ID_Polozka_In int NULL,
    ID_Polozka_Out int NULL,
    ID_SkladKarta int NULL
);

CREATE TABLE DOKLADY_Polozky_Storno (
    ID int NOT NULL PRIMARY KEY,
    Cena_Celkem float NULL DEFAULT 0,
    Cena_Celkem_Cenik float NULL DEFAULT 0,
    Cena_Celkem_Cizi float NULL DEFAULT 0,
    Cena_Celkem_DPH float NULL DEFAULT 0,
    Cena_Celkem_DPH_Cizi float NULL DEFAULT 0,
    Cena_Celkem_PoSleve float NULL DEFAULT 0,
    Cena_Celkem_PoSleve_Cizi float NULL DEFAULT 0,
    Cena_MJ float NULL DEFAULT 0,
    Cena_MJ_Cizi float NULL DEFAULT 0,
    Cena_MJ_DPH float NULL DEFAULT 0,
    Cena_MJ_Nakupni float NULL DEFAULT 0,
    Cena_MJ_PoSleve float NULL DEFAULT 0,
    Cena_MJ_PoSleve_Cizi float NULL DEFAULT 0,
    Cena_MJ_Pult float NULL DEFAULT 0,
    Cena_MJ_Skladova float NULL DEFAULT 0,
    Deleted_Date datetime NULL,
    Deleted_IDAction int NULL,
    Deleted_IDUzivatel int NULL,
    DPHSazba float NULL DEFAULT 0,
    ID_Doklad int NULL,
    ID_Doklad_2 int NULL,
    ID_DPH int NULL,
    ID_MJednotka int NULL,
    ID_Objednavka int NULL,
    ID_Origin int NULL,
    ID_PolozkaZdroj int NULL,
    ID_Prijemka int NULL,
    ID_Prodejce int NULL,
    ID_Produkt int NULL,
    ID_SkladKarta int NULL,
    ID_Skupina int NULL,
    ID_Typ int NULL,
    ID_TypKorekce int NULL,
    Kurz float NULL DEFAULT 0,
    Mnozstvi_Prijem float NULL DEFAULT 0,
    Mnozstvi_Vydej float NULL DEFAULT 0,
    Nazev_2 nvarchar(255) NULL,
    Poznamka nvarchar(max) NULL,
    Sleva_Castka float NULL DEFAULT 0,
    Sleva_Castka_Cizi float NULL DEFAULT 0,
    Sleva_Procenta float NULL DEFAULT 0
);

CREATE TABLE DOKLADY_Polozky_Typy (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(255) NULL
);

CREATE TABLE DOKLADY_Prejimka (
    ID int NOT NULL PRIMARY KEY,
    Cena_Cenik float NULL DEFAULT 0,
    Cena_Fakturace float NULL DEFAULT 0,
    Cena_Rozdil float NULL DEFAULT 0,
    ID_Doklad int NULL,
    ID_Polozka int NULL,
    ID_Produkt int NULL,
    MJ_Dodano float NULL,
    MJ_Fakturace float NULL,
    MJ_Objednano float NULL,
    MJ_Rozdil float NULL,
    MJ_RozdilObjednavka float NULL
);

CREATE TABLE DOKLADY_Prejimka_BarCodeDetails (
    ID int NOT NULL PRIMARY KEY,
    ID_Polozka int NULL
);

CREATE TABLE DOKLADY_Prijemky (
    ID int NOT NULL PRIMARY KEY,
    Adresa_ODB_DIC nvarchar(255) NULL,
    Adresa_ODB_ICDPH nvarchar(255) NULL,
    Adresa_ODB_ICO nvarchar(255) NULL,
    Adresa_ODB_Kraj nvarchar(255) NULL,
    Adresa_ODB_Mesto nvarchar(255) NULL,
    Adresa_ODB_Nazev nvarchar(255) NULL,
    Adresa_ODB_Okres nvarchar(255) NULL,
    Adresa_ODB_PSC nvarchar(255) NULL,
    Adresa_ODB_Stat nvarchar(255) NULL,
    Adresa_ODB_Ulice nvarchar(255) NULL,
    Adresa_PRJ_DIC nvarchar(255) NULL,
    Adresa_PRJ_ICO nvarchar(255) NULL,
    Adresa_PRJ_Kraj nvarchar(255) NULL,
    Adresa_PRJ_Mesto nvarchar(255) NULL,
    Adresa_PRJ_Nazev nvarchar(255) NULL,
    Adresa_PRJ_Okres nvarchar(255) NULL,
    Adresa_PRJ_PSC nvarchar(255) NULL,
    Adresa_PRJ_Stat nvarchar(255) NULL,
    Adresa_PRJ_Ulice nvarchar(255) NULL,
    Cislo nvarchar(255) NULL,
    Datum datetime NULL,
    Datum_Expedice datetime NULL,
    DocGroup int NULL,
    DOKLADY_Prijemky nvarchar(255) NULL,
    ID_Dodavatel int NULL,
    ID_Doklad int NULL,
    ID_Doprava int NULL,
    ID_DruhPrijmu int NULL,
    ID_DruhVydeje int NULL,
    ID_FormaUhrady int NULL,
    ID_Mena int NULL,
    ID_Mena_Cizi int NULL,
    ID_Objednatel int NULL,
    ID_Objednavka int NULL,
    ID_Prijemce int NULL,
    ID_Pripad int NULL,
    ID_Sklad int NULL,
    ID_Stredisko int NULL,
    ID_Typ int NULL,
    ID_Uzivatel int NULL,
    Je_Interni int NULL DEFAULT 0,
    Je_Storno int NULL DEFAULT 0,
    Je_Storno_Datum datetime NULL,
    Je_Storno_Duvod int NULL DEFAULT 0,
    Je_Storno_Uzivatel int NULL DEFAULT 0,
    Kurz float NULL DEFAULT 0,
    ODB_Email nvarchar(255) NULL,
    ODB_Fax nvarchar(255) NULL,
    ODB_Mobil nvarchar(255) NULL,
    ODB_Telefon nvarchar(255) NULL,
    ODB_Www nvarchar(255) NULL,
    Poznamka nvarchar(max) NULL,
    Printed int NULL DEFAULT 0,
    Printed_Date datetime NULL,
    Printed_IDUzivatel int NULL,
    PRJ_Email nvarchar(255) NULL,
    PRJ_Fax nvarchar(255) NULL,
    PRJ_Mobil nvarchar(255) NULL,
    PRJ_Telefon nvarchar(255) NULL,
    PRJ_Www nvarchar(255) NULL,
    StornoDocument int NULL,
    StornoDocument_IDOrigin int NULL,
    UCT_Predkontovano int NULL DEFAULT 0,
    UCT_Zamek int NULL DEFAULT 0,
    UCT_Zamek_Datum datetime NULL,
    UCT_Zamek_IDUzivatel int NULL
);

CREATE TABLE DOKLADY_Uhrady (
    ID int NOT NULL PRIMARY KEY,
    Castka float NULL DEFAULT 0,
    Castka_Cizi float NULL DEFAULT 0,
    Cislo_Dokladu nvarchar(255) NULL,
    Datum datetime NULL,
    Datum_Splatnost datetime NULL,
    Datum_Vytvoreni datetime NULL,
    Datum_ZdanPlneni datetime NULL,
    FormaUhrady nvarchar(255) NULL,
    ID_Doklad int NULL,
    ID_DruhDokladu int NULL,
    ID_Kontakt int NULL,
    ID_Sklad int NULL,
    ID_Stredisko int NULL,
    ID_TypDokladu int NULL,
    Je_Storno int NULL DEFAULT 0,
    Nazev nvarchar(255) NULL,
    Val_2 nvarchar(255) NULL,
    Castka_Uhrady float NULL DEFAULT 0,
    ID_Mena int NULL,
    ID_Mena_Cizi int NULL,
    ID_Mena_Uhrady int NULL,
    ID_Uhrada int NULL,
    ID_Uhrada_Druh int NULL,
    ID_Uhrada_Typ int NULL,
    ID_Uzivatel int NULL,
    Kurz float NULL DEFAULT 1,
    Mena nvarchar(10) NULL,
    Poznamka nvarchar(255) NULL,
    UCT_Predkontovano int NULL DEFAULT 0,
    UCT_Zamek int NULL DEFAULT 0,
    UCT_Zamek_Datum datetime NULL,
    UCT_Zamek_IDUzivatel int NULL
);

CREATE TABLE DOKLADY_VAZBY_DodaciListy (
    ID int NOT NULL PRIMARY KEY,
    Datum datetime NULL,
    ID_DodaciList int NULL,
    ID_Doklad int NULL,
    Poznamka nvarchar(max) NULL
);

CREATE TABLE DOKLADY_Zapocty (
    ID int NOT NULL PRIMARY KEY,
    ID_Doklad int NULL
);

CREATE TABLE NABIDKY (
    ID int NOT NULL PRIMARY KEY,
    Adresa_DOD_DIC nvarchar(255) NULL,
    Adresa_DOD_ICO nvarchar(255) NULL,
    Adresa_DOD_Kraj nvarchar(255) NULL,
    Adresa_DOD_Mesto nvarchar(255) NULL,
    Adresa_DOD_Nazev nvarchar(255) NULL,
    Adresa_DOD_Okres nvarchar(255) NULL,
    Adresa_DOD_PSC nvarchar(255) NULL,
    Adresa_DOD_Stat nvarchar(255) NULL,
    Adresa_DOD_Ulice nvarchar(255) NULL,
    Adresa_ODB_DIC nvarchar(255) NULL,
    Adresa_ODB_ICO nvarchar(255) NULL,
    Adresa_ODB_Kraj nvarchar(255) NULL,
    Adresa_ODB_Mesto nvarchar(255) NULL,
    Adresa_ODB_Nazev nvarchar(255) NULL,
    Adresa_ODB_Okres nvarchar(255) NULL,
    Adresa_ODB_PSC nvarchar(255) NULL,
    Adresa_ODB_Stat nvarchar(255) NULL,
    Adresa_ODB_Tel nvarchar(255) NULL,
    Adresa_ODB_Ulice nvarchar(255) NULL,
    Adresa_PRJ_DIC nvarchar(255) NULL,
    Adresa_PRJ_ICO nvarchar(255) NULL,
    Adresa_PRJ_Kraj nvarchar(255) NULL,
    Adresa_PRJ_Mesto nvarchar(255) NULL,
    Adresa_PRJ_Nazev nvarchar(255) NULL,
    Adresa_PRJ_Okres nvarchar(255) NULL,
    Adresa_PRJ_PSC nvarchar(255) NULL,
    Adresa_PRJ_Stat nvarchar(255) NULL,
    Adresa_PRJ_Ulice nvarchar(255) NULL,
    Cislo nvarchar(255) NULL,
    Cislo_2 nvarchar(255) NULL,
    Datum datetime NULL,
    DOD_Banka_Nazev nvarchar(255) NULL,
    DOD_Banka_Ucet nvarchar(255) NULL,
    ID_Mena int NULL,
    ID_Mena_Cizi int NULL,
    ID_Odberatel int NULL,
    ID_Prijemce int NULL,
    ID_Pripad int NULL,
    ID_Stredisko int NULL,
    ID_Typ int NULL,
    ID_Vyrizuje int NULL,
    ID_Zavedl int NULL,
    Kurz float NULL DEFAULT 0,
    ODB_Banka_Nazev nvarchar(255) NULL,
    ODB_Banka_Ucet nvarchar(255) NULL,
    Poznamka nvarchar(max) NULL,
    Printed int NULL DEFAULT 0,
    PRJ_Telefon nvarchar(255) NULL
);

CREATE TABLE NABIDKY_Polozky (
    ID int NOT NULL PRIMARY KEY,
    Cena_Celkem float NULL DEFAULT 0,
    Cena_Celkem_PoSleve float NULL DEFAULT 0,
    Cena_MJ float NULL DEFAULT 0,
    Cena_MJ_PoSleve float NULL DEFAULT 0,
    ID_Mena int NULL,
    ID_MJednotka int NULL,
    ID_Nabidka int NULL,
    ID_Pripad int NULL,
    ID_Produkt int NULL,
    ID_Typ int NULL,
    Mnozstvi float NULL DEFAULT 0,
    Popis nvarchar(255) NULL,
    Poznamka nvarchar(max) NULL,
    Sleva_Castka float NULL DEFAULT 0,
    Sleva_Procenta float NULL DEFAULT 0
);

CREATE TABLE OBJEDNAVKY (
    ID int NOT NULL PRIMARY KEY,
    Odeslani int NULL DEFAULT 0,
    Adresa_DOD_DIC nvarchar(255) NULL,
    Adresa_DOD_ICDPH nvarchar(255) NULL,
    Adresa_DOD_ICO nvarchar(255) NULL,
    Adresa_DOD_Kraj nvarchar(255) NULL,
    Adresa_DOD_Mesto nvarchar(255) NULL,
    Adresa_DOD_Nazev nvarchar(255) NULL,
    Adresa_DOD_Okres nvarchar(255) NULL,
    Adresa_DOD_PSC nvarchar(255) NULL,
    Adresa_DOD_Stat nvarchar(255) NULL,
    Adresa_DOD_Ulice nvarchar(255) NULL,
    Adresa_ODB_DIC nvarchar(255) NULL,
    Adresa_ODB_ICDPH nvarchar(255) NULL,
    Adresa_ODB_ICO nvarchar(255) NULL,
    Adresa_ODB_Kraj nvarchar(255) NULL,
    Adresa_ODB_Mesto nvarchar(255) NULL,
    Adresa_ODB_Nazev nvarchar(255) NULL,
    Adresa_ODB_Okres nvarchar(255) NULL,
    Adresa_ODB_PSC nvarchar(255) NULL,
    Adresa_ODB_Stat nvarchar(255) NULL,
    Adresa_ODB_Ulice nvarchar(255) NULL,
    Adresa_PRJ_DIC nvarchar(255) NULL,
    Adresa_PRJ_ICO nvarchar(255) NULL,
    Adresa_PRJ_Kraj nvarchar(255) NULL,
    Adresa_PRJ_Mesto nvarchar(255) NULL,
    Adresa_PRJ_Nazev nvarchar(255) NULL,
    Adresa_PRJ_Okres nvarchar(255) NULL,
    Adresa_PRJ_PSC nvarchar(255) NULL,
    Adresa_PRJ_Stat nvarchar(255) NULL,
    Adresa_PRJ_Ulice nvarchar(255) NULL,
    Castka float NULL DEFAULT 0,
    Castka_Cizi float NULL DEFAULT 0,
    Cislo_Objednavky nvarchar(255) NULL,
    Cislo_Objednavky_Odberatele nvarchar(255) NULL,
    Datum datetime NULL,
    Datum_Odeslani datetime NULL,
    DOD_Banka_Nazev nvarchar(255) NULL,
    DOD_Banka_Ucet nvarchar(255) NULL,
    DOD_Email nvarchar(255) NULL,
    DOD_Fax nvarchar(255) NULL,
    DOD_Mobil nvarchar(255) NULL,
    DOD_Telefon nvarchar(255) NULL,
    DOD_Www nvarchar(255) NULL,
    ID_Doprava int NULL,
    ID_Kontakt int NULL,
    ID_Mena int NULL,
    ID_MenaCizi int NULL,
    ID_Objednatel int NULL,
    ID_Prijemce int NULL,
    ID_Pripad int NULL,
    ID_Sklad int NULL,
    ID_SkladZdroj int NULL,
    ID_Stredisko int NULL,
    ID_StrediskoZdroj int NULL,
    ID_Typ int NULL,
    ID_Uzivatel int NULL,
    Je_Odeslano int NULL DEFAULT 0,
    Je_Vyrizeno int NULL DEFAULT 0,
    Kurz float NULL DEFAULT 0,
    Meziskladova int NULL DEFAULT 0,
    ODB_Banka_Nazev nvarchar(255) NULL,
    ODB_Banka_Ucet nvarchar(255) NULL,
    ODB_Email nvarchar(255) NULL,
    ODB_Fax nvarchar(255) NULL,
    ODB_Mobil nvarchar(255) NULL,
    ODB_Telefon nvarchar(255) NULL,
    ODB_Www nvarchar(255) NULL,
    Poznamka nvarchar(max) NULL,
    Printed int NULL DEFAULT 0,
    PRJ_Banka_Nazev nvarchar(255) NULL,
    PRJ_Banka_Ucet nvarchar(255) NULL,
    PRJ_Email nvarchar(255) NULL,
    PRJ_Fax nvarchar(255) NULL,
    PRJ_Mobil nvarchar(255) NULL,
    PRJ_Telefon nvarchar(255) NULL,
    PRJ_Www nvarchar(255) NULL,
    Skupina_Objednavek nvarchar(255) NULL,
    Termin datetime NULL
);

CREATE TABLE OBJEDNAVKY_Polozky (
    ID int NOT NULL PRIMARY KEY,
    Cena_Celkem float NULL DEFAULT 0,
    Cena_Celkem_Cizi float NULL DEFAULT 0,
    Cena_Celkem_PoSleve float NULL DEFAULT 0,
    Cena_MJ float NULL DEFAULT 0,
    Cena_MJ_PoSleve float NULL DEFAULT 0,
    Cizi_Kod nvarchar(255) NULL,
    Cizi_Nazev nvarchar(255) NULL,
    Cizi_Znacka nvarchar(255) NULL,
    CustomerCode nvarchar(255) NULL,
    CustomerCodeBrand nvarchar(255) NULL,
    CustomerInfo1 nvarchar(255) NULL,
    CustomerInfo2 nvarchar(255) NULL,
    CustomerInfo3 nvarchar(255) NULL,
    ID_Formular int NULL,
    ID_MJednotka int NULL,
    ID_Objednavka int NULL,
    ID_Pripad int NULL,
    ID_Produkt int NULL,
    ID_SkladKarta int NULL,
    ID_TypPolozky int NULL,
    Mnozstvi float NULL DEFAULT 0,
    Mnozstvi_Dodano float NULL DEFAULT 0,
    Mnozstvi_Expedovat float NULL DEFAULT 0,
    Mnozstvi_Odecet float NULL DEFAULT 0,
    Mnozstvi_Zakaznici float NULL DEFAULT 0,
    Mnozstvi_Zruseno float NULL DEFAULT 0,
    Neobjednavat int NULL,
    Nerezervovat int NULL,
    Poznamka nvarchar(max) NULL,
    Sleva_Castka float NULL DEFAULT 0,
    Sleva_Procenta float NULL DEFAULT 0,
    Termin datetime NULL,
    Vychystano int NULL
);

CREATE TABLE OBJEDNAVKY_Polozky_Odecty (
    ID int NOT NULL PRIMARY KEY,
    ID_PolozkaObjednavky int NULL,
    Mnozstvi float NULL DEFAULT 0
);

CREATE TABLE OBJEDNAVKY_Polozky_Vazby (
    ID int NOT NULL PRIMARY KEY,
    Cena_Celkem_PoSleve float NULL DEFAULT 0,
    Cena_MJ_PoSleve float NULL DEFAULT 0,
    Cizi_Kod nvarchar(255) NULL,
    Cizi_Nazev nvarchar(255) NULL,
    ID_Objednavka int NULL,
    ID_Polozka int NULL,
    ID_PolozkaOdberatele int NULL,
    ID_Produkt int NULL,
    ID_SkladKarta int NULL,
    ID_TypPolozky int NULL,
    Kod_Zbozi nvarchar(255) NULL,
    Maximum_MJ float NULL,
    Minimum_MJ float NULL,
    MJ_FIFO float NULL,
    Mnozstvi float NULL DEFAULT 0,
    Nazev_Polozky nvarchar(255) NULL
);

CREATE TABLE POPTAVKY (
    ID int NOT NULL PRIMARY KEY,
    ID_Pripad int NULL
);

CREATE TABLE POPTAVKY_Polozky (
    ID int NOT NULL PRIMARY KEY,
    ID_Pripad int NULL,
    ID_Typ int NULL
);

CREATE TABLE REKLAMACE (
    ID int NOT NULL PRIMARY KEY,
    ID_Pripad int NULL,
    ID_Vydejka int NULL
);

CREATE TABLE VRACENKY (
    ID int NOT NULL PRIMARY KEY,
    Cislo nvarchar(255) NULL,
    Datum datetime NULL,
    ID_Kontakt int NULL,
    ID_Stredisko int NULL,
    ID_Uzivatel int NULL,
    Poznamka nvarchar(max) NULL
);

CREATE TABLE VRACENKY_Polozky (
    ID int NOT NULL PRIMARY KEY,
    DT_Prijeti datetime NULL,
    ID_Posouzeni int NULL,
    ID_Prijemka int NULL,
    ID_Pripad int NULL,
    ID_Reseni int NULL,
    ID_Vracenka int NULL,
    ID_Vydejka int NULL,
    Kulance_Spoluucast float NULL,
    RS_Dobropis_ID int NULL,
    STAV_IDStav int NULL
);

CREATE TABLE VRACENKY_Pravidla (
    ID int NOT NULL PRIMARY KEY,
    IDReseni int NULL,
    Pravidlo nvarchar(255) NULL,
    VratitDodavateli int NULL
);

-- Code lists the documents show by ID (Doklady.Enums.Typy, Doklady.Enums.Druhy, FormaUhrady).
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_Typy WHERE ID=1) INSERT INTO DOKLADY_CIS_Typy (ID, Nazev) VALUES (1, N'Přijatý');
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_Typy WHERE ID=2) INSERT INTO DOKLADY_CIS_Typy (ID, Nazev) VALUES (2, N'Vydaný');
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_Typy WHERE ID=3) INSERT INTO DOKLADY_CIS_Typy (ID, Nazev) VALUES (3, N'Neutrální');
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_Typy WHERE ID=8) INSERT INTO DOKLADY_CIS_Typy (ID, Nazev) VALUES (8, N'Interní');
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_Druhy WHERE ID=1) INSERT INTO DOKLADY_CIS_Druhy (ID, Nazev) VALUES (1, N'Faktura');
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_Druhy WHERE ID=6) INSERT INTO DOKLADY_CIS_Druhy (ID, Nazev) VALUES (6, N'Paragon');
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_Druhy WHERE ID=8) INSERT INTO DOKLADY_CIS_Druhy (ID, Nazev) VALUES (8, N'Dobropis');
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_Druhy WHERE ID=14) INSERT INTO DOKLADY_CIS_Druhy (ID, Nazev) VALUES (14, N'Zálohová faktura');
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_Druhy WHERE ID=15) INSERT INTO DOKLADY_CIS_Druhy (ID, Nazev) VALUES (15, N'Dodací list');
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_FormyUhrady WHERE ID=1) INSERT INTO DOKLADY_CIS_FormyUhrady (ID, FormaUhrady) VALUES (1, N'Hotově');
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_FormyUhrady WHERE ID=2) INSERT INTO DOKLADY_CIS_FormyUhrady (ID, FormaUhrady) VALUES (2, N'Převodem');
-- Kinds of stock issue slips (Sklad.Enums.DruhVydeje; DOKLADY_Prijemky.ID_DruhVydeje).
CREATE TABLE DOKLADY_CIS_Druh_Vydeje (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(255) NULL,
    Statistiky int NULL
);
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_Druh_Vydeje WHERE ID=1) INSERT INTO DOKLADY_CIS_Druh_Vydeje (ID, Nazev, Statistiky) VALUES (1, N'Běžný výdej', 1);

-- The VAT rate a document line takes from its product group (Produkty.Skupina: GLOBAL_DPH_Sazby.Sazba)
-- and the currency of a partner's country (WorldRegions.Country.DefaultCurrency: a_Ciselnik_Staty_Meny.ID_Stat/ID_Mena).
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'GLOBAL_DPH_Sazby' AND COLUMN_NAME = 'Sazba')
    ALTER TABLE GLOBAL_DPH_Sazby ADD Sazba float NULL DEFAULT (0);
GO
CREATE TABLE a_Ciselnik_Staty_Meny (
    ID int NOT NULL PRIMARY KEY,
    ID_Stat int NULL,
    ID_Mena int NULL
);
GO
-- The document list (Seznam_Doklady) asks whether the user sees the documents of every cost centre.
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UZIVATELE' AND COLUMN_NAME = 'ZobrazitVsechnaStrediska')
    ALTER TABLE UZIVATELE ADD ZobrazitVsechnaStrediska int NULL DEFAULT (1);
GO
-- The document list (Seznam_Doklady) joins the partner of each document through this view.
CREATE VIEW std_Kontakty AS
SELECT ID, isnull(NazevFirmy, Nazev) AS Nazev_Firmy, Stat AS ID_Stat, JeDodavatel_Zkratka FROM SYSTEM_Kontakty;
GO
-- Columns of document lines that copying (Vydane.Polozka.CopyItemOut), stock closing (FIFO) and
-- pre-accounting write.
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_Polozky' AND COLUMN_NAME = 'RokUzaverky')
    ALTER TABLE DOKLADY_Polozky ADD RokUzaverky int NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_Polozky' AND COLUMN_NAME = 'Sklad_Uzavreno')
    ALTER TABLE DOKLADY_Polozky ADD Sklad_Uzavreno int NULL DEFAULT (0);
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_Polozky' AND COLUMN_NAME = 'Sklad_Mnozstvi_Volne')
    ALTER TABLE DOKLADY_Polozky ADD Sklad_Mnozstvi_Volne float NULL DEFAULT (0);
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_Polozky' AND COLUMN_NAME = 'UCT_Predkontovano_Doklad')
    ALTER TABLE DOKLADY_Polozky ADD UCT_Predkontovano_Doklad int NULL DEFAULT (0);
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_Polozky' AND COLUMN_NAME = 'UCT_Predkontovano_Sklad')
    ALTER TABLE DOKLADY_Polozky ADD UCT_Predkontovano_Sklad int NULL DEFAULT (0);
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_Polozky' AND COLUMN_NAME = 'DPH_Nastaveno')
    ALTER TABLE DOKLADY_Polozky ADD DPH_Nastaveno int NULL DEFAULT (0);
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_Prijemky' AND COLUMN_NAME = 'ID_KontaktPlatce')
    ALTER TABLE DOKLADY_Prijemky ADD ID_KontaktPlatce int NULL;
GO
-- The product of a line with the name from its name list, as the document lists and the copy
-- dialog join it (std_Produkty.Kod_Zbozi / Nazev_Polozky / Nazev2).
CREATE VIEW std_Produkty AS
SELECT P.ID, P.Kod_Zbozi, isnull(N.nazev, P.Nazev) AS Nazev_Polozky, P.Nazev_2 AS Nazev2, P.ID_Parent, P.ID_Level
FROM SKLAD_Produkty P LEFT JOIN SKLAD_CIS_Nazvy N ON N.ID = P.ID_Nazev;
GO
-- The same for a document's lines on a fiscal receipt (Printing.Print GetParagonObsah_FM520/_FT4000).
CREATE VIEW std_Produkty_fiskal AS
SELECT ID, Kod_Zbozi, Nazev_Polozky, Nazev2, ID_Parent, ID_Level FROM std_Produkty;
GO
-- Kinds of receipt offered when a received document is put into stock (frmDruhPrijmu).
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_Druh_Prijmu WHERE ID=1) INSERT INTO DOKLADY_CIS_Druh_Prijmu (ID, Popis, Statistiky) VALUES (1, N'Nákup od dodavatele', 1);
IF NOT EXISTS (SELECT 1 FROM DOKLADY_CIS_Druh_Prijmu WHERE ID=2) INSERT INTO DOKLADY_CIS_Druh_Prijmu (ID, Popis, Statistiky) VALUES (2, N'Vrácení od zákazníka', 0);
GO
-- The VAT rows seeded with their rate in Hodnota (db/parts/20-accounting.sql) carry it in Sazba too, the
-- column the document lines read.
UPDATE GLOBAL_DPH_Sazby SET Sazba = Hodnota WHERE isnull(Sazba, 0) = 0 AND isnull(Hodnota, 0) <> 0;
GO
-- The document kinds (GLOBAL_CiselneRady_Typy, by enums_DokladyDruhy) of the number series below: the series
-- dialog picks a series' kind from this list and writes the picked one back.
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=3002)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (3002, N'Faktury vydané');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=30021)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (30021, N'Faktury vydané do zahraničí');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=3003)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (3003, N'Zálohové faktury vydané');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=30031)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (30031, N'Zálohové faktury do zahraničí');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=3004)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (3004, N'Paragony vydané');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=30041)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (30041, N'Paragony do zahraničí');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=3005)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (3005, N'Dobropisy vydané');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=30051)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (30051, N'Dobropisy do zahraničí');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=700071)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (700071, N'Faktury přijaté');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=700072)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (700072, N'Paragony přijaté');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=700073)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (700073, N'Dobropisy přijaté');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=700081)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (700081, N'Faktury přijaté ze zahraničí');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=700082)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (700082, N'Paragony přijaté ze zahraničí');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=700083)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (700083, N'Dobropisy přijaté ze zahraničí');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=3000)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (3000, N'Výdejky');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=6)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (6, N'Objednávky odběratelů');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=3007)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (3007, N'Objednávky u dodavatelů');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady_Typy WHERE ID=110003)
    INSERT INTO GLOBAL_CiselneRady_Typy (ID, Nazev) VALUES (110003, N'Nabídky odběratelům');
GO
-- Number series (GLOBAL_CiselneRady, every centre, 2000-2099) of the documents, receipts, orders and offers
-- that Create takes its number from (CoreOld.CislenaRada_Konecna by enums_DokladyDruhy).
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=3002 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15001, 3002, -1, N'Faktury vydané', 'FV', '', 6, 1, '2000-01-01', '2099-12-31', 'FV000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=30021 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15002, 30021, -1, N'Faktury vydané do zahraničí', 'FVZ', '', 6, 1, '2000-01-01', '2099-12-31', 'FVZ000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=3003 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15003, 3003, -1, N'Zálohové faktury vydané', 'ZF', '', 6, 1, '2000-01-01', '2099-12-31', 'ZF000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=30031 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15004, 30031, -1, N'Zálohové faktury do zahraničí', 'ZFZ', '', 6, 1, '2000-01-01', '2099-12-31', 'ZFZ000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=3004 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15005, 3004, -1, N'Paragony vydané', 'PG', '', 6, 1, '2000-01-01', '2099-12-31', 'PG000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=30041 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15006, 30041, -1, N'Paragony do zahraničí', 'PGZ', '', 6, 1, '2000-01-01', '2099-12-31', 'PGZ000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=3005 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15007, 3005, -1, N'Dobropisy vydané', 'DV', '', 6, 1, '2000-01-01', '2099-12-31', 'DV000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=30051 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15008, 30051, -1, N'Dobropisy do zahraničí', 'DVZ', '', 6, 1, '2000-01-01', '2099-12-31', 'DVZ000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=700071 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15009, 700071, -1, N'Faktury přijaté', 'FP', '', 6, 1, '2000-01-01', '2099-12-31', 'FP000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=700072 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15010, 700072, -1, N'Paragony přijaté', 'PP', '', 6, 1, '2000-01-01', '2099-12-31', 'PP000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=700073 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15011, 700073, -1, N'Dobropisy přijaté', 'DP', '', 6, 1, '2000-01-01', '2099-12-31', 'DP000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=700081 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15012, 700081, -1, N'Faktury přijaté ze zahraničí', 'FPZ', '', 6, 1, '2000-01-01', '2099-12-31', 'FPZ000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=700082 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15013, 700082, -1, N'Paragony přijaté ze zahraničí', 'PPZ', '', 6, 1, '2000-01-01', '2099-12-31', 'PPZ000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=700083 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15014, 700083, -1, N'Dobropisy přijaté ze zahraničí', 'DPZ', '', 6, 1, '2000-01-01', '2099-12-31', 'DPZ000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=1 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15015, 1, -1, N'Příjemky', 'PR', '', 6, 1, '2000-01-01', '2099-12-31', 'PR000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=3000 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15016, 3000, -1, N'Výdejky', 'VY', '', 6, 1, '2000-01-01', '2099-12-31', 'VY000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=6 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15017, 6, -1, N'Objednávky odběratelů', 'OO', '', 6, 1, '2000-01-01', '2099-12-31', 'OO000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=3007 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15018, 3007, -1, N'Objednávky u dodavatelů', 'OD', '', 6, 1, '2000-01-01', '2099-12-31', 'OD000001');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_CiselneRady WHERE ID_Typ=110003 AND ID_Stredisko=-1)
    INSERT INTO GLOBAL_CiselneRady (ID, ID_Typ, ID_Stredisko, Nazev, Prefix, Sufix, NCount, ID_Aktual, Datum_Od, Datum_Do, Nahled) VALUES (15019, 110003, -1, N'Nabídky odběratelům', 'NA', '', 6, 1, '2000-01-01', '2099-12-31', 'NA000001');
GO

-- Header columns a received document's Create writes (NETCore/Doklady/Prijate/Doklad.vb).
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY' AND COLUMN_NAME = 'Je_Uhrazeno')
    ALTER TABLE DOKLADY ADD Je_Uhrazeno int NULL DEFAULT (0);
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY' AND COLUMN_NAME = 'Je_Zahranicni_BezDPH')
    ALTER TABLE DOKLADY ADD Je_Zahranicni_BezDPH int NULL DEFAULT (0);
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY' AND COLUMN_NAME = 'ID_TypDanovy')
    ALTER TABLE DOKLADY ADD ID_TypDanovy int NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY' AND COLUMN_NAME = 'Kurz_DPH')
    ALTER TABLE DOKLADY ADD Kurz_DPH float NULL DEFAULT (1);
GO
-- Regions of countries (WorldRegions.Region): a domestic partner (Czech Republic, a_Ciselnik 501, the
-- company's ADR_IDStat) takes the domestic number series and prices with VAT.
CREATE TABLE a_Ciselnik_CIS_SkupinyStatu (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(255) NULL
);
GO
CREATE TABLE a_Ciselnik_Staty_Skupiny (
    ID int NOT NULL PRIMARY KEY,
    ID_Skupina int NULL,
    ID_Stat int NULL
);
GO
IF NOT EXISTS (SELECT 1 FROM a_Ciselnik_CIS_SkupinyStatu WHERE ID=1) INSERT INTO a_Ciselnik_CIS_SkupinyStatu (ID, Nazev) VALUES (1, N'Tuzemsko');
IF NOT EXISTS (SELECT 1 FROM a_Ciselnik_CIS_SkupinyStatu WHERE ID=2) INSERT INTO a_Ciselnik_CIS_SkupinyStatu (ID, Nazev) VALUES (2, N'EU');
IF NOT EXISTS (SELECT 1 FROM a_Ciselnik_CIS_SkupinyStatu WHERE ID=3) INSERT INTO a_Ciselnik_CIS_SkupinyStatu (ID, Nazev) VALUES (3, N'Ostatní');
IF NOT EXISTS (SELECT 1 FROM a_Ciselnik_Staty_Skupiny WHERE ID_Stat=501) INSERT INTO a_Ciselnik_Staty_Skupiny (ID, ID_Skupina, ID_Stat) VALUES (1, 1, 501);
GO
-- Advance invoices settled on a document (Vydane/Prijate Doklad: Delete, Zalohy; Predkontace_Zaloha).
CREATE TABLE DOKLADY_VAZBY_Zalohy (
    ID int NOT NULL PRIMARY KEY,
    ID_Doklad int NULL,
    ID_Zaloha int NULL,
    Castka float NULL DEFAULT 0,
    Castka_Cizi float NULL DEFAULT 0,
    UCT_Predkontovano int NULL DEFAULT 0,
    UCT_Predkontovano_Datum datetime NULL,
    UCT_Predkontovano_IDUzivatel int NULL,
    UCT_Ucet_MD nvarchar(50) NULL,
    UCT_Ucet_DL nvarchar(50) NULL
);
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOKLADY_Polozky' AND COLUMN_NAME = 'ID_Zaloha')
    ALTER TABLE DOKLADY_Polozky ADD ID_Zaloha int NULL;
GO
-- Warehouses (Sklad.Sklady: JeHlavni, IDStredisko, Name, Number...). A received document goes into the
-- main warehouse (ID_Level 1) of the main centre unless receiving into side warehouses is allowed.
CREATE TABLE PROVOZOVNY_CIS_Sklady (
    ID int NOT NULL PRIMARY KEY,
    ID_Provozovna int NULL,
    ID_Stredisko int NULL,
    ID_Level int NULL DEFAULT 2,
    Name nvarchar(100) NULL,
    Number nvarchar(20) NULL,
    Popis nvarchar(255) NULL,
    Archivace int NULL DEFAULT 0,
    Locked int NULL DEFAULT 0
);
GO
IF NOT EXISTS (SELECT 1 FROM PROVOZOVNY_CIS_Sklady WHERE ID=1)
    INSERT INTO PROVOZOVNY_CIS_Sklady (ID, ID_Provozovna, ID_Stredisko, ID_Level, Name, Number, Popis, Archivace, Locked) VALUES (1, 1, 1, 1, N'Hlavní sklad', '01', N'', 0, 0);
GO
-- The company's bank account that an offer or document prints (Setting.SettingForBankaPokladnaUhrady.BankovniUcet)
-- reads the German bank code too.
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'GLOBAL_BankovniUcty' AND COLUMN_NAME = 'BLZ')
    ALTER TABLE GLOBAL_BankovniUcty ADD BLZ nvarchar(20) NULL;
GO
