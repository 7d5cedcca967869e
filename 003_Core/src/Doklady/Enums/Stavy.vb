Namespace Doklady.Enums
''' <summary>
''' No zero member, so a default value matches no state.
''' </summary>
Public Enum Stavy
    STORNO_ = -2
    NA_ = -1
    OK = 1

    'Stavy dokladů, které obsahuji zboží = rozpracovaný nákup zboží
    'Toto jsou doklady, to znamená, že budou obsahovat zboží a budou obsahovat informace o dodavateli
    'Doklady nesmí obsahovat služby
    Zavazek = 20
    ''' <summary>
    ''' Zavazek sub-states stay in the twenties (20–22) and Pohledavka ones in the thirties (30–31).
    ''' </summary>
    Zavazek_VeZpracovani = 21
    Zavazek_CastecneUhrazeny = 22

    'Pohledávky
    Pohledavka = 30
    Pohledavka_CastecneUhrazena = 31

    ''' <summary>
    ''' Soucast_ states 4–6 lie outside both groups.
    ''' </summary>
    Soucast_BalikuPohledavek = 4
    Soucast_Zapoctu = 5
    Soucast_Factoringu = 6
End Enum


Public Enum StavyObsahu
    Naskladneno = 1
    NaskladnenoCastecne = 2
    Nenaskladneno = 3
    NeobsahujeZbozi = -1
End Enum


''' <summary>
''' Kroky pro postup skrz zpracování dokladu
''' </summary>
''' <remarks></remarks>
Public Enum StavyZpracovani
    NavedeniDokladu = 1
    NavedeniPolozek = 2
    Prejimka = 3
    FormalniSpravnost = 4
    PrijemNaSklad = 5
    Zauctovani = 6
    SchvaleniUhrady = 7
End Enum
End Namespace
