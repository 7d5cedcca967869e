' Used by its callers (NETCore/Sklad/Vydejka.vb, NETCore/Doklady/Prijate/Doklad.vb): the kind of
' a stock issue slip, stored in DOKLADY_Prijemky.ID_DruhVydeje (the rows of DOKLADY_CIS_Druh_Vydeje).
Namespace Sklad.Enums

    Public Enum DruhVydeje As Integer
        BeznyVydej = 1
    End Enum

End Namespace
