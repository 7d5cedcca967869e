' Used by its caller (Sklad/Prijem.vb Create): the kind of a stock receipt, stored in
' DOKLADY_Prijemky.ID_DruhPrijmu (chosen in frmDruhPrijmu; -1 when none is chosen), in the style of
' DruhVydeje.
Namespace Sklad.Enums

    Public Enum DruhPrijmu As Integer
        Nezvoleno = -1
        BeznyPrijem = 1
    End Enum

End Namespace
