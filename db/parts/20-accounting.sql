-- Accounting, VAT, exchange rates, payments, receivables, payroll, assets (003 Core).
-- The tables the Ucto/, Uhrady/, Mzdy/, Banky/, Majetek/ code and the root accounting, rate and payment forms
-- read and write (SQL Server dialect). Rows are mostly made by Database.NewID (INSERT (ID) SELECT MAX(ID)+1 and
-- then UPDATE ... WHERE ID=), so apart from ID every column is nullable or has a default.

-- Chart of accounts (Ucto_Predkontace, FrmUcet, AX_Predkontace, Ucto.Informace). Cislo is the account number
-- as text ("311000"); S_1..S_3 are its synthetic parts; ID_TypUctu 1..4 = asset/liability/cost/revenue.
CREATE TABLE UCTO_Predkontace (
    ID int NOT NULL PRIMARY KEY,
    Cislo nvarchar(20) NULL,
    Nazev nvarchar(255) NULL,
    Popis nvarchar(max) NULL,
    S_1 nvarchar(10) NULL,
    S_2 nvarchar(10) NULL,
    S_3 nvarchar(10) NULL,
    Radek int NULL,
    ID_TypUctu int NULL DEFAULT 0,
    ID_DruhUctu int NULL DEFAULT 0,
    ID_PodDruhUctu int NULL DEFAULT 0,
    IDRadek_Rozvaha int NULL DEFAULT -1,
    IDRadek_Vysledovka int NULL DEFAULT -1,
    Inventarizovat int NULL DEFAULT 0,
    JeOpravkovy int NULL DEFAULT 0,
    JeTechnicky int NULL DEFAULT 0,
    JeVnitropodnikovy int NULL DEFAULT 0
);
CREATE TABLE UCTO_Predkontace_CIS_Typy (ID int NOT NULL PRIMARY KEY, Nazev nvarchar(255) NULL);
CREATE TABLE UCTO_Predkontace_CIS_Druhy (ID int NOT NULL PRIMARY KEY, Nazev nvarchar(255) NULL, ID_Typ int NULL);
CREATE TABLE UCTO_Predkontace_CIS_Poddruhy (ID int NOT NULL PRIMARY KEY, Nazev nvarchar(255) NULL, ID_Druh int NULL);
-- Balance-sheet and P/L line lists that an account is assigned to.
CREATE TABLE UCTO_SBL_Rozvaha (ID int NOT NULL PRIMARY KEY, Radek int NULL, Nazev nvarchar(255) NULL, S_1 nvarchar(20) NULL, S_2 nvarchar(20) NULL, S_3 nvarchar(20) NULL);
CREATE TABLE UCTO_SBL_Vysledovka (ID int NOT NULL PRIMARY KEY, Radek int NULL, Nazev nvarchar(255) NULL, S_1 nvarchar(20) NULL, S_2 nvarchar(20) NULL, S_3 nvarchar(20) NULL);
-- Classification (zařazení) and action (akce) code lists used in postings (Ucto_Zarazeni, Ucto_Akce, ShowPredkontace).
CREATE TABLE UCTO_Zarazeni (ID int NOT NULL PRIMARY KEY, Cislo nvarchar(20) NULL, Nazev nvarchar(255) NULL, Popis nvarchar(max) NULL, ID_Level int NULL DEFAULT 0);
CREATE TABLE UCTO_Akce (ID int NOT NULL PRIMARY KEY, Cislo nvarchar(20) NULL, Nazev nvarchar(255) NULL, Popis nvarchar(max) NULL, Locked int NULL DEFAULT 0);

-- The accounting journal (deník): one MD/DL line, linked to a document, payment, stock receipt/issue or offset.
CREATE TABLE UCTO_Denik (
    ID int NOT NULL PRIMARY KEY,
    GUID nvarchar(100) NULL,
    Datum datetime NULL,
    Nazev nvarchar(255) NULL,
    ID_Typ int NULL DEFAULT -1,
    ID_Zadani int NULL DEFAULT -1,
    ID_Doklad int NULL DEFAULT -1,
    ID_Uhrada int NULL DEFAULT -1,
    ID_Prijemka int NULL DEFAULT -1,
    ID_Zapocet int NULL DEFAULT -1,
    ID_Stredisko int NULL DEFAULT -1,
    UCT_MD nvarchar(30) NULL,
    UCT_MD_Castka float NULL DEFAULT 0,
    UCT_DL nvarchar(30) NULL,
    UCT_DL_Castka float NULL DEFAULT 0,
    UD_Uzivatel int NULL DEFAULT -1,
    PocitatDoZustakuDokladu int NULL DEFAULT 1,
    PocitatvPocatecnimStavu int NULL DEFAULT 0,
    TisknoutvZakladniLikvidaci int NULL DEFAULT 1,
    Uzamceno int NULL DEFAULT 0,
    Uzamceno_Datum datetime NULL,
    Uzamceno_IDUzivatel int NULL DEFAULT -1
);
CREATE TABLE UCTO_Denik_CIS_TypyPolozek (ID int NOT NULL PRIMARY KEY, Nazev nvarchar(255) NULL);

-- VAT journal (UCTO_DPH): base and tax per rate and return line; locked with its period.
CREATE TABLE UCTO_DPH (
    ID int NOT NULL PRIMARY KEY,
    Datum datetime NULL,
    ID_Doklad int NULL DEFAULT -1,
    ID_Zadani int NULL DEFAULT -1,
    ID_Sazba int NULL DEFAULT -1,
    ID_Radek int NULL DEFAULT -1,
    Sazba float NULL DEFAULT 0,
    Zaklad float NULL DEFAULT 0,
    Dan float NULL DEFAULT 0,
    Uzamceno int NULL DEFAULT 0,
    Uzamceno_Datum datetime NULL,
    Uzamceno_IDUzivatel int NULL DEFAULT -1
);
-- VAT rates (Ucto.DPH.UI.Seznam_DPHSazby, GetDPHValue) and VAT-return lines (členění DPH).
CREATE TABLE GLOBAL_DPH_Sazby (ID int NOT NULL PRIMARY KEY, Nazev nvarchar(100) NULL, Hodnota float NULL DEFAULT 0, Vstup_Radek int NULL, Vystup_Radek int NULL);
CREATE TABLE UCTO_DPH_CIS_Sazby (ID int NOT NULL PRIMARY KEY, Nazev nvarchar(255) NULL, ID_Sazba int NULL, Vstup int NULL DEFAULT 0, Vystup int NULL DEFAULT 0, Vstup_Radek int NULL, Vystup_Radek int NULL);
CREATE TABLE UCTO_SET_DPH (ID int NOT NULL PRIMARY KEY, DPHID int NULL, ID_Sazba int NULL);

-- Default postings (předkontace) per cost centre: one active row per ID_Stredisko (Ucto.Nastaveni.Predkontace).
CREATE TABLE UCTO_SET_Predkontace (
    ID int NOT NULL PRIMARY KEY,
    ID_Stredisko int NULL DEFAULT -1,
    Active int NULL DEFAULT 0,
    Samozdaneni int NULL DEFAULT 0,
    Rezim_VydanychDobropisu int NULL DEFAULT 0,
    Rezim_VydanychDobropisu_UCT nvarchar(30) NULL,
    UCT_DPH_Samozdaneni_Vstup nvarchar(30) NULL,
    UCT_DPH_Samozdaneni_Vystup nvarchar(30) NULL,
    UCT_PrijateFaktury nvarchar(30) NULL,
    UCT_PrijateFaktury_DPH nvarchar(30) NULL,
    UCT_PrijateFaktury_Strana int NULL DEFAULT 0,
    UCT_VydaneFaktury nvarchar(30) NULL,
    UCT_VydaneFaktury_DPH nvarchar(30) NULL,
    UCT_VydaneFaktury_Strana int NULL DEFAULT 0,
    UCT_Zaloha_Prijata_Sluzby nvarchar(30) NULL,
    UCT_Zaloha_Prijata_Zbozi nvarchar(30) NULL,
    UCT_Zaloha_Prijata_Investice nvarchar(30) NULL,
    UCT_Zaloha_Prijata_DPH nvarchar(30) NULL,
    UCT_Zaloha_Zaplacena_Sluzby nvarchar(30) NULL,
    UCT_Zaloha_Zaplacena_Zbozi nvarchar(30) NULL,
    UCT_Zaloha_Zaplacena_Investice nvarchar(30) NULL,
    UCT_Zaloha_Zaplacena_DPH nvarchar(30) NULL,
    UCT_Pokladna nvarchar(30) NULL,
    UCT_Pokladna_DPH nvarchar(30) NULL,
    UCT_Banka nvarchar(30) NULL,
    UCT_Sklad nvarchar(30) NULL,
    UCT_SmlouvaZavazek_MD nvarchar(30) NULL,
    UCT_SmlouvaZavazek_DL nvarchar(30) NULL,
    UCT_SmlouvaZavazek_MD_DPH nvarchar(30) NULL,
    UCT_SmlouvaZavazek_DL_DPH nvarchar(30) NULL,
    UCT_SmlouvaPohledavka_MD nvarchar(30) NULL,
    UCT_SmlouvaPohledavka_DL nvarchar(30) NULL,
    UCT_SmlouvaPohledavka_MD_DPH nvarchar(30) NULL,
    UCT_SmlouvaPohledavka_DL_DPH nvarchar(30) NULL,
    UCT_Zapocet_MD nvarchar(30) NULL,
    UCT_Zapocet_DL nvarchar(30) NULL,
    UCT_Factoring_MD nvarchar(30) NULL,
    UCT_Factoring_DL nvarchar(30) NULL,
    UCT_InterniDoklad_MD nvarchar(30) NULL,
    UCT_InterniDoklad_DL nvarchar(30) NULL,
    UCT_Prevod_MD nvarchar(30) NULL,
    UCT_Prevod_DL nvarchar(30) NULL
);
-- Item postings per document kind (Prodej/Nakup), receipt kind (Prijem) and issue kind (Vydej), by item type.
CREATE TABLE UCTO_SET_Predkontace_Polozky_Prodej (
    ID int NOT NULL PRIMARY KEY, ID_DruhDokladu int NULL, ID_Stredisko int NULL DEFAULT -1, Active int NULL DEFAULT 1,
    UCT_Ucet_Zbozi_MD nvarchar(30) NULL, UCT_Ucet_Zbozi_DL nvarchar(30) NULL, UCT_Ucet_Sluzby_MD nvarchar(30) NULL, UCT_Ucet_Sluzby_DL nvarchar(30) NULL,
    UCT_Ucet_Sleva_MD nvarchar(30) NULL, UCT_Ucet_Sleva_DL nvarchar(30) NULL, UCT_Ucet_Spotreba_MD nvarchar(30) NULL, UCT_Ucet_Spotreba_DL nvarchar(30) NULL,
    UCT_Ucet_Material_MD nvarchar(30) NULL, UCT_Ucet_Material_DL nvarchar(30) NULL, UCT_Ucet_Majetek_MD nvarchar(30) NULL, UCT_Ucet_Majetek_DL nvarchar(30) NULL,
    UCT_Ucet_Cenina_MD nvarchar(30) NULL, UCT_Ucet_Cenina_DL nvarchar(30) NULL, UCT_Ucet_ASTPriplatek_Plus_MD nvarchar(30) NULL, UCT_Ucet_ASTPriplatek_Plus_DL nvarchar(30) NULL,
    UCT_Ucet_ASTPriplatek_Minus_MD nvarchar(30) NULL, UCT_Ucet_ASTPriplatek_Minus_DL nvarchar(30) NULL, UCT_Ucet_Ostatni_MD nvarchar(30) NULL, UCT_Ucet_Ostatni_DL nvarchar(30) NULL,
    UCT_Ucet_Korekce_MD nvarchar(30) NULL, UCT_Ucet_Korekce_DL nvarchar(30) NULL
);
CREATE TABLE UCTO_SET_Predkontace_Polozky_Nakup (
    ID int NOT NULL PRIMARY KEY, ID_DruhDokladu int NULL, ID_Stredisko int NULL DEFAULT -1, Active int NULL DEFAULT 1,
    UCT_Ucet_Zbozi_MD nvarchar(30) NULL, UCT_Ucet_Zbozi_DL nvarchar(30) NULL, UCT_Ucet_Sluzby_MD nvarchar(30) NULL, UCT_Ucet_Sluzby_DL nvarchar(30) NULL,
    UCT_Ucet_Sleva_MD nvarchar(30) NULL, UCT_Ucet_Sleva_DL nvarchar(30) NULL, UCT_Ucet_Spotreba_MD nvarchar(30) NULL, UCT_Ucet_Spotreba_DL nvarchar(30) NULL,
    UCT_Ucet_Material_MD nvarchar(30) NULL, UCT_Ucet_Material_DL nvarchar(30) NULL, UCT_Ucet_Majetek_MD nvarchar(30) NULL, UCT_Ucet_Majetek_DL nvarchar(30) NULL,
    UCT_Ucet_Cenina_MD nvarchar(30) NULL, UCT_Ucet_Cenina_DL nvarchar(30) NULL, UCT_Ucet_ASTPriplatek_Plus_MD nvarchar(30) NULL, UCT_Ucet_ASTPriplatek_Plus_DL nvarchar(30) NULL,
    UCT_Ucet_ASTPriplatek_Minus_MD nvarchar(30) NULL, UCT_Ucet_ASTPriplatek_Minus_DL nvarchar(30) NULL, UCT_Ucet_Ostatni_MD nvarchar(30) NULL, UCT_Ucet_Ostatni_DL nvarchar(30) NULL,
    UCT_Ucet_Korekce_MD nvarchar(30) NULL, UCT_Ucet_Korekce_DL nvarchar(30) NULL
);
CREATE TABLE UCTO_SET_Predkontace_Polozky_Prijem (
    ID int NOT NULL PRIMARY KEY, ID_DruhPrijmu int NULL, ID_Stredisko int NULL DEFAULT -1, Active int NULL DEFAULT 1,
    UCT_Ucet_Zbozi_MD nvarchar(30) NULL, UCT_Ucet_Zbozi_DL nvarchar(30) NULL, UCT_Ucet_Material_MD nvarchar(30) NULL, UCT_Ucet_Material_DL nvarchar(30) NULL
);
CREATE TABLE UCTO_SET_Predkontace_Polozky_Vydej (
    ID int NOT NULL PRIMARY KEY, ID_DruhVydeje int NULL, ID_Stredisko int NULL DEFAULT -1, Active int NULL DEFAULT 1,
    UCT_Ucet_Zbozi_MD nvarchar(30) NULL, UCT_Ucet_Zbozi_DL nvarchar(30) NULL, UCT_Ucet_Material_MD nvarchar(30) NULL, UCT_Ucet_Material_DL nvarchar(30) NULL
);
-- Postings per own bank account and per payment form.
CREATE TABLE UCTO_SET_Predkontace_Banka (ID int NOT NULL PRIMARY KEY, ID_BankUcet int NULL, ID_Stredisko int NULL DEFAULT -1, Active int NULL DEFAULT 1, UCT_Ucet_MD nvarchar(30) NULL, UCT_Ucet_DL nvarchar(30) NULL);
CREATE TABLE UCTO_SET_Predkontace_Uhrady (ID int NOT NULL PRIMARY KEY, ID_FormaUhrady int NULL, ID_Stredisko int NULL DEFAULT -1, Active int NULL DEFAULT 1, UCT_Ucet_MD nvarchar(30) NULL, UCT_Ucet_DL nvarchar(30) NULL);

-- Locked accounting periods (Periody.Overovani, FrmPeriodLocking): one row per locked month.
CREATE TABLE PERIODY_Uzamceni (
    ID int NOT NULL PRIMARY KEY,
    Rok int NULL,
    Mesic int NULL,
    ID_Uzamknul int NULL DEFAULT -1,
    Datum_Uzamknul datetime NULL,
    Zamek_Ucto int NULL DEFAULT 0
);

-- Payment types (DOKLADY_Uhrady.ID_Uhrada_Typ; the codes of Uhrady.ZpusobyUhrady).
CREATE TABLE DOKLADY_Uhrady_Typy (ID int NOT NULL PRIMARY KEY, Nazev nvarchar(100) NULL);

-- Cash documents (příjmové/výdajové doklady) that pay an invoice (Pokladna.PokladniDoklad, Add_Uhrada).
CREATE TABLE DOKLADY_PrijmoveDoklady (
    ID int NOT NULL PRIMARY KEY,
    Cislo nvarchar(50) NULL,
    Datum datetime NULL,
    ID_Doklad int NULL DEFAULT -1,
    ID_Druh int NULL DEFAULT -1,
    ID_Kontakt int NULL DEFAULT -1,
    ID_Mena int NULL DEFAULT -1,
    ID_MenaZakladni int NULL DEFAULT -1,
    ID_Uzivatel int NULL DEFAULT -1,
    Kurz float NULL DEFAULT 1,
    Castka float NULL DEFAULT 0,
    Castka_Cela float NULL DEFAULT 0,
    Castka_Hal float NULL DEFAULT 0,
    Castka_Zakladni float NULL DEFAULT 0,
    Castka_Slovy nvarchar(255) NULL
);

-- Bank statement lines and own bank accounts (Banky.UI.Sparovat, Banka.BankovniDoklad, MovementValidator).
CREATE TABLE BANKA_Vypisy_Polozky (
    ID int NOT NULL PRIMARY KEY,
    Cislo nvarchar(50) NULL,
    CisloUctu nvarchar(50) NULL,
    RefCisloiBanky nvarchar(50) NULL,
    VarSymbol nvarchar(20) NULL,
    Datum datetime NULL,
    Datum_Splatnost datetime NULL,
    Castka float NULL DEFAULT 0,
    Castka_Cizi float NULL DEFAULT 0,
    ID_Mena int NULL DEFAULT -1,
    ID_Kontakt int NULL DEFAULT -1,
    Banka_Text nvarchar(255) NULL
);
CREATE TABLE GLOBAL_BankovniUcty (
    ID int NOT NULL PRIMARY KEY,
    CisloUctu nvarchar(50) NULL,
    CisloUctu_Predcisli nvarchar(20) NULL,
    CisloUctu_KodBanky nvarchar(10) NULL,
    CisloUctu_System nvarchar(50) NULL,
    CisloUctu_Text nvarchar(100) NULL,
    IBAN nvarchar(50) NULL,
    Swift nvarchar(20) NULL,
    Banka_Text nvarchar(255) NULL,
    Popis nvarchar(255) NULL,
    ID_Banka int NULL DEFAULT -1,
    ID_Mena int NULL DEFAULT -1,
    ID_Provozovna int NULL DEFAULT -1,
    ID_Stredisko int NULL DEFAULT -1,
    Je_Hlavni int NULL DEFAULT 0,
    Je_Platny int NULL DEFAULT 1,
    VolbaTisku int NULL DEFAULT 0,
    Stav_Castka float NULL DEFAULT 0,
    Stav_Datum datetime NULL
);

-- Exchange rates: daily ČNB rates (Download_KurzyCNB, ExchangeRates), valid/agreed rates per period
-- (Add_KurzPlatny: D/M/R/Q/T/W date parts, ID_TypObdobi) and protective coefficients (Synaptic_Kurzy_Ochranne).
CREATE TABLE GLOBAL_KurzyMen (
    ID int NOT NULL PRIMARY KEY,
    Datum datetime NULL,
    ID_Mena int NULL DEFAULT -1,
    Kurz float NULL DEFAULT 0,
    Kurz_Mnozstvi int NULL DEFAULT 1,
    Mena nvarchar(10) NULL,
    Vznik_Datum datetime NULL,
    Vznik_Zpusob int NULL DEFAULT 0
);
CREATE TABLE GLOBAL_KurzyMen_Platne (
    ID int NOT NULL PRIMARY KEY,
    ID_Mena int NULL DEFAULT -1,
    ID_TypObdobi int NULL DEFAULT 1,
    D int NULL, M int NULL, R int NULL, Q int NULL, T int NULL, W int NULL,
    Kurz float NULL DEFAULT 0,
    Kurz_Obchodni float NULL DEFAULT 0,
    Kurz_Mnozstvi int NULL DEFAULT 1,
    Vznik_Datum datetime NULL,
    Vznik_Zpusob int NULL DEFAULT 0
);
CREATE TABLE GLOBAL_KurzyMen_Koeficienty (
    ID int NOT NULL PRIMARY KEY,
    ID_Mena int NULL DEFAULT -1,
    Koef_Nakup float NULL DEFAULT 1,
    Koef_Prodej float NULL DEFAULT 1
);

-- Payroll: employments (ID_Zamestnanec = UZIVATELE.ID), wage groups and their items (addMzdaPolozka), the values
-- a superior enters per month (MZDY_Hodnoty), and the computed proposals (Mzdy.Vyplata).
CREATE TABLE PERSONALISTIKA_PracovniPomer (
    ID int NOT NULL PRIMARY KEY,
    ID_Zamestnanec int NULL DEFAULT -1,
    ID_MzdovaSkupina int NULL DEFAULT -1,
    Vznik datetime NULL,
    Ukonceni datetime NULL,
    Aktivni int NULL DEFAULT 1,
    ZakladniPlat float NULL DEFAULT 0
);
CREATE TABLE MZDY_CIS_Skupiny (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(255) NULL,
    Popis nvarchar(max) NULL,
    Hodnoceni_Castka float NULL DEFAULT 0
);
CREATE TABLE MZDY_CIS_Skupiny_Hodnoceni (ID int NOT NULL PRIMARY KEY, ID_Skupina int NULL, Nazev nvarchar(255) NULL, Castka float NULL DEFAULT 0);
CREATE TABLE MZDY_CIS_Skupiny_Polozky (
    ID int NOT NULL PRIMARY KEY,
    ID_Skupina int NULL DEFAULT -1,
    Nazev nvarchar(255) NULL,
    Popis nvarchar(max) NULL,
    ID_Typ int NULL DEFAULT 1,
    ID_Typ_1_Operator int NULL DEFAULT 1,
    ID_Typ_1_Castka float NULL DEFAULT 0,
    ID_Typ_2_Operator int NULL DEFAULT 1,
    ID_Typ_2_Koeficient float NULL DEFAULT 0,
    ID_Typ_2_ZdrojovaCastka int NULL DEFAULT 1,
    ID_Typ_3_Operator int NULL DEFAULT 1,
    ID_Typ_3_MinCastka float NULL DEFAULT 0,
    ID_Typ_3_MaxCastka float NULL DEFAULT 0,
    ID_Typ_4_Operator int NULL DEFAULT 1,
    ID_Typ_4_MinKoeficient float NULL DEFAULT 0,
    ID_Typ_4_MaxKoeficient float NULL DEFAULT 0,
    ID_Typ_4_ZdrojovaCastka int NULL DEFAULT 1,
    ID_Typ_5_Operator int NULL DEFAULT 1,
    ID_Typ_5_Promenna int NULL DEFAULT 1,
    ID_Typ_5_PromennaOperator int NULL DEFAULT 1,
    ID_Typ_5_PromennaKoeficient float NULL DEFAULT 1,
    Aplikace_Podminka int NULL DEFAULT 0,
    Aplikace_Podminka_Promenna int NULL DEFAULT 1,
    Aplikace_NarustObratu int NULL DEFAULT 0,
    Aplikace_NarustObratu_Promenna int NULL DEFAULT 1,
    Aplikace_NarustObratu_Smer int NULL DEFAULT 1,
    Aplikace_NarustObratu_Koeficient_Od float NULL DEFAULT 0,
    Aplikace_NarustObratu_Koeficient_Do float NULL DEFAULT 0,
    Aplikace_NarustZisku int NULL DEFAULT 0,
    Aplikace_NarustZisku_Promenna int NULL DEFAULT 1,
    Aplikace_NarustZisku_Smer int NULL DEFAULT 1,
    Aplikace_NarustZisku_Koeficient_Od float NULL DEFAULT 0,
    Aplikace_NarustZisku_Koeficient_Do float NULL DEFAULT 0,
    Aplikace_OdpracovanaDoba int NULL DEFAULT 0,
    Aplikace_OdpracovanaDoba_TypLimitu int NULL DEFAULT 1,
    Aplikace_OdpracovanaDoba_Dny int NULL DEFAULT 0,
    Aplikace_OdpracovanaDoba_Mesice int NULL DEFAULT 0,
    Aplikace_OdpracovanaDoba_Roky int NULL DEFAULT 0,
    ID_ObdobiVyplaty int NULL DEFAULT 1,
    ID_ObdobiVyplaty_Q_Mesic1 int NULL DEFAULT 3,
    ID_ObdobiVyplaty_Q_Mesic2 int NULL DEFAULT 6,
    ID_ObdobiVyplaty_Q_Mesic3 int NULL DEFAULT 9,
    ID_ObdobiVyplaty_Q_Mesic4 int NULL DEFAULT 12,
    ID_ObdobiVyplaty_R_Mesic int NULL DEFAULT 12,
    Pomerovat int NULL DEFAULT 0
);
CREATE TABLE MZDY_Hodnoty (
    ID int NOT NULL PRIMARY KEY,
    ID_Polozka int NULL, ID_Osoba int NULL, ID_PracovniPomer int NULL,
    Mesic int NULL, Rok int NULL, Hodnota float NULL DEFAULT 0
);
CREATE TABLE MZDY_Navrhy (ID int NOT NULL PRIMARY KEY, ID_Uzivatel int NULL, Rok int NULL, Mesic int NULL, Vznik datetime NULL DEFAULT GETDATE());
CREATE TABLE MZDY_Navrhy_Polozky (
    ID int NOT NULL PRIMARY KEY,
    ID_Navrh int NULL, ID_Osoba int NULL, ID_PRacovniPomer int NULL,
    ZakladniPlat float NULL DEFAULT 0, HrubyPlat float NULL DEFAULT 0
);
CREATE TABLE MZDY_Navrhy_Polozky_Detaily (
    ID int NOT NULL PRIMARY KEY,
    ID_Polozka int NULL,
    Nazev nvarchar(255) NULL, Popis nvarchar(max) NULL, Podminky nvarchar(max) NULL, Text nvarchar(max) NULL,
    Castka float NULL DEFAULT 0, Castka_Pomerna float NULL DEFAULT 0, PomerovanoDny int NULL DEFAULT -1
);
-- Tax and insurance settings per validity period, with income-tax bands (Add_Mzdy_Nastaveni, Add_Mzdy_Dan, Mzdy_Dan).
CREATE TABLE GLOBAL_PERSONALISTIKA_MZDY_Nastaveni (
    ID int NOT NULL PRIMARY KEY,
    DatumOd datetime NULL, DatumDo datetime NULL,
    O_Poplatnik float NULL DEFAULT 0, O_Dite float NULL DEFAULT 0, O_Dite_Max float NULL DEFAULT 0, O_Manzelka float NULL DEFAULT 0,
    O_Student float NULL DEFAULT 0, O_Invalida_Castecny float NULL DEFAULT 0, O_Invalida_Uplny float NULL DEFAULT 0, O_ZTP float NULL DEFAULT 0,
    Socialni_Procenta float NULL DEFAULT 0, Socialni_Procenta_Zam float NULL DEFAULT 0,
    Zdravotni_Procenta float NULL DEFAULT 0, Zdravotni_Procenta_Zam float NULL DEFAULT 0,
    OST_MinMzda float NULL DEFAULT 0, OST_NezdanitelnyZaklad float NULL DEFAULT 0, OST_DovolenaDny float NULL DEFAULT 0
);
CREATE TABLE GLOBAL_PERSONALISTIKA_MZDY_Nastaveni_Dane (
    ID int NOT NULL PRIMARY KEY,
    ID_Nastaveni int NULL DEFAULT -1,
    MZDA_Od float NULL DEFAULT 0, MZDA_Do float NULL DEFAULT 0,
    Zaloha float NULL DEFAULT 0, Zaloha_Procenta float NULL DEFAULT 0
);
-- Work shifts and their breaks (Add_PracovniSmena, AX_PracovniSmenyPrestavky).
CREATE TABLE DOCHAZKA_CIS_PracovniSmeny (ID int NOT NULL PRIMARY KEY, Nazev nvarchar(255) NULL, Popis nvarchar(max) NULL, ZacatekH int NULL, ZacatekM int NULL, KonecH int NULL, KonecM int NULL);
CREATE TABLE DOCHAZKA_PracovniSmeny_CIS_Prestavky (ID int NOT NULL PRIMARY KEY, ID_Smena int NULL, Nazev nvarchar(255) NULL, Popis nvarchar(max) NULL, Cas_H int NULL DEFAULT 0, Cas_M int NULL DEFAULT 0);

-- Fixed assets: depreciation groups (AddOdpisoveSkupiny), movements and depreciation (Majetek.KartaMajetku).
CREATE TABLE MAJETEK_CIS_OdpisoveSkupiny (
    ID int NOT NULL PRIMARY KEY, Popis nvarchar(255) NULL, Poznamka nvarchar(max) NULL, DelkaOdpisu int NULL DEFAULT 0,
    SazbaPrvniRok float NULL DEFAULT 0, SazbaDalsiRok float NULL DEFAULT 0, SazbaZvysenaVstupniCena float NULL DEFAULT 0,
    KoefPrvniRok float NULL DEFAULT 0, KoefDalsiRok float NULL DEFAULT 0, KoefZvysenaVstupniCena float NULL DEFAULT 0
);
CREATE TABLE MAJETEK_Pohyby_CIS_Druhy (ID int NOT NULL PRIMARY KEY, Nazev nvarchar(255) NULL, VlivNaCenu int NULL DEFAULT 0);
CREATE TABLE MAJETEK_Pohyby (
    ID int NOT NULL PRIMARY KEY, ID_Majetek int NULL, ID_Druh int NULL, ID_Doklad int NULL DEFAULT -1, ID_LikvidacniProtokol int NULL DEFAULT -1,
    ID_Uzivatel int NULL, Datum datetime NULL, Castka float NULL DEFAULT 0, Pocet float NULL DEFAULT 0, Poznamka nvarchar(max) NULL
);
CREATE TABLE MAJETEK_Odpisy (
    ID int NOT NULL PRIMARY KEY, ID_Majetek int NULL, ID_TypOdpisu int NULL, Datum datetime NULL, Castka float NULL DEFAULT 0,
    CenaVstupni float NULL DEFAULT 0, CenaPorizovaci float NULL DEFAULT 0, CenaZustatku float NULL DEFAULT 0
);

-- Receivable packages (NETCore.PohledavkyBaliky.BalikPohledavek).
CREATE TABLE DOKLADY_Pohledavky_Baliky (
    ID int NOT NULL PRIMARY KEY, Cislo nvarchar(50) NULL, ID_Kontakt int NULL DEFAULT -1, ID_Mena int NULL DEFAULT -1,
    Castka_Celkova float NULL DEFAULT 0, Castka_Uhrazeno float NULL DEFAULT 0, PocetDokladu int NULL DEFAULT 0, PocetJednani int NULL DEFAULT 0,
    ID_Pohledavka int NULL DEFAULT -1, ID_PosledniAkce int NULL DEFAULT -1, ID_PosledniAkce_Provedena int NULL DEFAULT 0,
    ID_PosledniReseni int NULL DEFAULT -1, Datum_Aktualizace datetime NULL
);

-- Seed: a small Czech chart of accounts, payment types, VAT rates, one default-posting row, one wage group with
-- two items and one employment for user 1 (the seeded user), so the jobs have data to work on.
IF NOT EXISTS (SELECT ID FROM UCTO_Predkontace WHERE ID=1) INSERT INTO UCTO_Predkontace (ID, Cislo, Nazev, S_1, S_2, S_3, ID_TypUctu) VALUES (1, '211000', 'Pokladna', '2', '21', '211', 1);
IF NOT EXISTS (SELECT ID FROM UCTO_Predkontace WHERE ID=2) INSERT INTO UCTO_Predkontace (ID, Cislo, Nazev, S_1, S_2, S_3, ID_TypUctu) VALUES (2, '221000', 'Bankovní účty', '2', '22', '221', 1);
IF NOT EXISTS (SELECT ID FROM UCTO_Predkontace WHERE ID=3) INSERT INTO UCTO_Predkontace (ID, Cislo, Nazev, S_1, S_2, S_3, ID_TypUctu) VALUES (3, '311000', 'Odběratelé', '3', '31', '311', 1);
IF NOT EXISTS (SELECT ID FROM UCTO_Predkontace WHERE ID=4) INSERT INTO UCTO_Predkontace (ID, Cislo, Nazev, S_1, S_2, S_3, ID_TypUctu) VALUES (4, '321000', 'Dodavatelé', '3', '32', '321', 2);
IF NOT EXISTS (SELECT ID FROM UCTO_Predkontace WHERE ID=5) INSERT INTO UCTO_Predkontace (ID, Cislo, Nazev, S_1, S_2, S_3, ID_TypUctu) VALUES (5, '343000', 'Daň z přidané hodnoty', '3', '34', '343', 2);
IF NOT EXISTS (SELECT ID FROM UCTO_Predkontace WHERE ID=6) INSERT INTO UCTO_Predkontace (ID, Cislo, Nazev, S_1, S_2, S_3, ID_TypUctu) VALUES (6, '504000', 'Prodané zboží', '5', '50', '504', 3);
IF NOT EXISTS (SELECT ID FROM UCTO_Predkontace WHERE ID=7) INSERT INTO UCTO_Predkontace (ID, Cislo, Nazev, S_1, S_2, S_3, ID_TypUctu) VALUES (7, '604000', 'Tržby za zboží', '6', '60', '604', 4);

IF NOT EXISTS (SELECT ID FROM DOKLADY_Uhrady_Typy WHERE ID=1) INSERT INTO DOKLADY_Uhrady_Typy (ID, Nazev) VALUES (1, 'Bankovní převod');
IF NOT EXISTS (SELECT ID FROM DOKLADY_Uhrady_Typy WHERE ID=2) INSERT INTO DOKLADY_Uhrady_Typy (ID, Nazev) VALUES (2, 'Příjmový doklad');
IF NOT EXISTS (SELECT ID FROM DOKLADY_Uhrady_Typy WHERE ID=3) INSERT INTO DOKLADY_Uhrady_Typy (ID, Nazev) VALUES (3, 'Zápočet');
IF NOT EXISTS (SELECT ID FROM DOKLADY_Uhrady_Typy WHERE ID=4) INSERT INTO DOKLADY_Uhrady_Typy (ID, Nazev) VALUES (4, 'Factoring');
IF NOT EXISTS (SELECT ID FROM DOKLADY_Uhrady_Typy WHERE ID=5) INSERT INTO DOKLADY_Uhrady_Typy (ID, Nazev) VALUES (5, 'Úvěr');
IF NOT EXISTS (SELECT ID FROM DOKLADY_Uhrady_Typy WHERE ID=6) INSERT INTO DOKLADY_Uhrady_Typy (ID, Nazev) VALUES (6, 'Platební karta');
IF NOT EXISTS (SELECT ID FROM DOKLADY_Uhrady_Typy WHERE ID=7) INSERT INTO DOKLADY_Uhrady_Typy (ID, Nazev) VALUES (7, 'Balík pohledávek');
IF NOT EXISTS (SELECT ID FROM DOKLADY_Uhrady_Typy WHERE ID=8) INSERT INTO DOKLADY_Uhrady_Typy (ID, Nazev) VALUES (8, 'Vyúčtování vymáhání pohledávek');
IF NOT EXISTS (SELECT ID FROM DOKLADY_Uhrady_Typy WHERE ID=9) INSERT INTO DOKLADY_Uhrady_Typy (ID, Nazev) VALUES (9, 'Ručně');
IF NOT EXISTS (SELECT ID FROM DOKLADY_Uhrady_Typy WHERE ID=20) INSERT INTO DOKLADY_Uhrady_Typy (ID, Nazev) VALUES (20, 'Výdajový doklad');

-- The standard and reduced rates keep the IDs by which Ucto.DPH.UI (DPHSazbaZakladni, DPHSazbaSnizena) reads them.
IF NOT EXISTS (SELECT ID FROM GLOBAL_DPH_Sazby WHERE ID=1) INSERT INTO GLOBAL_DPH_Sazby (ID, Nazev, Hodnota) VALUES (1, 'Nulová', 0);
IF NOT EXISTS (SELECT ID FROM GLOBAL_DPH_Sazby WHERE ID=162211) INSERT INTO GLOBAL_DPH_Sazby (ID, Nazev, Hodnota) VALUES (162211, 'Snížená', 12);
IF NOT EXISTS (SELECT ID FROM GLOBAL_DPH_Sazby WHERE ID=16028) INSERT INTO GLOBAL_DPH_Sazby (ID, Nazev, Hodnota) VALUES (16028, 'Základní', 21);

IF NOT EXISTS (SELECT ID FROM UCTO_SET_Predkontace WHERE ID=1) INSERT INTO UCTO_SET_Predkontace (ID, ID_Stredisko, Active, UCT_PrijateFaktury, UCT_PrijateFaktury_DPH, UCT_PrijateFaktury_Strana, UCT_VydaneFaktury, UCT_VydaneFaktury_DPH, UCT_VydaneFaktury_Strana, UCT_Pokladna, UCT_Banka) VALUES (1, -1, 1, '000-000-321000-000', '000-000-343000-000', 2, '000-000-311000-000', '000-000-343000-000', 1, '000-000-211000-000', '000-000-221000-000');

IF NOT EXISTS (SELECT ID FROM MZDY_CIS_Skupiny WHERE ID=1) INSERT INTO MZDY_CIS_Skupiny (ID, Nazev, Popis, Hodnoceni_Castka) VALUES (1, 'Prodejci', 'Mzdová skupina prodejců', 0);
IF NOT EXISTS (SELECT ID FROM MZDY_CIS_Skupiny_Polozky WHERE ID=1) INSERT INTO MZDY_CIS_Skupiny_Polozky (ID, ID_Skupina, Nazev, Popis, ID_Typ, ID_Typ_1_Operator, ID_Typ_1_Castka, Pomerovat) VALUES (1, 1, 'Příplatek', 'Pevný měsíční příplatek', 1, 1, 2000, 1);
IF NOT EXISTS (SELECT ID FROM MZDY_CIS_Skupiny_Polozky WHERE ID=2) INSERT INTO MZDY_CIS_Skupiny_Polozky (ID, ID_Skupina, Nazev, Popis, ID_Typ, ID_Typ_2_Operator, ID_Typ_2_Koeficient, ID_Typ_2_ZdrojovaCastka, Pomerovat) VALUES (2, 1, 'Prémie', '10 % základního platu', 2, 1, 0.1, 1, 0);
IF NOT EXISTS (SELECT ID FROM PERSONALISTIKA_PracovniPomer WHERE ID=1) INSERT INTO PERSONALISTIKA_PracovniPomer (ID, ID_Zamestnanec, ID_MzdovaSkupina, Vznik, Aktivni, ZakladniPlat) VALUES (1, 1, 1, '01.01.2020 00:00:00', 1, 30000);

-- the counter account of a statement line, read by the Gemini statement import (Banky.Importer)
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'BANKA_Vypisy_Polozky' AND COLUMN_NAME = 'CisloUctu_Protistrany')
    ALTER TABLE BANKA_Vypisy_Polozky ADD CisloUctu_Protistrany nvarchar(50) NULL;

