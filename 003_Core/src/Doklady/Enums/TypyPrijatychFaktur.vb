Namespace Doklady.Enums
''' <summary>
''' Jaký typ faktury do Lotu patří.
''' </summary>
''' <remarks></remarks>
Public Enum TypyPrijatychFaktur
    ''' <summary>
    ''' DodaciList is 3 here but 15 in Druhy, so numbers do not translate between them.
    ''' </summary>
    NA_ = -1
    Faktura = 1
    Zaloha = 2
    DodaciList = 3

End Enum
End Namespace
