Namespace Doklady.Enums
''' <summary>
''' NA_ (-1) marks no kind; the other values are scattered codes, so no range check finds the valid
''' ones.
''' </summary>
Public Enum Druhy
    NA_ = -1

    Faktura = 1
    Faktura_Zalohova = 14
    Zapocet = 15551
    Paragon = 6
    Dobropis = 8

    ''' <summary>
    ''' Doklad, který simuloval při příjmu zboží LOT přímo doklad DL - Dodací list
    ''' </summary>
    ''' <remarks></remarks>
    DodaciList = 15

    Smlouva = 15555

    Factoring = 15559
    BalikPohledavek = 15561
    Vyuctovani_BankPoplatky = 17711

    InterniDoklad = 19901
    Banka_TerminovanyDepozit = 19902

    Vyuctovani_VymahaniPohledavek = 178999
End Enum
End Namespace
