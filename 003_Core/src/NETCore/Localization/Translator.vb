' Keeps one module-wide current language, which starts as CZ. The enum's integer values are what
' the language combo stores and compares.
Namespace NETCore.Localization
Public Module Translator

    Public Enum Languages As Integer
        CZ = 0
        PL = 1
        SK = 2
        UK = 3
    End Enum

    Dim iCurrentLanguage As Languages = Languages.CZ
    Public Property CurrentLanguage() As Languages
        Get
            Return iCurrentLanguage
        End Get
        Set(ByVal value As Languages)
            iCurrentLanguage = value
        End Set
    End Property

End Module
End Namespace
