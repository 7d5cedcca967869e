Namespace Objednavky.Odberatele
    '***************************************************************************************************
    '* Název: Objednavky.Odberatele.Objednavka
    '* Popis: Reprezentuje jednotlivou objednávku od odběratele. 
    '***************************************************************************************************

    Public Class Objednavka
        End Class

End Namespace
