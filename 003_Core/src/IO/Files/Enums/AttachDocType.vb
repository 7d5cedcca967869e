Namespace IO.Files.Enums
''' <summary>
''' Codes are sparse and declared out of numeric order, e.g. ZAMESTNANEC 160 after REKLAMACE 350;
''' never iterate or range-check by value. Casting an unlisted number still succeeds but matches no
''' member.
''' </summary>
Public Enum AttachDocType
    ''' <summary>
    ''' Jako default pro načtení všech možných typů
    ''' </summary>
    ''' <remarks></remarks>
    vsechny_ = -1

    ''' <summary>
    ''' Přílohy k dokladům
    ''' </summary>
    ''' <remarks></remarks>
    DOKLAD = 1

    ''' <summary>
    ''' Obrázky zboží
    ''' </summary>
    ''' <remarks></remarks>
    PRODUKT = 2

    ''' <summary>
    ''' Dokumentace k produktu
    ''' </summary>
    ''' <remarks></remarks>
    PRODUKT_Dokumentace = 201

    ''' <summary>
    ''' Fotky ze šarží na skladě
    ''' </summary>
    ''' <remarks></remarks>
    SKLADKARTA = 3

    ''' <summary>
    ''' Obrázky u firem, skupin firem a jednotlivců
    ''' </summary>
    ''' <remarks></remarks>
    ADRESKARTA = 4

    ''' <summary>
    ''' Smlouvy, spisy, apod.
    ''' </summary>
    ''' <remarks></remarks>
    SMLOUVA = 5

    ''' <summary>
    ''' Přílohy u pokladních dokladů
    ''' </summary>
    ''' <remarks></remarks>
    POKLADNIDOKLAD = 7

    ''' <summary>
    ''' Přílohy k nákladovým listům
    ''' </summary>
    ''' <remarks></remarks>
    NAKLADOVYLIST = 9

    ''' <summary>
    ''' Přílohy u majetku
    ''' </summary>
    ''' <remarks></remarks>
    MAJETEK = 12

    ''' <summary>
    ''' fotografie uživatelů LOT
    ''' </summary>
    ''' <remarks></remarks>
    UZIVATEL = 15


    ''' <summary>
    ''' Přílohy k objednávkám, nabídkám a poptávkám, akce, úkoly
    ''' </summary>
    ''' <remarks></remarks>
    OBJEDNAVKA = 17

    ''' <summary>
    ''' Přílohy u skladového převodu
    ''' </summary>
    ''' <remarks></remarks>
    SKLADOVYPREVOD = 19

    ''' <summary>
    ''' Přílohy k jobům obchodního řešení
    ''' </summary>
    ''' <remarks></remarks>
    OBCHODNIPRIPAD = 29

    ''' <summary>
    ''' Přílohy k výdejkám a příjemkám ze skladu
    ''' </summary>
    ''' <remarks></remarks>
    VYDEJKA_PRIJEMKA = 40

    ''' <summary>
    ''' Elektrická podoba verbální složky systému
    ''' </summary>
    ''' <remarks></remarks>
    VEREJNA_SLOZKA_SYSTEMU = 150

    ''' <summary>
    ''' Přílohy k osobám
    ''' </summary>
    ''' <remarks></remarks>
    OSOBA_VE_FIRME = 250

    ''' <summary>
    ''' Přílohy k reklamacem
    ''' </summary>
    ''' <remarks></remarks>
    REKLAMACE = 350

    ''' <summary>
    ''' Přílohy u zaměstnanců
    ''' </summary>
    ''' <remarks></remarks>
    ZAMESTNANEC = 160

    ''' <summary>
    ''' Poznámky k zaměstnanci
    ''' </summary>
    ''' <remarks></remarks>
    ZAMESTANEC_POZNAMKA = 180

    ''' <summary>
    ''' 210 sits near PRODUKT_Dokumentace 201 numerically but pairs with VRATKA by name; keep every
    ''' code unique when adding.
    ''' </summary>
    VRATKA_Polozka = 210

    ''' <summary>
    ''' Declared after VRATKA_Polozka though lower, so declaration order and value order differ
    ''' here.
    ''' </summary>
    VRATKA = 200
End Enum
End Namespace
