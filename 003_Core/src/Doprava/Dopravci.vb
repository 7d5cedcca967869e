' Carrier codes with unordered values, for example PPL_XML = 10, and -1 for none.
Namespace Doprava
Public Enum Dopravci
    neni = -1
    PPL = 1
    PPL_XML = 10
    CzechPost_ObchodniBalik = 10001
    DPD_Ver1 = 2
    DPD_Ver2_CR = 6
    DPD_Ver2_SK = 7
    EMS = 3
    CD_Kuryr = 4
    TNT_InNight_CR = 8
    TNT_InNight_SK = 9
End Enum
End Namespace
