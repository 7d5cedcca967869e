Namespace Doklady.Enums
''' <summary>
''' Čím je daná záloha pokrývána ve svém budoucím plnění
''' </summary>
''' <remarks></remarks>
Public Enum TypZalohy
    ''' <summary>
    ''' _neznamy (-1) marks an unknown type; a default 0 matches no member.
    ''' </summary>
    _neznamy = -1
    NaZbozi = 1
    NaSluzby = 2
    NaInvestice = 3
End Enum
End Namespace
