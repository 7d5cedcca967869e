' Declares enums and value structures nested in CoreOld, with no logic of their own. Enum members
' convert to and from their numbers, so renumbering a member changes the number that code using it
' stores or compares. Two #If False blocks keep duplicate declarations out of the build.
Partial Public Class CoreOld
    ''' <summary>
    ''' Values 1 to 3 are consecutive, while Nezauctovat jumps to 9.
    ''' </summary>
    Public Enum enums_AutomatickaPolozkaAkce
        Zauctovat_CenazKarty = 1
        Zauctovat_JinaCena = 2
        Zauctovat_PridatSlevu = 3
        Nezauctovat = 9
    End Enum

    ''' <summary>
    ''' Fields declared with Dim inside a Structure are Public, so all four are accessible from
    ''' outside; the same holds for the other Dim-based structures here.
    ''' </summary>
    Public Structure structure_POHLEDAVKY_InfoZakaznika
        Dim PocetBaliku As Integer
        Dim PocetBalikuNeVyresenych As Integer
        Dim PocetBalikuVyresenych As Integer
        Dim PlatebniMoralka As Enums.PlatebniMoralka
    End Structure

    ''' <summary>
    ''' Has eight value slots, as many as the OrderBy_Column members of enums_CntrSortType.
    ''' </summary>
    Public Structure structure_CntrResponse
        Public cn_ID As Integer
        Public cn_Nazev As String
        Public cn_Value_1 As String
        Public cn_Value_2 As String
        Public cn_Value_3 As String
        Public cn_Value_4 As String
        Public cn_Value_5 As String
        Public cn_Value_6 As String
        Public cn_Value_7 As String
        Public cn_Value_8 As String
    End Structure

    Public Structure structure_DPH
        Public DPHZaklad As Double
        Public DPHCastka As Double
        Public Celkem As Double
    End Structure

#If False Then ' repeat of CoreOld.System.vb structure_LicenceInfo and structure_Ukoly: one copy is built
    ''' <summary>
    ''' The condition is the constant False, so nothing up to #End If is compiled and edits here
    ''' have no effect.
    ''' </summary>
    Public Structure structure_LicenceInfo
        Public NazevFirmy As String
        Public Ulice As String
        Public Mesto As String
        Public Okres As String
        Public Kraj As String
        Public PSC As String
        Public Stat As String
        Public ICO As String
        Public DIC As String
    End Structure
    Public Structure structure_Ukoly
        Public Nesplnene As Integer
        Public NesplneneNaDnes As Integer
        Public NesplnenePoTerminu As Integer
    End Structure
#End If

    ''' <summary>
    ''' Prijem and Vydej have the same numbers here as in enums_DruhPohybu, so converting between
    ''' the two enums by value keeps those two members matched.
    ''' </summary>
    Public Enum enums_SkladovaKartaMnozstvi
        Prijem = 1
        Vydej = 2
    End Enum

    Public Enum enums_DruhPohybu
        Prijem = 1
        Vydej = 2
        PrevodZeSkladu = 3
        PrevodNaSklad = 4
    End Enum

    ''' <summary>
    ''' Values are fixed codes, not a sequence; several _Zahranicni members are their base code with
    ''' a 1 appended, e.g. doklad_Faktura_Vydana 3002 and doklad_Faktura_Vydana_Zahranicni 30021. VB
    ''' accepts duplicate enum values without error, so a new member has to be checked against every
    ''' existing number, or it will compare equal to another member.
    ''' </summary>
    Public Enum enums_DokladyDruhy
        doklad_Objednavka_Odberatele = 6
        doklad_Objednavka_Dodavatele = 3007
        doklad_Doklad_Prijaty = 2
        doklad_DodaciList_Prijaty = 22
        doklad_Faktura_Vydana = 3002
        doklad_Faktura_Vydana_Zahranicni = 30021
        Prijata_ZalohovaFaktura = 3
        Vydana_ZalohovaFaktura = 3003
        Vydana_ZalohovaFaktura_Zahranicni = 30031
        doklad_Paragon_Prijaty = 4
        doklad_Paragon_Vydany = 3004
        doklad_Paragon_Vydany_Zahranicni = 30041
        doklad_Dobropis_Vydany = 3005
        doklad_Dobropis_Vydany_Zahranicni = 30051
        doklad_ph_Prijemka = 1
        doklad_ph_Vydejka = 3000
        doklad_ReklamaceOdberatele = 15
        doklad_ReklamaceuDodavatele = 1500
        doklad_ZpetneListy = 17
        doklad_PokladniPrijmovy = 9901
        doklad_PokladniPrijmovyPG = 99019
        doklad_PokladniPrijmovy_Zahranicni = 99011
        doklad_PokladniPrijmovy_ZahranicniPG = 990119
        doklad_PokladniVydajovy = 9902
        doklad_PokladniVydajovyPG = 99029
        doklad_PokladniVydajovy_Zahranicni = 99021
        doklad_PokladniVydajovy_ZahranicniPG = 990219
        doklad_Zapocet = 15551
        majetek = 99001
        majetek_LikvidacniProtokol = 9900010
        Smlouva = 11011
        Factoring = 15559
        Pohledavka = 15561
        VyuctVymahaniPohledevek = 9771199
        Zasilka_Odberateli = 978001
        Zasilka_Dodavateli = 978002
        doklad_interni = 99900091

        'Ostatní doklady
        Prijata_Faktura = 700071
        Prijata_Paragon = 700072
        Prijata_Dobropis = 700073
        Prijata_Faktura_Zahranicni = 700081
        Prijata_Paragon_Zahranicni = 700082
        Prijata_Dobropis_Zahranicni = 700083

        InterniSkladovyPrevod = 4000

        'Obchodní deník
        ObchodniPripad = 100301
        PoptavkaOdberatele = 110002
        NabidkaOdberateli = 110003
        PoptavkaDodavateli = 110005

        NabidkaDodavatele = 110006

        'Nákladové doklady
        NakladovyList = 800001

        'Produktová karta
        PK_Produkt = 999001
        PK_Skupina = 999002


    End Enum

    Public Enum enums_CntrSortType
        ''' <summary>
        ''' OrderBy_SortIndex is -1, so it cannot collide with the column numbers 1 to 8.
        ''' </summary>
        OrderBy_SortIndex = -1
        OrderBy_Column_1 = 1
        OrderBy_Column_2 = 2
        OrderBy_Column_3 = 3
        OrderBy_Column_4 = 4
        OrderBy_Column_5 = 5
        OrderBy_Column_6 = 6
        OrderBy_Column_7 = 7
        OrderBy_Column_8 = 8
    End Enum
    Public Enum enums_CntrSortOrder
        Order_Asc = 1
        order_Desc = 2
    End Enum

    ''' <summary>
    ''' Private, so it can be used only inside CoreOld; Storno is its only negative member.
    ''' </summary>
    Private Enum TypVytvoreniZasilky As Integer
        Nova = 1
        Otevrena = 2
        Storno = -1
    End Enum


    ''' <summary>
    ''' The only member is 0, which is also the value of any variable of this type that is never
    ''' assigned.
    ''' </summary>
    Public Enum enums_MetodaVypoctuDPH
        df_DPH_StandartniMetoda = 0
    End Enum

    Public Enum enums_TypNakupniCeny
        DleDodavatele = 1
        PrevceneUctovaniNak = 2
    End Enum

    ''' <summary>
    ''' Each hlavne_ member is its base member times ten (zbozi 1 gives hlavne_zbozi 10), and
    ''' smiseny_obsah 9 belongs to neither group.
    ''' </summary>
    Public Enum enums_ZarazeniDokladu
        zbozi = 1
        sluzba = 2
        majetek = 3
        spotreba = 4
        hlavne_zbozi = 10
        hlavne_sluzba = 20
        hlavne_majetek = 30
        hlavne_spotreba = 40
        smiseny_obsah = 9
    End Enum


    Public Enum enums_NazvosloviDruhSeznamu
        df_NazvyPuvodni = 1
        df_NazvySpravne = 2
    End Enum


    Public Enum enums_TypProduktoveKarty
        Produkt = 1
        Sluzba = 2
        PodporaProdeje = 3
    End Enum
    Public Structure structure_CiziCislo
        Dim CiziKod As String
        Dim CiziNazev As String
    End Structure


    ''' <summary>
    ''' UzivatelAZamestnanec equals Uzivatel Or Zamestnanec (1 Or 2 = 3), but the enum has no Flags
    ''' attribute, and 4 is a separate value rather than a combination.
    ''' </summary>
    Public Enum TypyUzivatelu
        Uzivatel = 1
        Zamestnanec = 2
        UzivatelAZamestnanec = 3
        UzivatelNeboZamestnanec = 4
    End Enum


    Public Structure structure_OsobaVeFirme
        Dim Jmeno As String
        Dim Prijmeni As String
        Dim TitulPredJmenem As String
        Dim TitulZaJmenem As String
        Dim kont_Telefon As String
    End Structure

    Public Structure structure_NakupniCena
        Dim Cena As Double
        Dim CenaCizi As Double
        Dim CenaKurz As Double
        Dim IDMena As Integer
        Dim Mena As String
    End Structure


#If False Then ' repeat of CoreOld.Produkty.vb enums_TypObjednavky (other members, unused): one copy is built
    Public Enum enums_TypObjednavky
        ObjednavkaOdberatele = 1
        ObjednavkauDodavatele = 2
    End Enum
#End If

    Public Enum enums_TypCekaniReseniPohledavky
        OdVytvoreniBaliku = 1
        OdPredchoziAkce = 2
    End Enum

    Public Structure structure_PolozkaReseniPohledavky
        Dim IDReseni As Integer
        Dim DobaCekani As Integer
        Dim TypCekani As enums_TypCekaniReseniPohledavky
    End Structure
    Public Structure structure_Printer
        Dim df_PrinterName As String
        Dim df_PrinterCopies As Integer
    End Structure
    ''' <summary>
    ''' Font is a reference type, so copying this structure shares the same Font objects instead of
    ''' creating new ones.
    ''' </summary>
    Public Structure structure_Style
        Dim df_StyleName As String
        Dim df_StyleID As Integer
        Dim df_Style_Color_ForeColor As System.Drawing.Color
        Dim df_Style_Color_BackColor As System.Drawing.Color
        Dim df_Style_Color_ControlColor As System.Drawing.Color
        Dim df_Style_FontHeader As System.Drawing.Font
        Dim df_Style_FontItems As System.Drawing.Font
    End Structure

    Public Structure AkceBalikuPohledavek
        Dim ID_Reseni As Integer
        Dim ID As Integer
    End Structure

#If False Then ' repeat of CoreOld.Produkty.vb NakupniCena: one copy is built
    Public Structure NakupniCena
        Dim IDDodavatel As Integer
        Dim Cena As Double
        Dim CenaPoSleve As Double
        Dim SlevaProcenta As Double
        Dim TypCeny As Enums.TypNakupniCeny
        Dim Mena As Core.NETCore.WorldRegions.Currency.CurrencyInfo
    End Structure
#End If

    ''' <summary>
    ''' Compared with the excluded NakupniCena copy above, it has no IDDodavatel and no TypCeny.
    ''' </summary>
    Public Structure NakupniCena_Kratka
        Dim Cena As Double
        Dim CenaPoSleve As Double
        Dim SlevaProcenta As Double
        Dim mena As Core.NETCore.WorldRegions.Currency.CurrencyInfo
    End Structure

End Class
