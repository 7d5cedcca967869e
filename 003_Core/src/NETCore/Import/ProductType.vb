' Used by its caller (NETCore/Import/Produkty.vb, which writes it into SKLAD_Produkty.ID_Typ):
' the card type of an imported product; the number is NETCore.Produkty.Enums.TypKarty.Produkt.
Namespace NETCore.Import
    Public Enum ProductType
        ''' <summary>A stock product (ID_Typ 1).</summary>
        Stock = 1
    End Enum
End Namespace
