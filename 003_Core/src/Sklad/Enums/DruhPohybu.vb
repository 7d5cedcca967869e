' Used by its callers (FrmUctoLikvidace.vb, NETCore/Sklad/Vydejka.vb, NETCore/Doklady/Prijate/Doklad.vb):
' the kind of stock movement stored in DOKLADY_Prijemky.ID_Typ / DOKLADY_Polozky.ID_DruhPohybu
' (the same codes as CoreOld.enums_DruhPohybu).
Namespace Sklad.Enums

    Public Enum DruhPohybu As Integer
        Prijem = 1
        Vydej = 2
        PrevodZeSkladu = 3
        PrevodNaSklad = 4
    End Enum

End Namespace
