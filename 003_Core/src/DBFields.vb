''' <summary>
''' Selects between two field kinds, default (1) and protocol (2).
''' </summary>
Public Enum DBFields
    DefaultField = 1
    ProtocolField = 2
End Enum
