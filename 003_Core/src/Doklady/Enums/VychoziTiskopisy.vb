' Print form numbers for the default document layouts. Customer-facing forms take 661-663 and
' 668-673, and the accounting copies take 664-667, so the numbers do not follow declaration order.
Namespace Doklady.Enums
''' <summary>
''' Tiskopisy, které jsou dávány defaultně do LOTu
''' </summary>
''' <remarks></remarks>
Public Enum VychoziTiskopisy
    TuzemskaFaktura = 661
    ZahranicniFakturaSDPH = 662
    ZahranicniFakturabezDPH = 663
    TuzemskyDobropis = 668
    ZahranicniDobropisbezDPH = 669
    ZahranicniDobropisSDPH = 670
    Paragon = 671
    TuzemskaZalohovaFaktura = 672
    ZahranicniZalohovaFaktura = 673

    FakturaProUcetnictvi = 664
    ParagonProUcetnictvi = 665
    DoprobisProUcetnictvi = 666
    ZalohovaFakturaProUcetnictvi = 667

End Enum
End Namespace
