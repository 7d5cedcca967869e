' Used by its callers (NETCore/Doklady/Vydane/Polozka.vb): the kind and type of a goods
' movement written to DOKLADY_Polozky.ID_DruhPohybu and DOKLADY_Polozky.ID_Typ. The codes are the
' ones of enums_DruhPohybu / Sklad.Enums.DruhPohybu (1 receipt, 2 issue, 3 and 4 transfers), so a
' customer issue line reads back as an issue; a text line of a cost order takes the next free code.
Partial Public Class CoreOld

    Public Enum enums_DruhPohybuZbozi
        dp_ZakaznickyVydej = 2
    End Enum

    Public Enum enums_TypyPohybuZbozi
        poh_Vydej = 2
        poh_NakladovaObjednavka = 5
    End Enum

End Class
