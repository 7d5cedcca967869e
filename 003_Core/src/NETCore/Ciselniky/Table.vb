' Used by its caller (Frm_Archivace, Ciselnik.GetItem(ID, Table.X)): the code lists of a_Ciselnik a
' caller names when it reads an item's text. The rows of every list share a_Ciselnik, so the ID alone
' finds the row; each list keeps its item text in Val_1, the column GetItem reads for this value.
Namespace NETCore.Ciselniky
Public Enum Table
    UZIVATELE_ARCH_DUVODY = 1
End Enum
End Namespace
