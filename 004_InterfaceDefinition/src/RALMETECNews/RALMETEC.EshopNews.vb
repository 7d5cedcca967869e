Namespace RALMETECNews

Public Enum NewsItemType
    _NA = -1
    News = 1
    Action = 2
    Baner = 3
    Info = 4
    ''' <summary>
    ''' EshopNews jumps to 9, leaving 5 to 8 unassigned.
    ''' </summary>
    EshopNews = 9
End Enum
Public Enum NewsItemViewOptions
    _NA = -1
    ''' <summary>
    ''' Everywhere is 0, so it is the default value; 1 is unassigned.
    ''' </summary>
    Everywhere = 0
    JustOnLogin = 2
    JustInside = 3
End Enum
End Namespace
