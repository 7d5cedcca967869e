-- Stock, products, prices, partners, e-shop, import, transport (003 Core): the tables this area reads and
-- writes (SQL Server dialect). Columns are those the area's queries name; every column but ID is
-- nullable because Database.NewID makes the row with its ID alone and the callers fill it by UPDATE.

CREATE TABLE a_Ciselnik (
    ID int NOT NULL PRIMARY KEY,
    CiselnikID int NULL,
    Val_ nvarchar(255) NULL,
    Val_1 nvarchar(255) NULL,
    Val_2 nvarchar(255) NULL,
    Val_3 nvarchar(255) NULL,
    Val_4 nvarchar(255) NULL,
    SortIndex int NULL DEFAULT (0)
);
GO
CREATE TABLE CROSS_Connection (
    ID int NOT NULL PRIMARY KEY,
    ID_Import int NULL,
    ID_Oem int NULL,
    ID_Produkt int NULL
);
GO
CREATE TABLE CROSS_Import (
    ID int NOT NULL PRIMARY KEY,
    Datum datetime NULL,
    ID_Uzivatel int NULL,
    Konec datetime NULL,
    Nazev nvarchar(255) NULL,
    Poznamka nvarchar(255) NULL,
    Report nvarchar(255) NULL,
    Soubor nvarchar(255) NULL,
    Zacatek datetime NULL,
    Zruseno int NULL,
    Zruseno_Datum datetime NULL
);
GO
CREATE TABLE CROSS_Oem (
    ID int NOT NULL PRIMARY KEY,
    ID_Import int NULL,
    ID_Oem int NULL,
    ID_Produkt int NULL,
    ID_Vyrobce int NULL,
    JO nvarchar(255) NULL,
    Nazev_2 nvarchar(255) NULL,
    OEM_Cislo nvarchar(255) NULL,
    OEM_Cislo_EX1 nvarchar(255) NULL
);
GO
CREATE TABLE CROSS_PD_Nazvy (
    ID int NOT NULL PRIMARY KEY,
    Nazev_Original nvarchar(255) NULL,
    Nazev_Spravny nvarchar(255) NULL
);
GO
CREATE TABLE CROSS_Rozklady (
    ID int NOT NULL PRIMARY KEY,
    ID_Celek int NULL,
    ID_Dil int NULL,
    ID_Typ_Celek int NULL,
    ID_Typ_Dil int NULL,
    Privlastek nvarchar(255) NULL
);
GO
CREATE TABLE CROSS_Vyrobci (
    ID int NOT NULL PRIMARY KEY,
    ID_Vyrobce int NULL,
    Nazev nvarchar(255) NULL
);
GO
CREATE TABLE DOPRAVA_CIS_Dopravci (
    ID int NOT NULL PRIMARY KEY
);
GO
CREATE TABLE DOPRAVA_CIS_SeznamDoprav (
    ID int NOT NULL PRIMARY KEY,
    CP_CenaDobirka float NULL,
    CP_CenaPrevodem float NULL,
    CP_DruhCarKodu nvarchar(255) NULL,
    CP_DruhZasilky nvarchar(255) NULL,
    CP_KodAviza nvarchar(255) NULL,
    CP_KodSluzebDobirka nvarchar(255) NULL,
    CP_KodSluzebPrevodem nvarchar(255) NULL,
    CP_Podavatel nvarchar(255) NULL,
    CP_PoradiExportu int NULL,
    CP_SbernaPosta nvarchar(255) NULL,
    CP_UdanaCena float NULL,
    DOPRAVA_CIS_SeznamDoprav nvarchar(255) NULL,
    DotazNa_CarovyKod int NULL,
    NazevDopravy nvarchar(255) NULL,
    Pop nvarchar(255) NULL,
    Popis nvarchar(255) NULL,
    Rozvoz int NULL,
    Rozvoz_IDRidic int NULL,
    RT_Depo_Svoz nvarchar(255) NULL,
    RT_Kod_Zeme_Start nvarchar(255) NULL,
    RT_Trasa_Svoz nvarchar(255) NULL,
    s_CarKod_Konec bigint NULL,
    s_CarKod_PocetMist int NULL,
    s_CarKod_Upozornit int NULL,
    s_CarKod_Vyuzito bigint NULL,
    s_CarKod_ZnakyPred nvarchar(255) NULL,
    s_CarKod_ZnakyZa nvarchar(255) NULL,
    SkupinaID int NULL,
    Sledovani int NULL,
    Sledovani_Adresa nvarchar(255) NULL,
    Tisknout_Slozenku int NULL,
    Tisknout_Stitek int NULL,
    Tiskopis_ID int NULL,
    Tiskopis_ID_Slozenka int NULL,
    Tiskopis_ID_Stitek int NULL,
    UseBarCode int NULL,
    Zakazat int NULL
);
GO
CREATE TABLE DOPRAVA_CIS_SkupinyDoprav (
    ID int NOT NULL PRIMARY KEY,
    HideOnEshop int NULL,
    IDSkupinaDoprav int NULL,
    NazevDopravy nvarchar(255) NULL,
    Uhrada_Hotove int NULL,
    Uhrada_Prevodem int NULL,
    Zakazat int NULL
);
GO
CREATE TABLE DOPRAVA_CIS_SkupinyDoprav_Vyjimky (
    ID int NOT NULL PRIMARY KEY
);
GO
CREATE TABLE DOPRAVA_NakladoveListy (
    ID int NOT NULL PRIMARY KEY,
    Hmotnost_Zasilky nvarchar(255) NULL
);
GO
CREATE TABLE DOPRAVA_Prevodnik (
    ID int NOT NULL PRIMARY KEY,
    ID_ZpusobUhrady int NULL,
    ID_Doprava int NULL,
    ID_DopravniSluzba int NULL,
    ID_FormaUhrady int NULL
);
GO
CREATE TABLE GLOBAL_CenoveHladiny (
    ID int NOT NULL PRIMARY KEY,
    IDDodavatel int NULL,
    Nazev nvarchar(255) NULL,
    Rabat_Procenta float NULL,
    RALMETEC nvarchar(255) NULL,
    Referencni int NULL
);
GO
CREATE TABLE GLOBAL_PriceAreas (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(255) NULL,
    Pop nvarchar(255) NULL,
    Popis nvarchar(255) NULL
);
GO
CREATE TABLE IMPORT_KartySkupin (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Cena_Nakupni float NULL,
    ID_Import int NULL,
    ID_Nazev int NULL DEFAULT (-1),
    ID_Produkt int NULL DEFAULT (-1),
    ID_Skupina int NULL DEFAULT (-1),
    IMPORT_KartySkup nvarchar(255) NULL,
    Kod_Objednaci nvarchar(255) NULL,
    Kod_TecDoc nvarchar(255) NULL,
    Kod_Zbozi nvarchar(255) NULL,
    Nazev nvarchar(255) NULL,
    Nazev2 nvarchar(255) NULL,
    New int NULL DEFAULT (1),
    ObjednaciBarkod nvarchar(255) NULL,
    ObjednaciMnozstvi float NULL,
    ObjednaciNazev nvarchar(255) NULL,
    ObjednaciZnacka nvarchar(255) NULL,
    Poznamka nvarchar(255) NULL,
    ProduktovaPodskupina nvarchar(255) NULL,
    ProduktovaSkupina nvarchar(255) NULL,
    Sortiment nvarchar(255) NULL,
    TecDocBrandID int NULL,
    Znacka nvarchar(255) NULL
);
GO
CREATE TABLE PROVOZOVNY_CIS_SKLADY (
    ID int NOT NULL PRIMARY KEY,
    Archivace int NULL,
    EshopFictiveState float NULL,
    EshopFictiveStateShow int NULL,
    EshopView int NULL,
    ID_Level int NULL,
    ID_Parent int NULL,
    ID_Prijemka int NULL,
    ID_Provozovna int NULL,
    ID_Sklad int NULL,
    ID_Stredisko int NULL,
    ID_Vydejka int NULL,
    Locked int NULL,
    Ma nvarchar(255) NULL,
    Name nvarchar(255) NULL,
    NameEshop nvarchar(255) NULL,
    Number nvarchar(255) NULL,
    Pop nvarchar(255) NULL,
    Popis nvarchar(255) NULL
);
GO
CREATE TABLE SKLAD_CIS_Nazvy (
    ID int NOT NULL PRIMARY KEY,
    ID_Import int NULL,
    ID_Sortiment int NULL,
    Je_Spravny int NULL,
    nazev nvarchar(255) NULL,
    Pop nvarchar(255) NULL
);
GO
CREATE TABLE SKLAD_CIS_Nazvy_Spravne (
    ID int NOT NULL PRIMARY KEY
);
GO
CREATE TABLE SKLAD_CIS_Pozice (
    ID int NOT NULL PRIMARY KEY,
    ID_Sklad int NULL,
    Oddil nvarchar(255) NULL,
    OddilPolice nvarchar(255) NULL,
    Patro nvarchar(255) NULL,
    Police nvarchar(255) NULL,
    rada nvarchar(255) NULL,
    regal nvarchar(255) NULL,
    Ulice nvarchar(255) NULL
);
GO
CREATE TABLE SKLAD_CIS_ProduktoveSkupiny (
    ID int NOT NULL PRIMARY KEY,
    ID_Import int NULL,
    ID_Level int NULL,
    ID_Parent int NULL,
    IDRCRule int NULL,
    Nazev nvarchar(255) NULL
);
GO
CREATE TABLE SKLAD_CIS_Sortimenty (
    ID int NOT NULL PRIMARY KEY,
    ID_Import int NULL,
    ID_Level int NULL,
    ID_Parent int NULL,
    ID_Skupina int NULL,
    ID_Sortiment int NULL,
    IDRCRule int NULL,
    JO nvarchar(255) NULL,
    Nazev nvarchar(255) NULL,
    Sazba float NULL
);
GO
CREATE TABLE SKLAD_CIS_Sortimenty_Umisteni (
    ID int NOT NULL PRIMARY KEY,
    ID_Sklad int NULL,
    ID_Sortiment int NULL,
    Poradi int NULL,
    ID_Patro int NULL
);
GO
CREATE TABLE SKLAD_Karty (
    ID int NOT NULL PRIMARY KEY,
    Created_Date datetime NULL,
    FIFO_Cena float NULL,
    FIFO_Hodnota float NULL,
    ID_Pozice int NULL,
    ID_Produkt int NULL,
    ID_Sklad int NULL,
    ID_SkladKarta int NULL,
    Is_Archived int NULL,
    Is_Deleted int NULL,
    Maximum_MJ float NULL,
    Minimum_MJ float NULL,
    MJ_FIFO float NULL,
    MJ_Prijem float NULL,
    MJ_Rezervace float NULL,
    MJ_Vydej float NULL,
    Pozice_Zjednodusena nvarchar(255) NULL
);
GO
CREATE TABLE SKLAD_Karty_ChangeHistory (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_SkladKarta int NULL,
    ID_Uzivatel int NULL,
    ID_Zpusob int NULL,
    New_Max float NULL,
    New_Min float NULL
);
GO
CREATE TABLE SKLAD_Karty_FIFO (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    DateOut datetime NULL,
    ID_SkladKArta int NULL,
    ItemID int NULL,
    ItemIDIn int NULL,
    ItemIDOut int NULL,
    Items float NULL,
    ItemVal float NULL
);
GO
CREATE TABLE SKLAD_Karty_Pozice (
    ID int NOT NULL PRIMARY KEY,
    Created_Date datetime NULL,
    Created_IDUser int NULL,
    Deleted int NULL DEFAULT (0),
    Deleted_Date datetime NULL,
    Deleted_IDUser int NULL,
    ID_Pozice int NULL,
    ID_SkladKarta int NULL
);
GO
CREATE TABLE SKLAD_Kosik (
    ID int NOT NULL PRIMARY KEY,
    ID_Objednavka int NULL,
    ID_Produkt int NULL,
    ID_SklKarta int NULL,
    ID_Stav int NULL
);
GO
CREATE TABLE SKLAD_Produkty (
    ID int NOT NULL PRIMARY KEY,
    Archivace int NULL DEFAULT (0),
    BonusSystem_HodnotaDobropis float NULL,
    BonusSystem_HodnotaFaktura float NULL,
    BonusSystem_Individual int NULL,
    CarovyKod nvarchar(255) NULL,
    Cena float NULL,
    Cena_IndividualniNastaveni float NULL,
    Cena_MJ float NULL,
    Cena_Nakupni float NULL,
    Cizi_Kod nvarchar(255) NULL,
    Cizi_Nazev nvarchar(255) NULL,
    Datum_Vytvoreni datetime NULL,
    Eshop_Popis nvarchar(255) NULL,
    ExtraIndivCeny int NULL,
    Has_Replacing int NULL,
    ID_Cenik int NULL,
    ID_Dodavatel int NULL,
    ID_Import int NULL,
    ID_Kontakt int NULL,
    ID_LABEL int NULL,
    ID_Level int NULL,
    ID_MJ_Nakupni int NULL,
    ID_MJ_Prodejni int NULL,
    ID_MJ_Zakladni int NULL,
    ID_Nazev int NULL,
    ID_Parent int NULL,
    ID_Podskupina int NULL,
    ID_Produkt int NULL,
    ID_SazbaDPH int NULL,
    ID_SkladKarta int NULL,
    ID_Skupina int NULL,
    ID_Sortiment int NULL,
    ID_Typ int NULL,
    IdentifA nvarchar(255) NULL,
    IdentifC nvarchar(255) NULL,
    IDRCRule int NULL,
    IS_Archived int NULL,
    IsNew int NULL,
    Je_Aktualni int NULL,
    Je_Sluzba int NULL,
    Katalog_Nazev nvarchar(255) NULL,
    Kod_Zbozi nvarchar(255) NULL,
    Nazev nvarchar(255) NULL,
    Nazev_2 nvarchar(255) NULL,
    Nazev_Tisk nvarchar(255) NULL,
    Popis nvarchar(255) NULL,
    Poznamka_Cenovka nvarchar(255) NULL,
    Price_Locked int NULL,
    Price_Locked_Date datetime NULL,
    Price_Locked_IDUser int NULL,
    Price_MarzeLocked float NULL,
    Priplatek1 int NULL,
    Priplatek1Castka float NULL,
    Priplatek1Popis nvarchar(255) NULL,
    Priplatek2 int NULL,
    Priplatek2Castka float NULL,
    Priplatek2Popis nvarchar(255) NULL,
    Priplatek3 int NULL,
    Priplatek3Castka float NULL,
    Priplatek3Popis nvarchar(255) NULL,
    RALMETEC nvarchar(255) NULL,
    TecDoc_BrandID int NULL,
    TecDoc_BrandName nvarchar(255) NULL,
    TecDoc_Kod nvarchar(255) NULL,
    TecDoc_Kod_Pair nvarchar(255) NULL,
    Tisk1ksSkladovehoStitku int NULL,
    IdentifB nvarchar(255) NULL,
    Datum_Aktualizace datetime NULL,
    Kod_OE nvarchar(255) NULL
);
GO
CREATE TABLE SKLAD_Produkty_Akce (
    ID int NOT NULL PRIMARY KEY,
    Datum_Do datetime NULL,
    Datum_Od datetime NULL,
    DestUserType int NULL,
    DisableMinProfit int NULL,
    Nazev nvarchar(255) NULL,
    Potvrdit_Dodavatele int NULL,
    Potvrdit_Odberatele int NULL
);
GO
CREATE TABLE SKLAD_Produkty_Akce_Dodavatele (
    ID int NOT NULL PRIMARY KEY,
    ID_Akce int NULL,
    ID_Kontakt int NULL,
    Stav int NULL
);
GO
CREATE TABLE SKLAD_Produkty_Akce_Odberatele (
    ID int NOT NULL PRIMARY KEY,
    ID_Akce int NULL,
    ID_Kontakt int NULL,
    Stav int NULL
);
GO
CREATE TABLE SKLAD_Produkty_Akce_Polozky (
    ID int NOT NULL PRIMARY KEY,
    Cena float NULL,
    ID_Akce int NULL,
    ID_Produkt int NULL,
    ID_Typ int NULL,
    Sleva float NULL
);
GO
CREATE TABLE SKLAD_Produkty_CIS_Meziskupiny (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(255) NULL,
    Pop nvarchar(255) NULL,
    Popis nvarchar(255) NULL,
    Rabat float NULL
);
GO
CREATE TABLE SKLAD_Produkty_Cena_RCRules (
    ID int NOT NULL PRIMARY KEY,
    RuleName nvarchar(255) NULL,
    RuleMode int NULL,
    RulePercent float NULL,
    RuleContent nvarchar(max) NULL
);
GO
CREATE TABLE SKLAD_Produkty_Ceny (
    ID int NOT NULL PRIMARY KEY,
    Cena_Prodejni float NULL,
    ID_Area int NULL,
    ID_Hladina int NULL,
    ID_Produkt int NULL,
    Marze_Castka float NULL,
    Marze_Procenta float NULL,
    Rabat_Castka float NULL,
    Rabat_Procenta float NULL,
    Zmena_Datum datetime NULL,
    Zmena_IDUzivatel int NULL,
    Zmena_Zpusob int NULL
);
GO
CREATE TABLE SKLAD_Produkty_Meziskupiny (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_Meziskupina int NULL,
    ID_Partner int NULL,
    ID_Skupina int NULL
);
GO
CREATE TABLE SKLAD_Produkty_MinMax (
    ID int NOT NULL PRIMARY KEY,
    ID_Sklad int NULL,
    ID_Skupina int NULL,
    IF nvarchar(255) NULL,
    MJ_Max float NULL,
    MJ_Min float NULL,
    ModifiedDate datetime NULL,
    ModifiedIDUser int NULL
);
GO
CREATE TABLE SKLAD_Produkty_Nahrady (
    ID int NOT NULL PRIMARY KEY,
    ID_Import int NULL,
    ID_Nahrada int NULL,
    ID_Produkt int NULL,
    ID_TypNahrady int NULL,
    Poznamka nvarchar(255) NULL
);
GO
CREATE TABLE SKLAD_Produkty_Obrazky (
    ID int NOT NULL PRIMARY KEY,
    ID_Produkt int NULL
);
GO
CREATE TABLE SKLAD_Produkty_VazaneProdukty (
    ID int NOT NULL PRIMARY KEY,
    Cena float NULL,
    Eshop int NULL,
    ID_Produkt int NULL,
    ID_Produkt_Vazany int NULL,
    ID_Typ int NULL
);
GO
CREATE TABLE SYSTEM_Kontakty (
    ID int NOT NULL PRIMARY KEY,
    Splatnost_Typ int NULL DEFAULT (0),
    Splatnost int NULL DEFAULT (14),
    Archivace int NULL,
    BarCode_NZ_Konec int NULL,
    BarCode_NZ_Pocatek int NULL,
    BonusSystem_HodnotaDobrop float NULL,
    BonusSystem_HodnotaDobropis float NULL,
    BonusSystem_HodnotaFaktura float NULL,
    BonusSystem_Individual int NULL,
    CenovaSkupina int NULL,
    DatumZavedeni datetime NULL,
    DIC nvarchar(20) NULL,
    DIC_2 nvarchar(255) NULL,
    Dodavatel_DobaDodaniDny int NULL,
    Dodavatel_DobaDodaniHodiny int NULL,
    Dodavatel_ImportFields nvarchar(255) NULL,
    Dodavatel_MinMarze float NULL,
    Dodavatel_MinMarze_Hodnota float NULL,
    Dodavatel_PouzivatVyrobce int NULL,
    Dodavatel_Procenta float NULL,
    Doprava_Ostatni_Val int NULL,
    Eshop_IDSklad int NULL,
    Eshop_IDStredisko int NULL,
    Eshop_IndividualniZamykaniUctu int NULL,
    Eshop_LockDayDiscount int NULL,
    Eshop_PriceViewType int NULL,
    Eshop_PristupAutoelektrika int NULL,
    Eshop_PristupMechanika int NULL,
    Eshop_StockViewType int NULL,
    Eshop_ViewBonusInfo int NULL,
    Eshop_ViewDiscount int NULL,
    Eshop_ViewGroupNumber int NULL,
    Eshop_ViewInvoices int NULL,
    Eshop_ViewMechanicItemDetails int NULL,
    Eshop_ViewOrders int NULL,
    Eshop_ViewSellInfo int NULL,
    Eshop_ZamykaniUctu_Hodnota float NULL,
    EshopEmails nvarchar(255) NULL,
    Folders_IDs nvarchar(255) NULL,
    Folders_Names nvarchar(255) NULL,
    FormaOrganizace int NULL,
    FormaPravOsoby int NULL,
    Fyzicka_Pomlcka nvarchar(255) NULL,
    ICO nvarchar(20) NULL,
    ID_Area int NULL,
    ID_Centraly int NULL,
    Kredit money NULL DEFAULT 0,
    ID_Provereni int NULL,
    ID_RidiciDodavatel int NULL,
    ID_Slozka int NULL,
    ID_Status int NULL,
    ID_Vlastnik int NULL,
    ID_Zavedl int NULL,
    IDOtherIs int NULL,
    IDPartner int NULL,
    Je_Provozovna int NULL,
    JeDodavatel int NULL,
    JeDodavatel_Zbozi int NULL,
    JeDodavatel_Zkratka nvarchar(20) NULL,
    JeKonkurence int NULL,
    JeOdberatel int NULL,
    Kraj nvarchar(255) NULL,
    KrestniJmeno nvarchar(255) NULL,
    Log nvarchar(255) NULL,
    ma nvarchar(255) NULL,
    Mesto nvarchar(255) NULL,
    Nazev nvarchar(255) NULL,
    NazevFirmy nvarchar(255) NULL,
    Objednavky_Skupina nvarchar(255) NULL,
    Okres nvarchar(255) NULL,
    OtherEmails nvarchar(255) NULL,
    PlatceDPH int NULL,
    Poznamka_1 nvarchar(255) NULL,
    Price_GlobalPricing int NULL,
    Pridomek nvarchar(255) NULL,
    Prijmeni nvarchar(255) NULL,
    PSC nvarchar(255) NULL,
    Stat int NULL,
    SyncIDCentralSystem int NULL,
    TitulPredJmenem nvarchar(255) NULL,
    TitulZaJmenem nvarchar(255) NULL,
    TvorbaCen_DeditSlevy int NULL,
    TvorbaCen_DeditSlevy_Zakladni int NULL,
    TvorbaCen_Podle int NULL,
    TvorbaCen_RidiciDodavatel nvarchar(255) NULL,
    TypKontaktu int NULL,
    Ulice nvarchar(255) NULL,
    UseWEB2_EDI int NULL,
    VychoziFormaUhrady int NULL,
    WEB2_Log nvarchar(255) NULL,
    WEB2_Login nvarchar(255) NULL,
    WEB2_Pass nvarchar(255) NULL,
    WEB2_URL nvarchar(255) NULL,
    ZaraditJako nvarchar(255) NULL,
    CenovyRezim int NULL DEFAULT (0),
    Refakturace int NULL,
    Refakturace_Procenta float NULL,
    Tiskopis_Vydejka int NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_Emailing (
    ID int NOT NULL PRIMARY KEY,
    EshopEmails nvarchar(255) NULL,
    ID_Centraly int NULL,
    ID_Kontakt int NULL,
    IDKontakt int NULL,
    JO nvarchar(255) NULL,
    KontaktID int NULL,
    OtherEmails nvarchar(255) NULL,
    TypKontaktuID int NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_BonusPoints (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Date datetime NULL,
    ID_Document int NULL,
    ID_Partner int NULL,
    Points float NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_BonusPointsUsing (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Date datetime NULL,
    ID_Document int NULL,
    ID_DocumentItem int NULL,
    ID_Partner int NULL,
    InfoText nvarchar(255) NULL,
    Points float NULL,
    UserID int NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_Cenik (
    ID int NOT NULL PRIMARY KEY,
    Cena float NULL,
    CenaZM float NULL,
    Cizi_Kod nvarchar(255) NULL,
    Cizi_Nazev nvarchar(255) NULL,
    Datum datetime NULL,
    Datum_Akt datetime NULL,
    ID_Kontakt int NULL,
    ID_Mena int NULL,
    Mena nvarchar(255) NULL,
    MinMnozstvi float NULL,
    Znacka nvarchar(255) NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_Ceniky (
    ID int NOT NULL PRIMARY KEY,
    ID_Kontakt int NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_Ceniky_Polozky (
    ID int NOT NULL PRIMARY KEY,
    Cena_MJ float NULL,
    Cizi_Kod nvarchar(255) NULL,
    Cizi_Nazev nvarchar(255) NULL,
    ID_Cenik int NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_Ceny (
    ID int NOT NULL PRIMARY KEY,
    cid nvarchar(255) NULL,
    ID_Area int NULL,
    ID_Hladina int NULL,
    ID_Kontakt int NULL,
    ID_Skupina int NULL,
    ID_Skupina_Typ int NULL,
    Marze_Procenta_Min float NULL,
    Rabat_Procenta float NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_Ceny_Marze (
    ID int NOT NULL PRIMARY KEY,
    ID_Kontakt int NULL,
    ID_Skupina int NULL,
    ID_Skupina_Typ int NULL,
    Marze_Procenta float NULL,
    Marze_Procenta_Max float NULL,
    Marze_Procenta_Min float NULL,
    TypSlevy int NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_ConcurencyPriceList (
    ID int NOT NULL PRIMARY KEY,
    Cena float NULL,
    Cena_Cizi float NULL,
    Datum datetime NULL,
    Dodavatel nvarchar(255) NULL,
    ID_Partner int NULL,
    ID_Skupina int NULL,
    ID_Uzivatel int NULL,
    Kod_Polozky nvarchar(255) NULL,
    Kurz float NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_Cross (
    ID int NOT NULL PRIMARY KEY,
    BarCode nvarchar(255) NULL,
    Cizi_Kod nvarchar(255) NULL,
    Cizi_Nazev nvarchar(255) NULL,
    ID_Kontakt int NULL,
    ID_Oem int NULL,
    ID_Produkt int NULL,
    IS_True int NULL,
    it nvarchar(255) NULL,
    Znacka nvarchar(255) NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_Dodavatele_StavSkladu (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_Partner int NULL,
    ID_Produkt int NULL,
    ID_Skupina int NULL,
    Kod_Zbozi nvarchar(255) NULL,
    MJ_Skladem float NULL,
    Pobocka nvarchar(255) NULL,
    Znacka nvarchar(255) NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_EDISettings (
    ID int NOT NULL PRIMARY KEY
);
GO
CREATE TABLE SYSTEM_Kontakty_Indivceny (
    ID int NOT NULL PRIMARY KEY,
    Cena float NULL,
    ID_Kontakt int NULL,
    ID_Podprodukt int NULL,
    ID_Skupina int NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_Indivceny_Ms (
    ID int NOT NULL PRIMARY KEY
);
GO
CREATE TABLE SYSTEM_Kontakty_Osoby (
    ID int NOT NULL PRIMARY KEY,
    ID_Kontakt int NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_Osoby_SeznamKontaktu (
    ID int NOT NULL PRIMARY KEY,
    ObsahKontaktu_Unicode nvarchar(255) NULL,
    OsobaID int NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_Settings (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    EDIDefaultImportType int NULL,
    EDIDontUseMinicross int NULL,
    EDIUseStrediskoLogin int NULL,
    EDIUseSupplierInternalCode int NULL,
    IDPartner int NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_SeznamKontaktu (
    ID int NOT NULL PRIMARY KEY,
    KontaktID int NULL,
    ObsahKontaktu nvarchar(255) NULL,
    ObsahKontaktu_Unicode nvarchar(255) NULL,
    TypKontaktuID int NULL
);
GO
CREATE TABLE SYSTEM_Kontakty_Slevy (
    ID int NOT NULL PRIMARY KEY,
    ID_Dodavatel int NULL,
    ID_Hladina int NULL,
    ID_Skupina int NULL,
    ID_Skupina_Typ int NULL,
    ID_Zakaznik int NULL,
    Marze_Procenta float NULL,
    Marze_Procenta_Min float NULL,
    Rabat_Procenta float NULL,
    Rabat_Procenta_Min float NULL,
    ValidTo datetime NULL
);
GO
CREATE TABLE a_Ciselnik_AnoNe (
    ID int NOT NULL PRIMARY KEY
);
GO
CREATE TABLE a_Ciselnik_CIS_SkupinyStatu (
    ID int NOT NULL PRIMARY KEY,
    Nazev nvarchar(255) NULL
);
GO
CREATE TABLE a_Ciselnik_Staty_Meny (
    ID int NOT NULL PRIMARY KEY
);
GO
CREATE TABLE a_Ciselnik_Staty_Skupiny (
    ID int NOT NULL PRIMARY KEY,
    ID_Skupina int NULL,
    ID_Stat int NULL
);
GO
-- the shared tasks that import the suppliers' stock feeds (NETCore/Partneri/Dodavatel/GlobalTaskType.vb);
-- GLOBAL_TaskList itself is created in 10-settings-users.sql
IF NOT EXISTS (SELECT 1 FROM GLOBAL_TaskList WHERE ID = 1601) INSERT INTO GLOBAL_TaskList (ID, Nazev, TaskKey) VALUES (1601, N'Stavy skladu dodavatele Gorecki', 'StavySkladuDodavatelGoreckiImport');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_TaskList WHERE ID = 1602) INSERT INTO GLOBAL_TaskList (ID, Nazev, TaskKey) VALUES (1602, N'Stavy skladu dodavatele AutoPartner', 'StateOfStockImportAutoPartner');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_TaskList WHERE ID = 1603) INSERT INTO GLOBAL_TaskList (ID, Nazev, TaskKey) VALUES (1603, N'Stavy skladu dodavatele Dorvonia', 'StavySkladuDodavatelDorvoniaImport');
IF NOT EXISTS (SELECT 1 FROM GLOBAL_TaskList WHERE ID = 1604) INSERT INTO GLOBAL_TaskList (ID, Nazev, TaskKey) VALUES (1604, N'Stavy skladu dodavatele NSG', 'StavySkladuDodavatelNSGImport');
GO
-- partners' bank accounts (CoreOld KONTAKTY_FindByUcet, CoreOld.Kontakty merging) and the main account the partner
-- list shows (NETCore/Partneri/AX/SeznamPartneri.vb: v_KONTAKTY_Hlavnibankucet.ID_Kontakt, Ucet, Mena)
CREATE TABLE SYSTEM_Kontakty_CislaUctu (
    ID int NOT NULL PRIMARY KEY,
    KontaktID int NULL,
    CisloUctu_Text nvarchar(50) NULL,
    Mena nvarchar(10) NULL,
    Hlavni int NULL DEFAULT 0
);
GO
CREATE VIEW v_KONTAKTY_Hlavnibankucet AS
SELECT KontaktID AS ID_Kontakt, CisloUctu_Text AS Ucet, Mena
FROM SYSTEM_Kontakty_CislaUctu
WHERE isnull(Hlavni, 0) = 1
GO
-- user names the partner list joins (SeznamPartneri: std_Uzivatele.ID/Uzivatel, v_UZIVATELE_Jmeno Vlastnici);
-- the UZIVATELE columns used here come from schema.sql and 10-settings-users.sql
CREATE VIEW std_Uzivatele AS
SELECT UZIVATELE.ID, isnull(UZIVATELE.Prijmeni, '') + ' ' + isnull(UZIVATELE.Jmeno, '') AS Uzivatel
FROM UZIVATELE
GO
CREATE VIEW v_UZIVATELE_Jmeno AS
SELECT UZIVATELE.ID,
       isnull(UZIVATELE.Prijmeni, '') + ' ' + isnull(UZIVATELE.Jmeno, '') AS Uzivatel,
       isnull(UZIVATELE.Je_Uzivatel, 1) AS Je_Uzivatel,
       CASE WHEN isnull(UZIVATELE.Je_Uzivatel_Aktivni, 1) = 1 THEN 0 ELSE 1 END AS Je_Archivovan
FROM UZIVATELE
GO
-- TecDoc (tecdoc): the vehicle manufacturers downloaded from the catalogue (NETCore/TecDoc/VehicleManufacturers.vb:
-- Update fills it per vehicle type Typ 1/2, LoadVehicleManufacturers lists it).
CREATE TABLE TecDoc_VehicleManufacturers (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ManuID int NULL,
    ManuName nvarchar(255) NULL,
    Typ int NULL
);
GO
-- the central catalogue sync (IxlezaSyncManager, DifferencialDatabase.InsertBatch.AddRow_ImportGroups) writes
-- the group's three identifiers and its reference price into the differential database
-- (Import.Skupiny.UpdateIndetifikator/UpdateReferencePriceByImportDifferentialDatabase read them)
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'IMPORT_KartySkupin' AND COLUMN_NAME = 'Ident1')
    ALTER TABLE IMPORT_KartySkupin ADD Ident1 nvarchar(255) NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'IMPORT_KartySkupin' AND COLUMN_NAME = 'Ident2')
    ALTER TABLE IMPORT_KartySkupin ADD Ident2 nvarchar(255) NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'IMPORT_KartySkupin' AND COLUMN_NAME = 'Ident3')
    ALTER TABLE IMPORT_KartySkupin ADD Ident3 nvarchar(255) NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'IMPORT_KartySkupin' AND COLUMN_NAME = 'Cena1')
    ALTER TABLE IMPORT_KartySkupin ADD Cena1 float NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'IMPORT_KartySkupin' AND COLUMN_NAME = 'Cena2')
    ALTER TABLE IMPORT_KartySkupin ADD Cena2 float NULL;
GO
-- Add_Podsklad reads and writes the sub-warehouse's transfer lock
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'PROVOZOVNY_CIS_Sklady' AND COLUMN_NAME = 'Locked_Transfer')
    ALTER TABLE PROVOZOVNY_CIS_Sklady ADD Locked_Transfer int NULL;
GO
-- the cross control Polozka_Cross (a product card's OEM number) writes these
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'CROSS_Oem' AND COLUMN_NAME = 'OEM_Cislo_EX2')
    ALTER TABLE CROSS_Oem ADD OEM_Cislo_EX2 nvarchar(255) NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'CROSS_Oem' AND COLUMN_NAME = 'ID_Nazev')
    ALTER TABLE CROSS_Oem ADD ID_Nazev int NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'CROSS_Oem' AND COLUMN_NAME = 'Poznamka')
    ALTER TABLE CROSS_Oem ADD Poznamka nvarchar(500) NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'CROSS_Connection' AND COLUMN_NAME = 'ID_Level')
    ALTER TABLE CROSS_Connection ADD ID_Level int NULL;
GO
-- the basic price level (ID 0): list prices are SKLAD_Produkty_Ceny rows with ID_Hladina=0; the level editor
-- keeps its discount fixed and the level list refuses to delete it
IF NOT EXISTS (SELECT * FROM GLOBAL_CenoveHladiny WHERE ID = 0)
    INSERT INTO GLOBAL_CenoveHladiny (ID, Nazev, Rabat_Procenta, Referencni) VALUES (0, N'Základní', 0, 0);
GO
-- seasons (frmListSezony, addSezona, NETCore.Sezony.UI.List); rows are made by Database.NewID and
-- filled by an UPDATE, so every column but ID is nullable
CREATE TABLE GLOBAL_CIS_Seasons (
    ID int NOT NULL PRIMARY KEY,
    Name nvarchar(100) NULL,
    Popis nvarchar(500) NULL,
    FromMonth int NULL,
    FromDay int NULL,
    ToMonth int NULL,
    ToDay int NULL
);
GO
-- a partner's display name with its address, as the delivery exceptions list, the supplier
-- list, the call log and the printouts join it
CREATE VIEW v_KONTAKTY_Nazev AS
SELECT ID, isnull(NazevFirmy, Nazev) AS Nazev, JeDodavatel_Zkratka AS Dodavatel_Zkratka, Ulice AS ADR_Ulice, Mesto AS ADR_Mesto, PSC AS ADR_PSC FROM SYSTEM_Kontakty;
GO
-- the delivery method's partner exceptions (sctlSetDopravyVyjimky): a company, or one of its branches
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOPRAVA_CIS_SkupinyDoprav_Vyjimky' AND COLUMN_NAME = 'IDSkupinaDoprav')
    ALTER TABLE DOPRAVA_CIS_SkupinyDoprav_Vyjimky ADD IDSkupinaDoprav int NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOPRAVA_CIS_SkupinyDoprav_Vyjimky' AND COLUMN_NAME = 'IDCentrala')
    ALTER TABLE DOPRAVA_CIS_SkupinyDoprav_Vyjimky ADD IDCentrala int NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'DOPRAVA_CIS_SkupinyDoprav_Vyjimky' AND COLUMN_NAME = 'IDProvozovna')
    ALTER TABLE DOPRAVA_CIS_SkupinyDoprav_Vyjimky ADD IDProvozovna int NULL;
GO
-- a product's surcharges (Produkt.Priplatky, read when an issue line adds the chained items) have a name
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SKLAD_Produkty_VazaneProdukty' AND COLUMN_NAME = 'Nazev')
    ALTER TABLE SKLAD_Produkty_VazaneProdukty ADD Nazev nvarchar(255) NULL;
GO
-- a number series can put the year into its numbers (CoreOld.CislenaRada_Konecna reads Add_Year
-- when a receipt or an issue slip takes its number)
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'GLOBAL_CiselneRady' AND COLUMN_NAME = 'Add_Year')
    ALTER TABLE GLOBAL_CiselneRady ADD Add_Year int NULL DEFAULT (0);
GO
-- PROVOZOVNY_CIS_Sklady may come from an earlier part without the warehouse editor's columns:
-- sub-warehouses hang under their warehouse (ID_Parent), and Add_Sklad / Add_Podsklad keep the e-shop settings
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'PROVOZOVNY_CIS_Sklady' AND COLUMN_NAME = 'ID_Parent')
    ALTER TABLE PROVOZOVNY_CIS_Sklady ADD ID_Parent int NULL DEFAULT (-1);
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'PROVOZOVNY_CIS_Sklady' AND COLUMN_NAME = 'NameEshop')
    ALTER TABLE PROVOZOVNY_CIS_Sklady ADD NameEshop nvarchar(30) NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'PROVOZOVNY_CIS_Sklady' AND COLUMN_NAME = 'EshopView')
    ALTER TABLE PROVOZOVNY_CIS_Sklady ADD EshopView int NULL DEFAULT (0);
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'PROVOZOVNY_CIS_Sklady' AND COLUMN_NAME = 'EshopFictiveState')
    ALTER TABLE PROVOZOVNY_CIS_Sklady ADD EshopFictiveState float NULL;
GO
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'PROVOZOVNY_CIS_Sklady' AND COLUMN_NAME = 'EshopFictiveStateShow')
    ALTER TABLE PROVOZOVNY_CIS_Sklady ADD EshopFictiveStateShow int NULL DEFAULT (0);
GO
-- lines the stock trigger leaves to the code while it recounts them itself (Slucovani.AddTriggerException,
-- Type 1 = DOKLADY_Polozky)
CREATE TABLE GLOBAL_TriggerException (
    Type int NOT NULL,
    ID int NOT NULL
);
GO
-- lines of stock documents not cancelled, in the order Slucovani.PrepocetFIFOPohybu replays them. Prijem is
-- what a line adds to its card (a receipt or a negative issue), Vydej what it takes. PrijemDo / VydejDo add up the
-- card's receipts / issues by document date up to the line, VydejCelkem all its issues.
CREATE VIEW SKLAD_Karty_Pohyby AS
SELECT P.ID, P.ID_SkladKarta, P.Cena_MJ_Nakupni, D.Datum,
       CASE WHEN isnull(P.Mnozstvi_Prijem, 0.0) > 0.0 THEN P.Mnozstvi_Prijem WHEN isnull(P.Mnozstvi_Vydej, 0.0) < 0.0 THEN -P.Mnozstvi_Vydej ELSE 0.0 END AS Prijem,
       CASE WHEN isnull(P.Mnozstvi_Prijem, 0.0) < 0.0 THEN -P.Mnozstvi_Prijem WHEN isnull(P.Mnozstvi_Vydej, 0.0) > 0.0 THEN P.Mnozstvi_Vydej ELSE 0.0 END AS Vydej
FROM DOKLADY_Polozky P JOIN DOKLADY_Prijemky D ON D.ID = P.ID_Prijemka
WHERE P.ID_SkladKarta > 0 AND isnull(D.Je_Storno, 0) = 0
GO
CREATE VIEW SKLAD_Karty_PohybyFIFO AS
SELECT P.*,
       (SELECT sum(X.Prijem) FROM SKLAD_Karty_Pohyby X WHERE X.ID_SkladKarta = P.ID_SkladKarta AND (X.Datum < P.Datum OR (X.Datum = P.Datum AND X.ID <= P.ID))) AS PrijemDo,
       (SELECT sum(X.Vydej) FROM SKLAD_Karty_Pohyby X WHERE X.ID_SkladKarta = P.ID_SkladKarta AND (X.Datum < P.Datum OR (X.Datum = P.Datum AND X.ID <= P.ID))) AS VydejDo,
       (SELECT isnull(sum(X.Vydej), 0.0) FROM SKLAD_Karty_Pohyby X WHERE X.ID_SkladKarta = P.ID_SkladKarta) AS VydejCelkem
FROM SKLAD_Karty_Pohyby P
GO
-- the stock trigger. After lines change, their cards are recounted from their stock documents' lines as
-- Slucovani.PrepocetFIFOPohybu replays them: the issues take the oldest receipts first (free quantity and state of each line, the FIFO rows of
-- each issue and its purchase price), then the card's stock, average price and value. Lines in
-- GLOBAL_TriggerException are left to the code.
CREATE TRIGGER DOKLADY_Polozky_SkladFIFO ON DOKLADY_Polozky AFTER INSERT, UPDATE, DELETE AS
UPDATE DOKLADY_Polozky SET Sklad_Mnozstvi_Volne = isnull((SELECT CASE WHEN F.PrijemDo - F.VydejCelkem >= F.Prijem THEN F.Prijem WHEN F.PrijemDo - F.VydejCelkem > 0.0 THEN F.PrijemDo - F.VydejCelkem ELSE 0.0 END FROM SKLAD_Karty_PohybyFIFO F WHERE F.ID = DOKLADY_Polozky.ID), 0.0)
WHERE ID_SkladKarta IN (SELECT ID_SkladKarta FROM inserted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1) UNION SELECT ID_SkladKarta FROM deleted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1))
UPDATE DOKLADY_Polozky SET Sklad_Uzavreno = CASE WHEN Sklad_Mnozstvi_Volne > 0.0 THEN 1 WHEN ID IN (SELECT ID FROM SKLAD_Karty_Pohyby WHERE Prijem > 0.0) THEN 2 ELSE -1 END
WHERE ID_SkladKarta IN (SELECT ID_SkladKarta FROM inserted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1) UNION SELECT ID_SkladKarta FROM deleted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1))
DELETE SKLAD_Karty_FIFO WHERE ID_SkladKArta IN (SELECT ID_SkladKarta FROM inserted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1) UNION SELECT ID_SkladKarta FROM deleted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1))
INSERT INTO SKLAD_Karty_FIFO (ID_SkladKArta, ItemIDIn, ItemIDOut, ItemVal, Items, DateOut)
SELECT ID_SkladKarta, ItemIDIn, ItemIDOut, ItemVal, Items, DateOut
FROM (SELECT O.ID_SkladKarta, I.ID AS ItemIDIn, O.ID AS ItemIDOut, I.Cena_MJ_Nakupni AS ItemVal, O.Datum AS DateOut,
             CASE WHEN O.VydejDo < I.PrijemDo THEN O.VydejDo ELSE I.PrijemDo END
             - CASE WHEN O.VydejDo - O.Vydej > I.PrijemDo - I.Prijem THEN O.VydejDo - O.Vydej ELSE I.PrijemDo - I.Prijem END AS Items
      FROM SKLAD_Karty_PohybyFIFO O JOIN SKLAD_Karty_PohybyFIFO I ON I.ID_SkladKarta = O.ID_SkladKarta AND I.Prijem > 0.0
      WHERE O.Vydej > 0.0 AND O.ID_SkladKarta IN (SELECT ID_SkladKarta FROM inserted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1) UNION SELECT ID_SkladKarta FROM deleted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1))) FIFO
WHERE Items > 0.0
UPDATE DOKLADY_Polozky SET Cena_MJ_Nakupni = isnull((SELECT sum(ItemVal * Items) / sum(Items) FROM SKLAD_Karty_FIFO WHERE ItemIDOut = DOKLADY_Polozky.ID), 0.00)
WHERE ID IN (SELECT ID FROM SKLAD_Karty_Pohyby WHERE Vydej > 0.0) AND ID_SkladKarta IN (SELECT ID_SkladKarta FROM inserted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1) UNION SELECT ID_SkladKarta FROM deleted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1))
UPDATE SKLAD_Karty SET MJ_FIFO = isnull((SELECT sum(Sklad_Mnozstvi_Volne) FROM DOKLADY_Polozky WHERE ID_SkladKarta = SKLAD_Karty.ID), 0.0),
       FIFO_Cena = isnull((SELECT CASE WHEN sum(Sklad_Mnozstvi_Volne) > 0 THEN sum(Sklad_Mnozstvi_Volne * Cena_MJ_Nakupni) / sum(Sklad_Mnozstvi_Volne) ELSE 0.0 END FROM DOKLADY_Polozky WHERE ID_SkladKarta = SKLAD_Karty.ID AND Sklad_Uzavreno = 1), 0.0)
WHERE ID IN (SELECT ID_SkladKarta FROM inserted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1) UNION SELECT ID_SkladKarta FROM deleted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1))
UPDATE SKLAD_Karty SET FIFO_Hodnota = MJ_FIFO * FIFO_Cena WHERE ID IN (SELECT ID_SkladKarta FROM inserted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1) UNION SELECT ID_SkladKarta FROM deleted WHERE ID_SkladKarta > 0 AND ID NOT IN (SELECT ID FROM GLOBAL_TriggerException WHERE Type = 1))
GO
-- e-shop baskets and stock-taking lines that a card merge (Slucovani.SloucitKarty) moves to the kept card;
-- in the stock-taking tables ID_Produkt is the group and ID_Podprodukt the product (Inventura deletes by ID_Inventura)
CREATE TABLE SHOP_Basket (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_Skupina int NULL,
    ID_Produkt int NULL,
    ID_SkladKarta int NULL
);
GO
CREATE TABLE INVENTURA_Polozky (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_Inventura int NULL,
    ID_Produkt int NULL,
    ID_Podprodukt int NULL,
    ID_SkladKarta int NULL
);
GO
CREATE TABLE INVENTURA_Sklad (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_Inventura int NULL,
    ID_Produkt int NULL,
    ID_Podprodukt int NULL,
    ID_SkladKarta int NULL
);
GO
CREATE TABLE INVENTURA_SkladAC (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_Inventura int NULL,
    ID_Produkt int NULL,
    ID_SkladKarta int NULL,
    ID_Podprodukt int NULL
);
GO
-- a product marked as its group's main one; the list of a group's products (Frm_Upresnit_Podprodukt) reads it
IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'SKLAD_Produkty' AND COLUMN_NAME = 'Je_Hlavni')
    ALTER TABLE SKLAD_Produkty ADD Je_Hlavni int NULL DEFAULT (0);
GO
