' Result code for an archiving step, used by VysledekArchivace, with -1 as the unset value.
Namespace Archivace.Enums
Public Enum VysledkyArchivace
    _NA = -1
    Provedeno = 1
    Neprovedeno = 2
End Enum
End Namespace
