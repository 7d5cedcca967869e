' Stand-in for Infragistics.Win.UltraWinMaskedEdit (outside code): the mask-mode and tab-navigation
' enums that the numeric and date editors take.
Namespace Infragistics.Win.UltraWinMaskedEdit

    Public Enum MaskMode
        Raw = 0
        IncludeLiterals
        IncludePromptChars
        IncludeBoth
        IncludeLiteralsWithPadding
    End Enum

    Public Enum MaskedEditTabNavigation
        NextControl = 0
        NextSection
    End Enum

End Namespace
