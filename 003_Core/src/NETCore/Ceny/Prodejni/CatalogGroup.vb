' Used by its caller (Ceny.Prodejni.Zakaznika): the structure level a price or margin rule
' is set on, as stored in ID_Skupina_Typ (SYSTEM_Kontakty_Ceny_Marze, SYSTEM_Kontakty_Slevy...).
' The numbers are those Ceny.Prodejni.Produktove.GetTypSlevy writes literally.
Namespace NETCore.Ceny.Prodejni
    Public Class CatalogGroup
        Public Enum CatalogGroupEnum
            ''' <summary>A rule for every product (ID_Skupina -1).</summary>
            Obecna = -1
            ''' <summary>A product group (SKLAD_CIS_Produktoveskupiny, level 1).</summary>
            Skupiny = 1
            ''' <summary>A product subgroup (SKLAD_CIS_Produktoveskupiny, level 2).</summary>
            Podskupiny = 2
            ''' <summary>An assortment (SKLAD_CIS_Sortimenty).</summary>
            Sortimentu = 3
            ''' <summary>A product name (SKLAD_CIS_Nazvy).</summary>
            NazeveObchodnichProduktu = 4
        End Enum
    End Class

    ''' <summary>
    ''' Whom a promotion (SKLAD_Produkty_Akce.DestUserType) is for: everyone, customers (a partner
    ''' is given) or suppliers' counter sales (no partner).
    ''' </summary>
    Public Enum DestUserTypeType
        ALL = 0
        Customer = 1
        Supplier = 2
    End Enum

    ''' <summary>
    ''' The kind of user a promotion is read for; the numbers are those of DestUserTypeType.
    ''' </summary>
    Public Enum TypeOfUser
        Customer = DestUserTypeType.Customer
        Supplier = DestUserTypeType.Supplier
    End Enum
End Namespace
