Namespace IO.Folders.Enums
''' <summary>
''' Systémové folďáky.
''' </summary>
''' <remarks></remarks>
Public Enum SystemFolders
    ''' <summary>
    ''' Úložiště souborů.
    ''' </summary>
    ''' <remarks></remarks>
    Storage = -1

    ''' <summary>
    ''' Oblíbené soubory.
    ''' </summary>
    ''' <remarks></remarks>
    Favorites = -2


    ''' <summary>
    ''' Odstraněné soubory.
    ''' </summary>
    ''' <remarks></remarks>
    Recycled = -3
End Enum
End Namespace
