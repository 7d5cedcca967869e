' Bundles a VysledkyArchivace outcome with an error number and message text.
Imports Core.Archivace.Enums

Namespace Archivace.Structures
Public Structure VysledekArchivace
    Public Vysledek As VysledkyArchivace
    Public Chyba_Cislo As Long
    Public Chyba_Popis As String
End Structure
End Namespace
