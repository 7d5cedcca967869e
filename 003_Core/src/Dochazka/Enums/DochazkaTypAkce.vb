Namespace Dochazka.Enums
''' <summary>
''' Typ akce docházky
''' </summary>
''' <remarks></remarks>
Public Enum DochazkaTypAkce
    ''' <summary>
    ''' Začátek pracovní doby
    ''' </summary>
    ''' <remarks></remarks>
    PocatekPracovniDoby = 1

    ''' <summary>
    ''' Konec pracovní doby
    ''' </summary>
    ''' <remarks></remarks>
    KonecPracovniDoby = 2

    ''' <summary>
    ''' Začátek přestávky
    ''' </summary>
    ''' <remarks></remarks>
    ZacatekPrestavky = 3

    ''' <summary>
    ''' Konec přestávky
    ''' </summary>
    ''' <remarks></remarks>
    KonecPrestavky = 4

    ''' <summary>
    ''' Opuštění pracoviště v pracovní době
    ''' </summary>
    ''' <remarks></remarks>
    OpusteniPracovisteVPracovniDobe = 5

    ''' <summary>
    ''' Návrat na pracoviště v pracovní době
    ''' </summary>
    ''' <remarks></remarks>
    NavratNaPracovisteVPracovniDobe = 6

    ''' <summary>
    ''' Příchod na pracoviště mimo pracovní dobu
    ''' </summary>
    ''' <remarks></remarks>
    PrichodNaPracovisteMimoPracovniDobu = 7

    ''' <summary>
    ''' Odchod z pracoviště mimo pracovní dobu
    ''' </summary>
    ''' <remarks></remarks>
    OdchodzPracovisteMimoPracovniDobu = 8
End Enum
End Namespace
