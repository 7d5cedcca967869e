' Work or absence kind codes, unordered and with gaps, with -1 for none.
Namespace Enums
Public Enum DruhPrace
    Neni = -1
    Dovolena = 1
    Paragraf = 2
    SluzebniCesta = 6
    Nemoc = 7
    NahradniVolno = 8
    Osetrovne = 21
    Svatek = 22
End Enum
End Namespace
