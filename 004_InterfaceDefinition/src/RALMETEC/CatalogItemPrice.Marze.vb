' The margin members of CatalogItemPrice that 003's customer pricing (Ceny.Prodejni.Zakaznika.Cena)
' fills and ctlPriceInfo shows.
Namespace RALMETEC
    Partial Public Class CatalogItemPrice
        ''' <summary>
        ''' How the discounts of this item are applied (SYSTEM_Kontakty_Ceny_Marze.TypSlevy, 0 when unset).
        ''' </summary>
        Public TypSlevy As Enums.TypSlevy = Enums.TypSlevy.RabatovaSleva
        ''' <summary>
        ''' Under a catalogue discount: the summed discounts, i.e. the percentage of the markup
        ''' (list price over purchase price) that stays in the selling price.
        ''' </summary>
        Public PodilMarze As Double = 0
        ''' <summary>
        ''' Under a catalogue discount: the markup of the list price over the purchase price, as an amount.
        ''' </summary>
        Public CelkovaMarzeCastka As Double = 0
        ''' <summary>
        ''' Under a catalogue discount: the markup of the list price over the purchase price, in percent.
        ''' </summary>
        Public CelkovaMarzeProcenta As Double = 0
        ''' <summary>
        ''' The minimum margin of the reference price level (the lower of the customer's and the
        ''' reference level's), in percent.
        ''' </summary>
        Public MinimalniMarzeReferencni As Double = 0
        ''' <summary>
        ''' True when the promotion that set CenaAkcni switches the minimum-margin protection off.
        ''' </summary>
        Public CenaAkcniVypnoutOchranuMarze As Boolean = False

        ''' <summary>
        ''' A member-wise copy: the amounts are copied, the chained items list is shared.
        ''' </summary>
        Public Function ShallowCopy() As CatalogItemPrice
            Return DirectCast(Me.MemberwiseClone(), CatalogItemPrice)
        End Function
    End Class
End Namespace
