Namespace Enums
''' <summary>
''' Reasons start at 1, NeniDuvodVraceni is -1, and 0 matches no member.
''' </summary>
Public Enum PolozkaZasilkyDodavateli

    ''' <summary>
    ''' Na řádku prvku zásilky není uveden důvod vrácení
    ''' </summary>
    ''' <remarks></remarks>
    NeniDuvodVraceni = -1

    ZboziNeobjednano = 1
    ZboziNavic = 2
    ZboziJinaCena = 3
    ZboziPoskozene = 4
    ZboziReklamovane = 5
End Enum
End Namespace
