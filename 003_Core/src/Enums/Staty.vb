' Country codes 1 to 4, each member prefixed dfs_.
Namespace Enums
Public Enum Staty
    dfs_CzechRepublic = 1
    dfs_UnitedKingdom = 2
    dfs_Germany = 3
    dfs_UnitedStates = 4
End Enum
End Namespace
