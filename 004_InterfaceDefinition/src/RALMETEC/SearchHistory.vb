Namespace RALMETEC
Public Enum SearchHistoryType
    ''' <summary>
    ''' _NA is -1 and nothing is assigned 0, so a default value matches no member.
    ''' </summary>
    _NA = -1
    TecDoc_Appliaction = 1
    TecDoc_Number = 2
    System_Number = 3
    Dorvonia = 4
End Enum

Public Enum AIS_EnglineListDetailInfoIDKey
    EngineCode = -4
    MadeFrom = 3
    MadeTo = 4
    PowerKW = 5
    Capacity = 6
    FuelType = 10
End Enum

End Namespace
