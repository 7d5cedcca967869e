' Used by its caller (Vyroba/UI.vb GetList_TypyDilu): the kind of a part of a manufactured
' card; the numbers are those of the card types (NETCore.Produkty.Enums.TypKarty).
Namespace Enums
    Public Enum TypDilu As Integer
        Produkt = 1
        Sluzba = 2
        Vyrobek = 4
    End Enum
End Namespace
