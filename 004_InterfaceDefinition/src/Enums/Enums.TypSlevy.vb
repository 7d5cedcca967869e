' The discount type of a price rule, as stored in SYSTEM_Kontakty_Ceny_Marze.TypSlevy and read by
' 003's pricing (Ceny.Prodejni.Zakaznika) and ctlPriceInfo. Used by those callers; the stored
' numbers match 003's NETCore.Ceny.Prodejni.Enums.TypSlevy (_Standardni = 0, _PomerMOCMarze = 1).
Namespace Enums
    Public Enum TypSlevy
        ''' <summary>Discounts add up and come off the list price (stored 0, the default).</summary>
        RabatovaSleva = 0
        ''' <summary>The summed discounts are the share of the list price's markup over the purchase price that stays in the price (stored 1).</summary>
        KatalogovaSleva = 1
        ''' <summary>The same stored value seen as a share of the margin.</summary>
        MarzeSleva = 1
    End Enum
End Namespace
