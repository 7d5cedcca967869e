Option Strict On
Namespace Enums
    Public Enum PageCodes
        _NA = -1

    End Enum


    Public Enum Languages
        ''' <summary>
        ''' Members after _NA count up from 0, so reordering them changes their stored integers.
        ''' </summary>
        _NA = -1
        Neutral
        ENG
        SK
        CZ
        ITA
        GER
        FR
        POL
        NL
        RU
        SP
        GR
    End Enum

      Public Enum OrderSources
        _NA = -1
        ByDevice = 0
        ByCall = 1
      End Enum
  
End Namespace
