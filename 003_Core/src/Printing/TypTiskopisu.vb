' Used by its callers (Setting sctlSetTisk, Printing.UI.GetList_AvailableDocs(ID_Skupina, ...)): the report
' group (PRINT_Report.ID_Skupina) a document kind is printed from.
Namespace Printing
    Public Enum TypTiskopisu As Integer
        Faktura = 1
        DobropisTuzemsko = 2
        ZalohovaFakturaTuzemsko = 3
        ParagonTuzemsko = 4
        DL = 5
        Slozenka = 6
        Stitek = 7
        SkladovyStitek = 8
    End Enum
End Namespace
