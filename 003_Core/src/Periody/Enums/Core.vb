' Declares shared enums, small structures and interfaces and no executable code, so nothing here
' runs or keeps state. Other code reaches them through a Core. prefix, as in
' Core.NumericFunctions.Enums.RoundStyle for the RoundStyle declared below. VB merges repeated
' Namespace blocks, so types from several blocks with the same name share one namespace. Most enum
' members have explicit numbers, and casts and comparisons work on those numbers, not on
' declaration order. Where an enum has no member with value 0, an unset field or a fresh enum
' variable holds 0, which matches no named member.
Namespace Periody.Enums

    ''' <summary>
    ''' There is no member for 0 or 5, since Rok jumps from 4 to 6. Inside this namespace the bare
    ''' name Ctvrtleti means the enum type declared below, so the member has to be written
    ''' Perioda.Ctvrtleti.
    ''' </summary>
    Public Enum Perioda
        Den = 1
        Tyden = 2
        Mesic = 3
        Ctvrtleti = 4
        Rok = 6
        Desetileti = 7
    End Enum

    ''' <summary>
    ''' The values run 1 to 12 in the same order as Date.Month, so CType(d.Month, Mesice) gives the
    ''' matching member directly, for example 3 gives Brezen. 0 has no member.
    ''' </summary>
    Public Enum Mesice
        Leden = 1
        Unor = 2
        Brezen = 3
        Duben = 4
        Kveten = 5
        Cerven = 6
        Cervenec = 7
        Sprpen = 8
        Zari = 9
        Rijen = 10
        Listopad = 11
        Prosinec = 12
    End Enum

    ''' <summary>
    ''' The values are 1 to 4 in order. A default value of 0 names no quarter.
    ''' </summary>
    Public Enum Ctvrtleti
        Q1 = 1
        Q2 = 2
        Q3 = 3
        Q4 = 4
    End Enum

End Namespace

Namespace Nabidky.Enums

    ''' <summary>
    ''' This enum has the same member names and values as Poptavky.Enums.Typ, but the two are
    ''' distinct types. Converting one to the other needs a cast through Integer, which keeps the
    ''' number, so Dodavatel 1 stays 1.
    ''' </summary>
    Public Enum Typ
        Dodavatel = 1
        Odberatel = 2
    End Enum

End Namespace

Namespace Poptavky.Enums

    Public Enum Typ
        Dodavatel = 1
        Odberatel = 2
    End Enum

    ''' <summary>
    ''' Only 1 and 2 are defined, so an unset field of this type holds 0, which matches neither.
    ''' </summary>
    Public Enum TypPolozky
        zProduktu = 1
        Textova = 2
    End Enum

End Namespace

Namespace ObchodniPripady.Enums
    ''' <summary>
    ''' 0 is a member, so an unset field reads as Prazdny_obchodni_pripad. Values 1 to 9 are
    ''' contiguous, then come 15, the block 20 to 22 and finally 100. The quoted numbers in the
    ''' trailing comments differ from the member values, and only the member values take part in
    ''' casts and comparisons.
    ''' </summary>
    Public Enum StavPripadu
        'Objednavka(Dodavatel, Odberatel, Prijemka, Vydejka)
        Prazdny_obchodni_pripad = 0 ' u dodavatele

        Vytvorit_poptavku_u_dodavatele = 1 '"30 - Vytvořit poptávku u dodavatele" '"6 - Vytvořit poptávku u dodavatele"
        Ceka_se_na_nabidku_dodavatele = 2 '"31 - Čeká se na nabídku dodavatele" '"7 - Čeká se na nabídku dodavatele"
        Vytvorit_nabidku_odberateli = 3 '"10 - Vytvořit nabídku odběrateli" '"8 - Vytvořit nabídku odběrateli"
        Ceka_na_objednavku_odběratele = 4 '"11 - Čeká se na objednávku odběratele" '"9 - Čeká se na objednávku odběratele"
        Vytvorit_objednavku_u_dodavatele = 5 '"18 - Vytvořit objednávku u dodavatele" '"10 - Vytvořit objednávku u dodavatele"
        Ceka_se_na_dodavku_od_dodavatele = 6 '"33 - Čeká se na dodávku od dodavatele" '"11 - Čeká se na dodávku od dodavatele"
        Vytvorit_vydejku_odberateli = 7 '"25 - Vytvořit výdejku odběrateli" '"13 - Vytvořit výdejku odběrateli"
        Provest_fakturaci_odberateli = 8 '"40 - Provést fakturaci odběrateli" '"18 - Provést fakturaci odběrateli"
        Expedovat_odberateli = 9 '"26 - Expedovat odběrateli" '"19 - Expedovat odběrateli"
        ''' <summary>
        ''' Vyrizeno1 at 15 falls between the 1 to 9 run and the 20 to 22 block, so a numeric range
        ''' test over 1 to 9 leaves it out.
        ''' </summary>
        Vyrizeno1 = 15 'z datectvi
        'Týká se pouze reklamací a vracení
        Posoudit_reklamaci_nebo_vraceni_zbozi = 20 '"20 - Posoudit reklamaci / vrácení zboží od odběratele" '"4 - Posoudit reklamaci nebo vrácení zboží"
        Reklamovat_zbozi_u_dodavatele = 21  '"23 - Reklamovat zboží u dodavatele" '"5 - Reklamovat zboží"
        Dobropisovat_nebo_odeslat_reklamovane_nebo_vracene_zbozi_odberateli = 22  '"24 - Dobropisovat nebo odeslat reklamované nebo vrácené zboží odběrateli" '"3 - Dobropisovat nebo odeslat reklamované nebo vrácené zboží odběrateli"
        ''' <summary>
        ''' At 100 this is the largest value, so it sorts after every other state when states are
        ''' compared by number.
        ''' </summary>
        Vyrizeno2 = 100 '"runtimestav"
    End Enum
End Namespace

Namespace ObchodniPripady.Enums
    ''' <summary>
    ''' The five members are 1 to 5. No member exists for 0.
    ''' </summary>
    Public Enum TypVyberuStavu
        PouzePresnyStav = 1
        PrvniPred = 2
        PosledniPred = 3
        PrvniPo = 4
        PosledniPo = 5
    End Enum
End Namespace

Namespace ObchodniPripady.Enums
    ''' <summary>
    ''' Several members share a value and so compare equal. PoptavkaDodavateli and
    ''' PoptavkaDodavateliPolozka are both 12, and PoptavkaOdberatelePolozka, NabidkaOdberateli and
    ''' NabidkaOdberateliPolozka are all 2. A Select Case on such a value matches the first Case
    ''' that lists any of them, and ToString returns one of the names without saying which.
    ''' </summary>
    Public Enum TypVazby
        PoptavkaOdberatele = 1
        PoptavkaOdberatelePolozka = 2

        PoptavkaDodavateli = 12
        PoptavkaDodavateliPolozka = 12

        NabidkaDodavatele = 13
        NabidkaDodavatelePolozka = 14

        NabidkaOdberateli = 2
        NabidkaOdberateliPolozka = 2

        ObjednavkaOdberatele = 3
        ObjednavkaOdberatelePolozka = 4

        ObjednavkaDodavateli = 14
        ObjednavkaDodavateliPolozkaPrima = 14
        ObjednavkaDodavateliPolozkaNeprima = 15

        Prijemka = 17
        PrijemkaPolozka = 18
        ''' <summary>
        ''' Vydejka and VydejkaPolozka are 4, the same as ObjednavkaOdberatelePolozka, so the number
        ''' 4 alone cannot tell these members apart.
        ''' </summary>
        Vydejka = 4
        VydejkaPolozka = 4

        ''' <summary>
        ''' PrijatyDodaciList at 15 equals ObjednavkaDodavateliPolozkaNeprima.
        ''' PrijatyDodaciListPolozka at 16 equals both PrijataFaktura and PrijataFakturaPolozka.
        ''' </summary>
        PrijatyDodaciList = 15
        PrijatyDodaciListPolozka = 16

        PrijataFaktura = 16
        PrijataFakturaPolozka = 16

        VydanaFaktura = 5
        VydanaFakturaPolozka = 6

        NakladovyList = 19

        Smlouva = 20

        ''' <summary>
        ''' The block 35 to 38 is declared out of numeric order. Each Polozka member here repeats
        ''' its header's value, at 36 and 38.
        ''' </summary>
        ReklamaceOdberatele = 35
        ReklamaceDodavateli = 37
        VraceniOdberatelem = 36
        VraceniOdberatelemPolozka = 36
        VraceniDodavateli = 38
        VraceniDodavateliPolozka = 38
    End Enum
End Namespace

Namespace Printing.Enums
    ''' <summary>
    ''' The values are 1 to 4, with no member for 0.
    ''' </summary>
    Public Enum Quality
        Vysoka = 1
        Nizka = 2
        Stredni = 3
        Koncept = 4
    End Enum
End Namespace

Namespace Printing
    ''' <summary>
    ''' In a Structure, fields declared with Dim are Public. Each field is a String that starts as
    ''' Nothing, and assigning the structure copies all five fields.
    ''' </summary>
    Public Structure PozicniStitek
        Dim PozicniCisloPart1 As String
        Dim PozicniCisloPart2 As String
        Dim PozicniCisloPart3 As String
        Dim PozicniCisloCarKod As String
        Dim OddilPolice As String
    End Structure
End Namespace

Namespace Printing
    ''' <summary>
    ''' These are three public String fields, each Nothing until set. Assigning the structure copies
    ''' them.
    ''' </summary>
    Public Structure StitekMeziStena
        Dim KodZbozi As String
        Dim Nazev As String
        Dim CarKod As String
    End Structure
End Namespace

Namespace Printing.Enums
    ''' <summary>
    ''' Testovaci at -99 and Vychozi at 9 sit apart from the run 1 to 3. 0 is not a member.
    ''' </summary>
    Public Enum QryType
        Cislo = 1
        Text = 2
        Datum = 3

        Vychozi = 9

        Testovaci = -99
    End Enum
End Namespace

Namespace Printing.Enums
    ''' <summary>
    ''' Only 1 and 2 exist, so a default 0 matches neither.
    ''' </summary>
    Public Enum DataPodavace
        JakoText = 1
        JakoInteger = 2
    End Enum
End Namespace

Namespace Printing
    ''' <summary>
    ''' This holds two public String fields. Because it is a value type, each copy keeps its own
    ''' values.
    ''' </summary>
    Public Structure StitekPolice
        Dim Regal As String
        Dim Police As String
    End Structure
End Namespace

Namespace Printing
    ''' <summary>
    ''' This holds eleven String fields, which start as Nothing, and one Boolean, UmisteniX, which
    ''' starts as False. Datum is a String, so this type does no date parsing.
    ''' </summary>
    Public Structure ObsahStitku
        Dim Jednotky As String
        Dim KodCizi As String
        Dim Nazev As String
        Dim BarCode As String
        Dim BarCodeText As String
        Dim KodNovy As String
        Dim KodStary As String
        Dim KodStaryDodavatel As String
        Dim Umisteni1 As String
        Dim Umisteni2 As String
        Dim UmisteniX As Boolean
        Dim Datum As String
    End Structure
End Namespace

Namespace Majetek.Enums
    ''' <summary>
    ''' This enum and the three declared after it each have only the values 1 and 2. An unset field
    ''' of any of them therefore holds 0 and names no member.
    ''' </summary>
    Public Enum MajetekTyp
        Nehmotny = 1
        Hmotny = 2
    End Enum
End Namespace

Namespace Majetek.Enums
    Public Enum MajetekTypOdpisu
        Ucetni = 1
        Danovy = 2
    End Enum
End Namespace

Namespace Majetek.Enums
    Public Enum MajetekDruh
        Dlouhodoby = 1
        Drobny = 2
    End Enum
End Namespace

Namespace Majetek.Enums
    Public Enum MajetekPovaha
        Vlastni = 1
        Cizi = 2
    End Enum
End Namespace

Namespace Majetek.Enums
    ''' <summary>
    ''' Here 0 is a member, so an unset field reads as BezVlivuNaCenu.
    ''' </summary>
    Public Enum TypyPohyby_VlivNaCenu
        BezVlivuNaCenu = 0
        ZvyseniVstupniCeny = 1
        SnizeniVstupniCeny = 2
    End Enum
End Namespace

Namespace Mzdy.Enums
    ''' <summary>
    ''' The digit in each member name matches its value, 1 to 5.
    ''' </summary>
    Public Enum PodminkyAplikace
        ObratHruby_1_Misto = 1
        ObratHruby_2_Misto = 2
        ObratHruby_3_Misto = 3
        ObratHruby_4_Misto = 4
        ObratHruby_5_Misto = 5
    End Enum
End Namespace

Namespace Mzdy.Enums
    ''' <summary>
    ''' Each _Nadrizeny member is its base member plus 2: PevnaCastka 1 becomes 3 and
    ''' PevnyKoeficient 2 becomes 4. CastkaDlePromenne closes the run at 5.
    ''' </summary>
    Public Enum TypyPolozkyMzdy
        PevnaCastka = 1
        PevnyKoeficient = 2
        PevnaCastka_Nadrizeny = 3
        PevnyKoeficient_Nadrizeny = 4
        CastkaDlePromenne = 5
    End Enum

End Namespace

Namespace Mzdy.Enums
    ''' <summary>
    ''' There are only two members, 1 and 2, with no 0.
    ''' </summary>
    Public Enum OperatoryKoeficientu
        Krat = 1
        Lomeno = 2
    End Enum
End Namespace

Namespace Mzdy.Enums
    ''' <summary>
    ''' There is no member for 2, so CType(2, ZdrojoveCastky) yields an unnamed value for which
    ''' Enum.IsDefined returns False.
    ''' </summary>
    Public Enum ZdrojoveCastky
        ZakladniPlat = 1
        HodnotaPoPredchozimVypoctu = 3
    End Enum
End Namespace

Namespace Mzdy.Enums
    ''' <summary>
    ''' There are two members, 1 and 2. A default 0 is neither.
    ''' </summary>
    Public Enum OperatoryCastky
        Plus = 1
        Minus = 2
    End Enum
End Namespace

Namespace Mzdy.Enums
    ''' <summary>
    ''' The six members are numbered 1 to 6 in declaration order.
    ''' </summary>
    Public Enum ObdobiNarustuObratuZisku
        PosledniDvaMesice = 1
        PosledniDvaKvartaly = 2
        PosledniCelyMesic_StejnyMesicPredchoziRok = 3
        PosledniCelyKvartal_StejnyKvartalPredchoziRok = 4
        PosledniDvaRoky = 5
        PosledniDvaRokyCele = 6
    End Enum
End Namespace

Namespace Mzdy.Enums
    ''' <summary>
    ''' The values are 1 to 3, with no member at 0.
    ''' </summary>
    Public Enum ObdobiPrekroceniPlanu
        ZaPosledniMesic = 1
        ZaPosledniKvartal = 2
        ZaPosledniRok = 3
    End Enum
End Namespace

Namespace Mzdy.Enums
    ''' <summary>
    ''' The values are 1 to 3. Mesic here is a separate member from Periody.Enums.Perioda.Mesic and
    ''' has a different value.
    ''' </summary>
    Public Enum ObdobiVyplaty
        Mesic = 1
        Kvartal = 2
        Rok = 3
    End Enum
End Namespace

Namespace Mzdy.Enums
    ''' <summary>
    ''' The Obrat values are spaced in blocks 12 apart, one block per period, with steps of 4 inside
    ''' each block. Month members are 1, 5 and 9, quarter members are 13, 17 and 21, and year
    ''' members are 25, 29 and 33. ObratZaMesic_Eshop at 39 lies outside these blocks.
    ''' </summary>
    Public Enum PromenneVypoctu
        ObratZaMesic = 1
        ObratZaMesic_Celkovy = 5
        ObratZaMesic_VlastniPartneri = 9
        ObratZaKvartal = 13
        ObratZaKvartal_Celkovy = 17
        ObratZaKvartal_VlastniPartneri = 21
        ObratZaRok = 25
        ObratZaRok_Celkovy = 29
        ObratZaRok_VlastniPartneri = 33
        ObratZaMesic_Eshop = 39
        ''' <summary>
        ''' These are declared after the Eshop member but fall inside the period blocks at offset 6:
        ''' 13 + 6 = 19, 25 + 6 = 31 and 1 + 6 = 7.
        ''' </summary>
        ZiskZaKvartal_Celkovy = 19
        ZiskZaRok_Celkovy = 31
        ZiskZaMesic_Celkovy = 7
        ''' <summary>
        ''' The order-count members take 101 to 109 in groups of three per period. Months use 101 to
        ''' 103, quarters 104 to 106 and years 107 to 109, and inside each group the order is count,
        ''' items, pieces.
        ''' </summary>
        ObjednavkyPocetZaMesic_Zamestnanec = 101
        ObjednavkyPocetPolozekZaMesic_Zamestnanec = 102
        ObjednavkyPocetKusuZaMesic_Zamestnanec = 103
        ObjednavkyPocetZaKvartal_Zamestnanec = 104
        ObjednavkyPocetPolozekZaKvartal_Zamestnanec = 105
        ObjednavkyPocetKusuZaKvartal_Zamestnanec = 106
        ObjednavkyPocetZaRok_Zamestnanec = 107
        ObjednavkyPocetPolozekZaRok_Zamestnanec = 108
        ObjednavkyPocetKusuZaRok_Zamestnanec = 109
    End Enum
End Namespace

Namespace Mzdy.Enums
    Public Enum SmerObratuZisku
        Narust = 1
        Pokles = 2
    End Enum
End Namespace

Namespace Mzdy.Enums
    Public Enum TypyLimitu
        Minimum = 1
        Maximum = 2
    End Enum
End Namespace

Namespace NETCore.Doklady.Prijate
    ''' <summary>
    ''' An interface with the same name is declared in NETCore.Doklady.Vydane with different
    ''' members, so references must be qualified by namespace. Here Open is a Sub, and the second
    ''' overload adds an OpenType.
    ''' </summary>
    Public Interface IxlezaInterface_Doklady
        Function Add() As Integer
        Function Add(ByVal Typ As Core.Doklady.Enums.TypyPrijatychFaktur) As Integer
        Sub Open(ByVal ID As Integer)
        Sub Open(ByVal ID As Integer, ByVal OpenType As Core.NETCore.Doklady.Prijate.Enums.OpenType)
    End Interface
End Namespace

Namespace NETCore.Doklady.Prijate.Enums
    ''' <summary>
    ''' _Standard is -1, and the other members are 2 to 4. No member exists for 0 or 1.
    ''' </summary>
    Public Enum OpenType
        _Standard = -1
        OpenWithImportFromFile = 2
        OpenWithImportFromOrder = 3
        OpenWithImportFromBarCodes = 4
    End Enum

    ''' <summary>
    ''' Only 1 and 2 are defined.
    ''' </summary>
    Public Enum TypZobrazeniPolozek
        PolozkyDokladu = 1
        PolozkyDodacihoListu = 2
    End Enum
End Namespace

Namespace NETCore.Doklady.Vydane
    ''' <summary>
    ''' Unlike the namesake in Doklady.Prijate, Open and Storno here are Functions that return
    ''' Boolean.
    ''' </summary>
    Public Interface IxlezaInterface_Doklady
        Function Add() As Integer
        Function Add(ByVal IDPartner As Integer) As Integer
        Function Open(ByVal ID As Integer) As Boolean
        Function Storno(ByVal ID As Integer) As Boolean
        Sub ShowUISellItems(ByVal IDPartner As Integer)
        Function ShowUIGetSelltem(ByVal IDPartner As Integer) As Integer
        ''' <summary>
        ''' This overload takes the same IDPartner plus an IDSkupina. A call with two Integers binds
        ''' here, and a call with one Integer binds to the overload above.
        ''' </summary>
        Function ShowUIGetSelltem(ByVal IDPartner As Integer, ByVal IDSkupina As Integer) As Integer
        Sub ShowUIMakeInvoices(ByVal IDPartner As Integer)
        Sub ShowUIMakeCreditNotes(ByVal IDPartner As Integer)
    End Interface
End Namespace

Namespace NETCore.Sklad.SkladoveKarty
    ''' <summary>
    ''' Add takes a product ID and a warehouse ID and returns an Integer. Open returns Boolean.
    ''' </summary>
    Public Interface IxlezaInterface_Karta
        Function Add(ByVal IDProdukt As Integer, ByVal IDSklad As Integer) As Integer
        Function Open(ByVal ID As Integer) As Boolean
        Sub ShowUI_Rezervace(IDProdukt As Integer)
        Sub ShowUI_Objednavky(IDProdukt As Integer)
    End Interface
End Namespace

Namespace NETCore.Sklad.SkladoveKarty
    ''' <summary>
    ''' The four Double fields start at 0.0, so an unfilled balance reads as zero for every
    ''' quantity.
    ''' </summary>
    Public Structure ZustatekSkladoveKarty
        Dim MJSkladem As Double
        Dim MJRezervace As Double
        Dim MJDispozice As Double
        Dim MJExpedice As Double
    End Structure
End Namespace

Namespace NETCore.Sklad.SkladoveKarty
    ''' <summary>
    ''' This is a different type from NETCore.Produkty.IxlezaInterface_Skupina, though the names
    ''' match, and it has its own member set.
    ''' </summary>
    Public Interface IxlezaInterface_Skupina
        Function Open(ByVal ID As Integer) As Boolean
        Sub ShowUI_Rezervace(IDSkupina As Integer)
        Sub ShowUI_Objednavky(IDSkupina As Integer)
    End Interface
End Namespace

Namespace NumericFunctions
    ''' <summary>
    ''' Style and Mode use the RoundStyle and RoundType enums declared in this file. When unset,
    ''' both hold 0. For RoundStyle that is Nezaokrouhlovat, but for RoundType 0 matches no member,
    ''' because _NA is -1 and Up is 1.
    ''' </summary>
    Public Structure Zaokrouhleni
        Dim Cislo_Puvodni As System.Double
        Dim Cislo_Zaokrouhlene As System.Double
        Dim Cislo_Rozdil As System.Double
        Dim Style As Core.NumericFunctions.Enums.RoundStyle
        Dim Mode As Core.NumericFunctions.Enums.RoundType
    End Structure
End Namespace

Namespace NumericFunctions.Enums
    ''' <summary>
    ''' The underlying type is Short, and every value lies inside its range. Nezaokrouhlovat,
    ''' written -0, equals 0. Na_0001 and Na_001 are negative, at -1000 and -100, while Na_01
    ''' through Na_1000 are 1 and 3 to 6, so no member has the value 2.
    ''' </summary>
    Public Enum RoundStyle As Short
        _NA = -1

        Nezaokrouhlovat = -0
        Na_0001 = -1000
        Na_001 = -100
        Na_01 = 1
        Na_1 = 3
        Na_10 = 4
        Na_100 = 5
        Na_1000 = 6
    End Enum
End Namespace

Namespace NETCore.Banka
    Public Interface IxlezaInterface_BankovniPrikaz
        Function List() As Integer
    End Interface
End Namespace

Namespace NETCore.Banka
    ''' <summary>
    ''' Add returns an Integer and Open takes an ID, the same Add and Open pattern that many
    ''' interfaces here share.
    ''' </summary>
    Public Interface IxlezaInterface_BankovniDoklad
        Function Add() As Integer
        Sub Open(ByVal ID As Integer)

        Sub Import()
        Sub Show_ZavazkyPohledavky(ByVal IDPartner As Integer)
    End Interface
End Namespace

Namespace NETCore.Communicator
    ''' <summary>
    ''' The two SendMessage overloads differ only by the trailing EventType, which uses the Events
    ''' enum from NETCore.EventsWatcher.Enums.
    ''' </summary>
    Public Interface IxlezaInterface_Communicator

        ''' <summary>
        ''' Zasle zpravu uzivateli pokud je online
        ''' </summary>
        ''' <param name="Text"> max 2000 znaku</param>
        Sub SendMessage(ByVal IDPrijemce As Integer, ByVal Text As String, ByVal Priorita As Core.NETCore.Communicator.Enums.MessagePriority, ByVal EventType As Core.NETCore.EventsWatcher.Enums.Events)
        Sub SendMessage(ByVal IDPrijemce As Integer, ByVal Text As String, ByVal Priorita As Core.NETCore.Communicator.Enums.MessagePriority)
    End Interface
End Namespace

Namespace NETCore.Communicator.Enums
    ''' <summary>
    ''' The values rise with urgency from 0 to 3. An unset field reads as Low.
    ''' </summary>
    Public Enum MessagePriority As Integer
        Low = 0
        Middle = 1
        High = 2
        Critical = 3
    End Enum
End Namespace

Namespace NETCore.Partneri
    ''' <summary>
    ''' Add and Open both take a SourceListHandle string, while Add_Provozovna takes only the ID
    ''' passed as IDSidlo.
    ''' </summary>
    Public Interface IxlezaInterface_Partner

        ''' <param name="SourceListHandle">handle pokud je nove Partner nemusi byt jeste nacteny v SourceListHandle</param>
        Function Add(ByVal SourceListHandle As String) As Integer
        Function Open(ByVal ID As Integer, ByVal SourceListHandle As String) As Boolean
        Function Add_Provozovna(ByVal IDSidlo As Integer) As Integer

        Function List() As Integer
        Function List(ByVal HledanyText As String) As Integer
        Function List(ByVal HledanyText As String, ByVal Metoda As Core.Enums.MetodaHledani) As Integer
        ''' <summary>
        ''' This is the widest List overload. StavKarty, PravniForma and RozsahHledani each have a
        ''' -1 member, so a caller can leave any of these filters open.
        ''' </summary>
        Function List(ByVal HledanyText As String, ByVal StavKarty As Core.NETCore.Partneri.Enums.StavKarty, ByVal PravniForma As Core.NETCore.Partneri.Enums.PravniForma, ByVal Metoda As Core.Enums.MetodaHledani, ByVal Rozsah As Core.NETCore.Partneri.Enums.RozsahHledani) As Integer

        Sub ShowSetting_Supplier(ByVal IDSupplier As Integer)
        Sub ShowSetting_Supplier(ByVal IDSupplier As Integer, ByVal Sekce As UI.SupllierSection)
        Sub ShowPriceSetting(ByVal IDpartner As Integer)

        Sub ShowCRM()
        Sub ShowCRM(ByVal IDPartner As Integer)
        Sub ShowCRM(ByVal IDPartner As Integer, IDDoklad As Integer)
    End Interface
End Namespace

Namespace NETCore.Partneri.Enums
    ''' <summary>
    ''' NEZARAZENA is 0, so an unset field reads as that member. SOUKROMAOSOBA at 9 sits apart from
    ''' 1 to 3.
    ''' </summary>
    Public Enum PravniForma
        ''' <summary>
        ''' vsechny pravni formy
        ''' </summary>
        FORMA_libovolna = -1
        FYZICKAOSOBA = 1
        PRAVNICKAOSOBA = 2
        ORGANIZACE = 3
        NEZARAZENA = 0
        SOUKROMAOSOBA = 9
    End Enum
End Namespace

Namespace NETCore.Partneri.Enums
    ''' <summary>
    ''' POTENCIALNI is 0 and therefore the default. No member exists for 2.
    ''' </summary>
    Public Enum StavKarty
        ''' <summary>
        ''' vsechny stavy
        ''' </summary>
        STAV_libovolny = -1
        POTENCIALNI = 0
        AKTIVNI = 1
        ARCHIVOVANA = 3
    End Enum
End Namespace

Namespace NETCore.Partneri.Enums
    ''' <summary>
    ''' From 1 to 6, each member's name adds one more part to the one before, and the value grows by
    ''' 1 each time. ROZSAH_Vsude is -1.
    ''' </summary>
    Public Enum RozsahHledani
        ROZSAH_Vsude = -1
        NazevFirmy = 1
        NazevFirmy_Zkratka = 2
        NazevFirmy_Zkratka_ICO = 3
        NazevFirmy_Zkratka_ICO_Adresa = 4
        NazevFirmy_Zkratka_ICO_Adresa_Poznamka = 5
        NazevFirmy_Zkratka_ICO_Adresa_Poznamka_Stat = 6
    End Enum
End Namespace

Namespace NETCore.Produkty.Enums
    ''' <summary>
    ''' _unknown is -1, not 0, so an unset field holds 0, which is neither _unknown nor a card type.
    ''' </summary>
    Public Enum TypKarty
        _unknown = -1
        Produkt = 1
        Sluzba = 2
        PodporaProdeje = 3
        Vyrobek = 4
    End Enum
End Namespace

Namespace NETCore.Produkty.Enums
    ''' <summary>
    ''' Nazev at 4 follows the three levels 1 to 3. _unknown is -1.
    ''' </summary>
    Public Enum UrovenSkladu
        _unknown = -1
        ProduktovaSkupina = 1
        ProduktovaPodskupina = 2
        Sortiment = 3

        Nazev = 4
    End Enum
End Namespace

Namespace NETCore.Produkty.Enums
    Public Enum ZpusobRizeniCeny
        _unknown = -1
        Vlastni = 1
        PodleRidicihoDodavatele = 2
        PodleRidiciKarty = 3
    End Enum
End Namespace

Namespace NETCore.Produkty.Enums
    ''' <summary>
    ''' No member exists for 1. Individual is 2 and Slave is 3.
    ''' </summary>
    Public Enum SupplierType
        _unknown = -1
        Individual = 2
        Slave = 3
    End Enum
End Namespace

Namespace NETCore.Ceny.Nakupni.Enums
    ''' <summary>
    ''' NullOnly at 9 sits apart from 1 to 3. _NA is -1.
    ''' </summary>
    Public Enum UpdatePriceCondition
        _NA = -1
        All = 1
        NewBigger = 2
        NewSmaller = 3
        NullOnly = 9
    End Enum
End Namespace

Namespace NETCore.Produkty.Enums
    ''' <summary>
    ''' There are no members for 4 or 8, and All is 9.
    ''' </summary>
    Public Enum FindOptions
        ProductCode = 1
        ProductName = 2
        ProductBrand = 3
        ProductDescriptionInternal = 5
        ProductDescriptionEshop = 6
        OENumber = 7

        All = 9
    End Enum
End Namespace

Namespace NETCore.Produkty
    ''' <summary>
    ''' Add is overloaded as a parameterless Sub and as a Function that takes a TypKarty and
    ''' ShowWizard. VB allows this because the parameter lists differ. AddGroupFastMode takes nine
    ''' values, six of them prefixed Predict_.
    ''' </summary>
    Public Interface IxlezaInterface_Skupina
        Sub Add()
        Function Add(ByVal Typ As Core.NETCore.Produkty.Enums.TypKarty, ByVal ShowWizard As Boolean) As Integer
        Function AddGroupFastMode(ByVal Predict_CisloSkupiny As String, ByVal Predict_CisloDodavatele As String, ByVal Predict_CisloTecDoc As String, ByVal Predict_IDDodavatel As Integer, ByVal Predict_Nazev As String, ByVal Predict_NC As Double, ByVal Predict_CreateProduct As Boolean, ByVal AllowOpen As Boolean, ByVal Open As Boolean) As Integer
        Sub Open(ByVal ID As Integer)

        Function GetReplacement(ByVal IDSkupina As Integer, ByVal IDPartner As Integer) As Integer

    End Interface
End Namespace

Namespace NETCore.Produkty
    Public Interface IxlezaInterface_UI
        ''' <summary>
        ''' GetProdukt combines three enum filters, TypKarty, MetodaHledani and FindOptions, with
        ''' four Boolean switches, and returns an Integer.
        ''' </summary>
        Function GetProdukt(ByVal HledanyText As String, ByVal TypKarty As Core.NETCore.Produkty.Enums.TypKarty, ByVal HledatJak As Core.Enums.MetodaHledani, ByVal ZobrazitArchivovane As Boolean, ByVal Nehledat As Boolean, ByVal PanelHledani As Boolean, ByVal OblastHledani As Core.NETCore.Produkty.Enums.FindOptions) As Integer
        Function VyberDodavatele(ByVal HledanyText As String) As Integer
        Function GetProductFullForm() As Integer
    End Interface
End Namespace

Namespace NETCore.Produkty
    Public Interface IxlezaInterface_Produkt
        ''' <summary>
        ''' The two Add overloads differ only by the IDDodavatel in the middle. Open comes last in
        ''' both.
        ''' </summary>
        Function Add(ByVal IDSkupina As Integer, ByVal Open As Boolean) As Integer 'neprima zavislost
        Function Add(ByVal IDSkupina As Integer, ByVal IDDodavatel As Integer, ByVal Open As Boolean) As Integer 'neprima zavislost
        Sub Open(ByVal ID As Integer)
    End Interface
End Namespace

Namespace NETCore.ZpetneListy
    Public Interface IxlezaInterface_ZpetnyList
        Function Add() As Integer
        Sub Open(ByVal ID As Integer)
    End Interface
End Namespace

Namespace NETCore.ZpetneListy.Enums
    ''' <summary>
    ''' The values are 1 and 4 to 6, so 2 and 3 have no member. _NA is -1.
    ''' </summary>
    Public Enum Solution
        _NA = -1

        TakeBack = 1
        SendBackToCustomer = 4
        StornoDocument = 5
        Purchase = 6

    End Enum
End Namespace

Namespace NETCore.ZpetneListy.Enums
    ''' <summary>
    ''' The members are 1 to 3, with _NA at -1.
    ''' </summary>
    Public Enum Assessment
        _NA = -1

        recognized = 1
        unappreciated = 2

        complicity = 3

    End Enum
End Namespace

Namespace NETCore.ZpetneListy.Enums
    Public Enum FaultDecision
        _NA = -1

        OurFault = 1
        CustomersFault = 2
    End Enum
End Namespace

Namespace NETCore.ZpetneListy.Enums
    ''' <summary>
    ''' Only _NA and Finished at 999 are defined. Any other state value cast to this type has no
    ''' name.
    ''' </summary>
    Public Enum State
        _NA = -1

        Finished = 999
    End Enum
End Namespace

Namespace NETCore.Sklad
    Public Interface IxlezaInterface_Vydejky
        Function Add() As Integer
        Sub Open(ByVal ID As Integer)
        Function FastInventaryRemove(ByVal IDProdukt As Integer) As Boolean
    End Interface
End Namespace

Namespace NETCore.Sklad
    ''' <summary>
    ''' FastInventaryAdd is overloaded. A call with two Integers takes IDSkupina and IDDodavatel,
    ''' and a call with one takes IDProdukt.
    ''' </summary>
    Public Interface IxlezaInterface_Prijemky
        Function Open(ByVal ID As Integer) As Boolean
        Function FastInventaryAdd(ByVal IDSkupina As Integer, ByVal IDDodavatel As Integer) As Boolean
        Function FastInventaryAdd(ByVal IDProdukt As Integer) As Boolean
    End Interface
End Namespace

Namespace NETCore.Sklad
    ''' <summary>
    ''' The three Add overloads take zero, one or two warehouse IDs, source first and then target.
    ''' </summary>
    Public Interface IxlezaInterface_Prevody
        Function Add() As Integer
        Function Add(ByVal IDSkladZdroj As Integer) As Integer
        Function Add(ByVal IDSkladZdroj As Integer, ByVal IDSkladCil As Integer) As Integer
        Function Delete(ByVal ID As Integer) As Boolean
        Function Open(ByVal ID As Integer) As Boolean
    End Interface
End Namespace

Namespace NETCore.Nabidky.Odberatele
    Public Interface IxlezaInterface_Nabidky
        Function Add() As Integer
        Function Add(ByVal IDODberatel As Integer, ByVal IDPrijemce As Integer) As Integer
        Function Open(ByVal ID As Integer) As Boolean
    End Interface
End Namespace

Namespace NETCore.Objednavky.Odberatele
    ''' <summary>
    ''' An interface with the same name exists under Objednavky.Dodavatele, which has Delete and no
    ''' UIShowOrderRealization.
    ''' </summary>
    Public Interface IxlezaInterface_Objednavky
        Function Add() As Integer 'PRIMA ZAVISLOST
        Function Add(ByVal IDPartner As Integer) As Integer 'PRIMA ZAVISLOST
        Function Open(ByVal ID As Integer) As Boolean

        Sub UIShowOrderRealization(ByVal IDPartner As Integer)
    End Interface
End Namespace

Namespace NETCore.Objednavky.Dodavatele
    Public Interface IxlezaInterface_Objednavky
        Function Add() As Integer 'PRIMA ZAVISLOST
        Function Add(ByVal IDDodavatel As Integer) As Integer 'PRIMA ZAVISLOST
        Function Open(ByVal ID As Integer) As Boolean
        Function Delete(ByVal ID As Integer) As Boolean
    End Interface
End Namespace

Namespace NETCore.Reklamace
    Public Interface IxlezaInterface_Reklamace
        Function Add() As Integer
        Sub Open(ByVal ID As Integer)
    End Interface
End Namespace

Namespace NETCore.InventuraSkladu
    Public Interface IxlezaInterface_Inventura
        Sub Add()
        Sub Open(ByVal ID As Integer)
    End Interface
End Namespace

Namespace NETCore.Ceny
    Public Interface IxlezaInterface_SpravaCen

        Sub ShowUI_RCPravidla()
        Sub ShowUI_ImportMOCGroups()
        Sub ShowUI_ImportPCGroups()
    End Interface
End Namespace

Namespace NETCore.Pokladna.Enums
    ''' <summary>
    ''' The values are 1, 2, 4 and 9. There is no member for 0 or 3.
    ''' </summary>
    Public Enum TypPohybu
        Prijmovydoklad = 1
        Vydajovydoklad = 2
        Prevod = 4
        PocatecniStav = 9
    End Enum
End Namespace

Namespace NETCore.Pokladna
    Public Interface IxlezaInterface_PokladniDoklad
        Function Add() As Integer
        Function Add(ByVal Typ As Core.NETCore.Pokladna.Enums.TypPohybu, ByVal IDMena As Integer) As Integer
        Function Add(ByVal IDMena As Integer) As Integer
        ''' <summary>
        ''' The last parameter is Optional, so a call with three arguments gets Typ = Prijmovydoklad
        ''' (1). A call with a single Integer binds to Add(IDMena) above.
        ''' </summary>
        Function Add(ByVal IDMena As Integer, ByVal IDUzivatel As Integer, ByVal ShowTypDialog As Boolean, Optional ByVal Typ As Core.NETCore.Pokladna.Enums.TypPohybu = Core.NETCore.Pokladna.Enums.TypPohybu.Prijmovydoklad) As Integer


        Sub Open(ByVal ID As Integer)
        Function Delete(ByVal ID As Integer) As Boolean
    End Interface
End Namespace

Namespace NETCore.Prevodniky
    Public Interface IxlezaInterface_Cross
        Function Add() As Integer
        Sub Open(ByVal ID As Integer)
    End Interface
End Namespace

Namespace NETCore.Prevodniky.Enums
    ''' <summary>
    ''' _NA is -1, and the three card types are 1 to 3.
    ''' </summary>
    Public Enum TypKarty
        _NA = -1

        CisloSkupiny = 1
        CisloVyrobce = 2
        CisloDodavatele = 3
    End Enum
End Namespace

Namespace Setting
    ''' <summary>
    ''' SettingChange is an event that carries no data. SettingChanged is a read-only flag with a
    ''' similar name, so subscribers and readers are separate members.
    ''' </summary>
    Public Interface ISettingControl
        Sub LoadSetting()
        Sub SaveSetting()
        ReadOnly Property AllowSave() As Boolean
        Event SettingChange()
        ReadOnly Property SettingChanged() As Boolean
    End Interface
End Namespace

Namespace NETCore.EmailCommunication
    ''' <summary>
    ''' EmailMessage and Email.EmailRecipientSetting come from elsewhere. The second overload adds a
    ''' list of recipients.
    ''' </summary>
    Public Interface IEmail
        Sub ShowNewMessage(ByVal msg As EmailMessage)
        Sub ShowNewMessage(ByVal msg As EmailMessage, ByVal ListOfRecipients As List(Of Email.EmailRecipientSetting))
    End Interface
End Namespace

Namespace NETCore.GlobalEnums
    ''' <summary>
    ''' Unnumbered members continue from the previous value, so ByUser is 0, ByImport 1 and BySystem
    ''' 2. ByCustomer is set to 8, and an unset field reads as ByUser.
    ''' </summary>
    Public Enum ChangeHistorySourceType
        _NA = -1

        ByUser
        ByImport
        BySystem
        ByCustomer = 8
    End Enum
End Namespace

Namespace NETCore.Ceny.Prodejni.Enums
    ''' <summary>
    ''' _Standardni is 0, so an unset field reads as that member. _Nenastaveno is -1.
    ''' </summary>
    Public Enum TypSlevy
        _Nenastaveno = -1
        _Standardni = 0
        _PomerMOCMarze = 1

    End Enum
End Namespace

Namespace NETCore.UserInterface
    Public Interface IxlezaInterface_MainForm

        ''' <summary>
        ''' pridani okna a jeho zobrazeni v panelu
        ''' </summary>
        Sub AddForm(ByVal f As Form)

        ''' <summary>
        ''' nastavi kurzor ve forme
        ''' </summary>
        Sub SetCursor(ByVal c As Cursor)

        ''' <summary>
        ''' zobrazeni progressu
        ''' </summary>
        Sub RaiseProgress()
        Sub RaiseProgress(ByVal level As Core.NETCore.UserInterface.ProgressLevel)
        ''' <summary>
        ''' Canceled is passed ByRef, so the implementation can write to the caller's variable. A
        ''' caller can then read it after the call to see whether the operation was cancelled.
        ''' </summary>
        Sub RaiseProgress(ByVal Max As System.Int32, ByVal Val As System.Int32, ByVal Text As String, ByRef Canceled As Boolean, ByVal AllowCancel As Boolean)
        Sub RaiseProgress(ByVal Max As System.Int32, ByVal Val As System.Int32, ByVal Text As String)

        Sub CancelCurrentOperation()

        ''' <summary>
        ''' Spusti zadanou aplikaci
        ''' </summary>
        ''' <param name="Key">klic programu</param>
        Sub RunModule(ByVal Key As String)

        Function ExistsFormType(ByVal Type As System.Type) As Boolean
        Sub ActivateForm(ByVal Type As System.Type)

        ''' <summary>
        ''' The return type is Infragistics' UltraExplorerBar, so callers depend on that library.
        ''' </summary>
        ReadOnly Property GetMenuTree() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    End Interface
End Namespace

Namespace NETCore.UserInterface
    ''' <summary>
    ''' There are two levels, 1 and 2, used by one RaiseProgress overload.
    ''' </summary>
    Public Enum ProgressLevel
        Level1 = 1
        Level2 = 2
    End Enum
End Namespace

Namespace NETCore.UserInterface
    Public Interface IEditForm
        Function ValidateForm() As Boolean
        Sub DeleteOnCancelNew()
        Sub LoadForm()
        Sub SaveForm()
    End Interface

    ''' <summary>
    ''' IListFormWithControlPanel below does not inherit this interface, so a form that implements
    ''' only that one is not an IListForm.
    ''' </summary>
    Public Interface IListForm
        Sub LoadForm()
        Sub SetButtonLayout()
    End Interface

    Public Interface IListFormWithControlPanel
        Sub LoadForm(ByVal ViewControlPanel As Boolean, ByVal ViewControlPanelFormButtons As Boolean)
        Sub SetButtonLayout()
    End Interface
End Namespace

Namespace NETCore.Doklady.Vydane.Fakturace
    ''' <summary>
    ''' Only 1 and 2 are defined.
    ''' </summary>
    Public Enum TypAutomatickeFakturace
        SouhrnnyDoklad = 1
        JednotlivyDoklad = 2
    End Enum
End Namespace

Namespace NETCore.Doklady.Vydane.Fakturace
    ''' <summary>
    ''' PouzitVlastniTiskarnu and TisknoutAlonze start False. ZpusobVystaveniDokladu starts at 0,
    ''' which is not a TypAutomatickeFakturace member.
    ''' </summary>
    Public Structure AFSetting
        Dim DruhDokladu As Core.Doklady.Enums.Druhy
        Dim PouzitVlastniTiskarnu As Boolean
        Dim VlastniTiskarna As String
        Dim ZpusobVystaveniDokladu As Core.NETCore.Doklady.Vydane.Fakturace.TypAutomatickeFakturace
        Dim TisknoutAlonze As Boolean
    End Structure
End Namespace

Namespace NumericFunctions.Enums
    ''' <summary>
    ''' Down and Math carry no number, so they follow Up as 2 and 3. _NA is -1, so 0 names no
    ''' member.
    ''' </summary>
    Public Enum RoundType As Integer
        _NA = -1
        Up = 1

        Down

        Math
    End Enum
End Namespace

Namespace NETCore.Eshop
    Public Interface IxlezaInterface_Eshop
        Sub BrandConfiguration(ByVal IDPartner As Integer)
    End Interface
End Namespace

Namespace NETCore.EventsWatcher.Enums
    ''' <summary>
    ''' The negative members are the offline, online, error and unknown markers. The other events
    ''' sit in numeric blocks by prefix: USER 1 to 3, NETCOM 101 to 103, NETPRINT 201 to 208,
    ''' NETPHONE 301 to 311, ESHOP 1001 to 1006, and so on. No member is 0. The type is Integer, and
    ''' the largest value, 600000001, is still below Int32.MaxValue.
    ''' </summary>
    Public Enum Events
        _SYSTEMOFFLINE = -99
        _SYSTEMONLINE = -98
        _errraised = -9
        Test_naPrijemAlive = -97
        SERVICE_ERROR_InWatcher = -96

        UnknownEvent_ = -1

        USER_Connect = 1
        USER_Disconnect = 2
        USER_StateChange = 3

        NETCOM_NewPublicMessage = 101
        NETCOM_NewPrivateMessage = 102
        NETCOM_NewSystemMessage = 103

        NETPRINT_DocumnetSpooled = 201
        NETPRINT_DocumnetPrinted = 202
        NETPRINT_PrintServiceBeginRestarting = 203
        ''' <summary>
        ''' This member is declared before 204 to 207 but has the value 208. A listener matches
        ''' events by number, not by their place in the list.
        ''' </summary>
        NETPRINT_PrintServiceEndRestarting = 208
        NETPRINT_PrintServiceEndRestartingError = 204
        NETPRINT_AttmeptToRestartPrintServices = 205
        NETPRINT_DocumnetBeginPrint = 206
        NETPRINT_DocumnetEndPrint = 207

        NETPHONE_LineChangeState = 301 'LineStateChangeEvent 
        NETPHONE_LineChangeUser = 302 'UserAssignementChangeeEvent
        NETPHONE_NewMisedCall = 303
        NETPHONE_NewCallCompleted = 304
        NETPHONE_ExtensionVisibilityListChange = 308
        NETPHONE_QueueStatusChange = 309
        NETPHONE_PBXConfigurationChange = 310
        NETPHONE_DownloadCallRecord = 311


        ESHOP_NewOrderCreated = 1001
        ESHOP_CustomerLogIn = 1005
        ESHOP_CustomerLogOut = 1006

        SHARED_TaskAdded = 77001
        SHARED_TaskChanged = 77002
        SHARED_TaskDeleted = 77003

        SHARED_GlobalSettingsChanged = 77777

        OREDERS_NewCreated = 80001
        OREDERS_NewItemsToExpedition = 80002
        OREDERS_UserGetOrderToExpedition = 8003

        STOCK_NewReleaseCreated = 90001
        STOCK_NewReceiptCreated = 90002

        INTERFACE_MemoEdited = 100001
        INTERFACE_MemoDeleted = 100002

        ''' <summary>
        ''' PBXExtensionRequest at 2000 is declared late, but by value it lies between the ESHOP
        ''' block and the SHARED block.
        ''' </summary>
        PBXExtensionRequest = 2000


        PRICE_ACTION_Change = 300023001

        ''' <summary>
        ''' The BEGIN and END members are 400020001 and 400020009, a pair that differs only in the
        ''' last digit.
        ''' </summary>
        ResourceCriticalOperation_BEGIN = 400020001
        ResourceCriticalOperation_END = 400020009

        SupplierOrderStateChange = 500020001

        RemoteProcessStateChanged = 600000001

    End Enum
End Namespace

Namespace NETCore.SystemUsers
    ''' <summary>
    ''' All the values are negative: _none is -1, and the two users are -55 and -56.
    ''' </summary>
    Public Enum SystemUserList
        _none = -1

        Eshop = -55
        Client = -56
    End Enum
End Namespace

Namespace NETCore.EventsWatcher.Enums
    ''' <summary>
    ''' _NA is -1, and the two user kinds are 1 and 2.
    ''' </summary>
    Public Enum UserTypes
        _NA = -1

        StandartAppUser = 1
        ServerUser = 2
    End Enum
End Namespace

Namespace NETCore.EventsWatcher.Enums
    ''' <summary>
    ''' The three values are 1 to 3, with no default 0 member.
    ''' </summary>
    Public Enum EventReceiveType
        ForAllUsers = 1
        ForThisUser = 2
        NotForThisUser = 3
    End Enum
End Namespace

Namespace NETCore.EventsWatcher.Enums
    ''' <summary>
    ''' Stoped is 0, so an unset state reads as stopped.
    ''' </summary>
    Public Enum SyseventsHandlerState
        Stoped = 0
        Activated = 1
    End Enum
End Namespace

Namespace NETCore.EventsPrivate.Enums
    ''' <summary>
    ''' Unnumbered members count up from the previous one, so USER_PrivateMessageRead is 2,
    ''' ZmenaStrediska 11, ZmenaProvozovny 12, SetChange_Strediska 1002 and SetChange_Sklady 1003.
    ''' </summary>
    Public Enum PrivateEvent
        _textinfo = -2
        _unknown = -1

        USER_PublicMessageRead = 1
        USER_PrivateMessageRead

        ZmenaSkladu = 10
        ZmenaStrediska
        ZmenaProvozovny

        ''' <summary>
        ''' Each _woEvent member is 11000 plus its plain counterpart: ZmenaSkladu 10 gives 11010,
        ''' and ZmenaProvozovny 12 gives 11012.
        ''' </summary>
        ZmenaSkladu_woEvent = 11010
        ZmenaStrediska_woEvent = 11011
        ZmenaProvozovny_woEvent = 11012

        FavoritesChanged = 31

        SetChange_Provozovny = 1001
        SetChange_Strediska
        SetChange_Sklady

        TranslationChange = 1000009

        CurrentPartnerChange = 90010101

        UserSettingChanged = 50001


    End Enum
End Namespace

Namespace NETCore.ThreadProcessing.Enums
    ''' <summary>
    ''' After low at 1, the unnumbered levels follow as mid 2, high 3, veryhigh 4 and critical 5, so
    ''' the numeric order rises with the level.
    ''' </summary>
    Public Enum ProcessExpensiveLevels
        _NA = -1
        low = 1
        mid
        high
        veryhigh
        critical
    End Enum
End Namespace

Namespace NETCore.ThreadProcessing
    ''' <summary>
    ''' DoWork and ReportProgress use the System.ComponentModel argument types that BackgroundWorker
    ''' uses. The two DoWorkReportProgress overloads carry the percent, and one also carries a user
    ''' state.
    ''' </summary>
    Public Interface ILocalProcess
        Sub Start()
        Sub Start(Argument As Object)
        Event DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Sub DoWorkReportProgress(ByVal Percent As Integer)
        Sub DoWorkReportProgress(ByVal Percent As Integer, ByVal UserState As Object)

        Event CancelationPendig()
        Event CancelationFinished()

        Event ReportProgress(ByVal e As System.ComponentModel.ProgressChangedEventArgs)

        Event AsyncOperationBegin()
        Event AsyncOperationEnd()
        Event OperationFinished()

        Event ProcessStateChanged(ByVal p As ILocalProcess)

        Sub Cancel()
        ReadOnly Property CancelPending() As Boolean
        Property AllowCancel() As Boolean

        ReadOnly Property IsWorking() As Boolean

        ReadOnly Property ExpensiveLevel() As Core.NETCore.ThreadProcessing.Enums.ProcessExpensiveLevels


        Property Name() As String
        Property Description() As String
    End Interface
End Namespace

Namespace NETCore.Manager
    Public Interface IxlezaInterface_Manager
        Sub AddItemByGroup(ByVal IDSkupina As Integer)
        Sub AddItemByProduct(ByVal IDProdukt As Integer)
        Sub ShowDefaultInterface()
        Sub ShowDefaultInterface(ByVal IDPartner As Integer, ByVal IDProvozovna As Integer)
        Sub ShowNewInterface()
    End Interface
End Namespace

Namespace NETCore.Manager.Enums
    ''' <summary>
    ''' Normal is 0 and WaitForCustomer 1, both implicit. NB_NoOnStock follows NB_BadPrice as 11.
    ''' </summary>
    Public Enum BasketOperation
        _NA = -1

        Normal
        WaitForCustomer

        NB_BadPrice = 10
        NB_NoOnStock
    End Enum
End Namespace

Namespace NETCore.TecDoc
    Public Interface IxlezaInterface_TecDoc
        Sub SearchNumber(ByVal Number As String)
        Sub SearchCar(ByVal Manufacturer As String)
    End Interface
End Namespace

Namespace NETCore.Doklady.Ostatni
    Public Interface IxlezaInterface_InterniDoklady
        Function Add() As Integer

        Sub Open(ByVal ID As Integer)
    End Interface
End Namespace

Namespace NETCore.Dochazka
    ''' <summary>
    ''' Each of the four DateTime fields starts as DateTime.MinValue until set.
    ''' </summary>
    Public Structure UzivatelCasy
        Dim IDsmena As Integer
        Dim ZacatekPracovniDoby As System.DateTime
        Dim KonecPracovniDoby As System.DateTime
        Dim ZacatekObedniPauzy As System.DateTime
        Dim KonecObedniPauzy As System.DateTime
    End Structure
End Namespace

Namespace NETCore.Doklady.Ostatni
    Public Interface IxlezaInterface_Zapocty
        Function Add() As Integer
        Sub Open(ByVal ID As Integer)
    End Interface
End Namespace

Namespace NETCore.Doklady.Ostatni
    Public Interface IxlezaInterface_Factoring
        Function Add() As Integer
        Sub Open(ByVal ID As Integer)
    End Interface
End Namespace

Namespace NETCore.Doklady.Ostatni
    Public Interface IxlezaInterface_Smlouvy
        Function Add() As Integer
        Sub Open(ByVal ID As Integer)
        Sub OpenItem(ByVal ID As Integer)
    End Interface
End Namespace

Namespace NETCore.PohledavkyBaliky
    Public Interface IxlezaInterface_BalikPohledavek
        Function Add() As Integer
        Sub Open(ByVal ID As Integer)
    End Interface
End Namespace

Namespace NETCore.Import
    ''' <summary>
    ''' A freshly declared ImportResult has OK False, ErrText Nothing and RowsAffected 0.
    ''' </summary>
    Public Structure ImportResult
        Dim OK As Boolean
        Dim ErrText As String
        Dim RowsAffected As Integer
    End Structure
End Namespace

Namespace NETCore.Objednavky.Enums
    Public Enum TypObjednavky
        _NA = -1

        Odberatele = 1
        uDodavatele = 2
    End Enum
End Namespace

Namespace NETCore.Objednavky.Enums
    ''' <summary>
    ''' Bezna is 0, so an unset field reads as that member. _NA is -1.
    ''' </summary>
    Public Enum DruhObjednavky
        _NA = -1

        Bezna = 0
        Skladova = 1
    End Enum
End Namespace

Namespace NETCore.Objednavky.Enums
    Public Enum ExpedicniMoment
        Ihned = 1
        Kompletni = 2
    End Enum
End Namespace

Namespace NETCore.Objednavky
    Public Interface IxlezaInterface_UI
        ''' <summary>
        ''' ListItem returns an Integer, while ListGroup has the same parameters but returns a
        ''' Core.Global.SelectedIDs.
        ''' </summary>
        Function ListItem(ByVal IDPartner As Integer, ByVal Typ As Core.NETCore.Objednavky.Enums.TypObjednavky, ByVal DatumOd As Date, ByVal DatumDo As Date, ByVal OpenOnly As Boolean) As Integer
        Function ListGroup(ByVal IDPartner As Integer, ByVal Typ As Core.NETCore.Objednavky.Enums.TypObjednavky, ByVal DatumOd As Date, ByVal DatumDo As Date, ByVal OpenOnly As Boolean) As Core.Global.SelectedIDs
    End Interface
End Namespace
