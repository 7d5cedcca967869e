Namespace Enums
''' <summary>
''' Used by its caller (NETCore.WorldRegions.ExchangeRatesDownload): the code-list number that
''' CISELNIK_FindItem takes; currencies are list 19, as Download_KurzyCNB looks them up.
''' </summary>
Public Enum CiselniksEnum
    MENY = 19
End Enum
End Namespace
