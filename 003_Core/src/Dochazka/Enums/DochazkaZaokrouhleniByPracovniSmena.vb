Namespace Dochazka.Enums
''' <summary>
''' Výčet pro typ zaokrouhlení času. Byl vytvořen z důvodu jiné hodnoty -1, kdy se nepoužívá hodnota z firmy.
'''</summary>
''' <remarks></remarks>
Public Enum DochazkaZaokrouhleniByPracovniSmena

    ''' <remarks>Nezaokrouhlovat čas</remarks>
    Nezaokrouhlovat = 1

    ''' <remarks>Čas zaokrouhlovat vždy nahoru na desetiny</remarks>
    VzdyNahoru = 2

    ''' <remarks>Čas zaokrouhlovat vždy dolů na desetiny</remarks>
    Vzdydolu = 3

    ''' <remarks>Zaokrouhlit na začátek pracovní smeny</remarks>
    ZaokrouhlitNaZacatekSmeny = 4

    ''' <remarks>Zaokrouhlit na konec pracovní smeny</remarks>
    ZaokrouhlitNaKonecSmeny = 5

End Enum
End Namespace
